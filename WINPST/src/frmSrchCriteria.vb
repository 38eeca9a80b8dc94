' Lets a user pick tables and columns of the Jet database at sgblMainDBPath, type a value, and
' search the checked columns for it, sending each matching row to a frmSrchResults window. The
' constructor opens ADOConnection1. Every query here then uses that connection. It then fills
' clbxTables with a fixed table list and clbxColumns with one table:column:type entry per
' non-boolean column of each checked table. On search, ParseSelection splits each checked column
' entry back into its parts and BuildSelectString turns it into a one-column SELECT based on its
' type name. Each query is run and AddResult hands every returned row to the results window.
' Column entries are rebuilt whenever the table checks change, so column choices do not survive a
' table change.
Option Strict On
Option Explicit On

Imports System.Data.OleDb

Partial Public Class frmSrchCriteria

    ''' <summary>
    ''' Created on the first search and reused for every later one, so repeated searches go to the
    ''' same results window.
    ''' </summary>
    Private frmResults As frmSrchResults

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ADOConnection1.ConnectionString = "Provider=Microsoft.Jet.OLEDB." & _
         "4.0;Password=" & Chr(34) & Chr(34) & ";User ID=Admin;Data Source=" _
         & sgblMainDBPath & ";Mode=Share Deny None;Extended Properties=" & _
         Chr(34) & Chr(34) & ";Jet OLEDB:System database=" & Chr(34) & Chr(34) & ";Jet OLEDB:Registry Path=" & _
         Chr(34) & Chr(34) & ";Jet OLEDB:Database Password=" & Chr(34) & Chr(34) & ";Jet OLEDB:Engine Type=4" & _
         ";Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2" & _
         ";Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password=" & _
         Chr(34) & Chr(34) & ";Jet OLEDB:Create System Database=False" & _
         ";Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False" & _
         ";Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"
        ' The connection opened here stays open and is used by every command the form runs; if
        ' Open throws, the exception leaves the constructor before any list is filled.
        ADOConnection1.Open()
        LoadTableList()

    End Sub

    ''' <summary>
    ''' Fills the table list with three fixed names, all checked, then builds their column entries
    ''' and checks every one, so a search started straight away covers every listed column of these
    ''' tables.
    ''' </summary>
    Private Sub LoadTableList()
        Try
            Me.clbxTables.Items.Add("Ais", True)
            Me.clbxTables.Items.Add("Chemname", True)
            Me.clbxTables.Items.Add("Products", True)
            RefreshColumnList()
            SelectAllFields()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+LoadTableList")
        End Try
    End Sub


    ''' <summary>
    ''' Clears the table list and adds one unchecked item per TABLE_NAME row returned by the
    ''' sp_tables command; on failure the error is logged and shown, and the list keeps whatever was
    ''' added before the failure.
    ''' </summary>
    Private Sub LoadAllTableList()

        Dim rdr As OleDbDataReader
        Dim adoTableCmd As New OleDbCommand( _
        "exec sp_tables", _
         Me.ADOConnection1)

        rdr = Nothing


        Dim sTableName As String = String.Empty

        Try
            Me.clbxTables.Items.Clear()
            rdr = adoTableCmd.ExecuteReader()
            While rdr.Read()

                sTableName = rdr("TABLE_NAME").ToString
                Me.clbxTables.Items.Add(sTableName, False)

            End While


        Catch ex As Exception


            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+LoadAllTableList")
            MsgBox(ex.ToString & ex.StackTrace)

        Finally
            ' rdr is still Nothing if ExecuteReader threw, so it is closed only when a reader was
            ' actually opened.
            If Not rdr Is Nothing Then
                rdr.Close()
                rdr = Nothing
                adoTableCmd = Nothing
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Returns a reader opened with CommandBehavior.SchemaOnly, which carries the table's column
    ''' names and provider type names without fetching rows, or Nothing if the command fails. The
    ''' table name is joined into the SQL text as is. The caller owns the reader and must close it.
    ''' </summary>
    Public Function SchemaReader(ByVal strTable As String) As OleDbDataReader
        'make a command object for the OLEDB so that you can get
        'table schema info
        Dim adoSchemaCmd As New OleDbCommand( _
        "select * from " & strTable, _
         Me.ADOConnection1)
        adoSchemaCmd.CommandType = CommandType.Text
        Try
            SchemaReader = adoSchemaCmd.ExecuteReader( _
                               CommandBehavior.SchemaOnly)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+SchemaReader")
            SchemaReader = Nothing
        End Try


    End Function


    ''' <summary>
    ''' Clears clbxColumns and adds one unchecked entry per column of each checked table, in the
    ''' form table:column:type, such as Ais:Col1:DBTYPE_I4. ParseSelection splits this format and
    ''' BuildSelectString switches on its last part. Columns whose type name ends in BOOL are left
    ''' out.
    ''' </summary>
    Private Sub RefreshColumnList()

        Dim rdr As OleDbDataReader
        Dim rdrSchema As OleDbDataReader
        Dim iColumn As Integer
        Dim iColCount As Integer
        Dim iCount As Integer
        Dim sTableName As String

        Try
            Me.clbxColumns.Items.Clear()
            Me.clbxTables.Refresh()
            ' Unchecked tables hit Continue For before the inner Try, so a schema reader is opened
            ' only for checked tables.
            For iCount = 0 To Me.clbxTables.Items.Count - 1

                If Me.clbxTables.GetItemChecked(iCount) = True Then

                    sTableName = (Me.clbxTables.Items(iCount).ToString)
                    rdrSchema = SchemaReader(sTableName)

                Else
                    Continue For
                End If

                Try
                    rdrSchema.Read()
                    ' FieldCount, GetName and GetDataTypeName come from the result's schema, so
                    ' they are available even though a SchemaOnly reader returns no rows.
                    iColCount = rdrSchema.FieldCount


                    For iColumn = 0 To iColCount - 1


                        If Not rdrSchema.GetDataTypeName(iColumn).EndsWith("BOOL") Then ' could not find a reserved word for BitBoolean 


                            Me.clbxColumns.Items.Add(sTableName & ":" & rdrSchema.GetName(iColumn) & ":" & rdrSchema.GetDataTypeName(iColumn), False)
                        End If
                    Next
                Catch ex As Exception
                    MsgBox(ex.ToString & ex.StackTrace)
                Finally
                    ' Each schema reader is closed before the next table's command runs on the
                    ' same connection.
                    rdrSchema.Close()
                    rdrSchema = Nothing
                    rdr = Nothing


                End Try


            Next
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+RefreshColumnList")
        End Try



    End Sub

    ''' <summary>
    ''' Reports whether a numeric type code belongs to the category chosen in cbxDataType, compared
    ''' without case through UCase. ANY accepts every code. REAL NUMBER accepts every code WHOLE
    ''' NUMBER does plus 6 and 7, and code 2 passes both number categories and DATE/TIME.
    ''' Unrecognised category text returns False.
    ''' </summary>
    Private Function CheckDataType(ByVal intDataType As Integer) As Boolean


        Try

            Select Case UCase(cbxDataType.Text)
                Case "ANY"
                    CheckDataType = True
                Case "STRING"

                    If (intDataType = -10) Or (intDataType = -9) Or (intDataType = -1) _
                         Or (intDataType = 12) Then
                        CheckDataType = True
                    Else
                        CheckDataType = False
                    End If
                Case "WHOLE NUMBER"

                    If (intDataType = -7) Or (intDataType = -6) Or ((intDataType >= 1) And (intDataType < 6)) Then
                        CheckDataType = True
                    Else
                        CheckDataType = False
                    End If
                Case "REAL NUMBER"

                    If (intDataType = -7) Or (intDataType = -6) Or ((intDataType >= 1) And (intDataType <= 7)) Then
                        CheckDataType = True
                    Else
                        CheckDataType = False
                    End If
                Case "DATE/TIME"

                    If (intDataType = 2) Or (intDataType = 11) Then
                        CheckDataType = True
                    Else
                        CheckDataType = False
                    End If

                Case Else
                    CheckDataType = False
            End Select

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+CheckDataType")
        End Try
    End Function

    ''' <summary>
    ''' Searches every checked column for the typed value, then shows the results window. A column
    ''' whose select string comes back empty is skipped without a message. That happens when the
    ''' value does not convert to the column's type or the type is not handled. If a column's query
    ''' fails, the error is shown and the loop moves on to the next column.
    ''' </summary>
    Public Sub butStartSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butStartSearch.Click

        Dim rdrResults As OleDbDataReader

        Dim iCount As Integer = 0
        Dim sTable As String
        Dim sCol As String
        Dim adoTempPKReader As OleDbDataReader
        Dim strSelectString As String
        Dim sDataTypeName As String

        sTable = String.Empty
        sCol = String.Empty
        adoTempPKReader = Nothing
        rdrResults = Nothing
        strSelectString = ""
        sDataTypeName = ""


        Try
            ' Whitespace-only input counts as empty, and the search stops before any query runs or
            ' the results window is touched.
            If Me.txtSearchValue.Text.Trim = "" Then
                MsgBox("Please type in text to search for.")
                Exit Sub
            End If

            If frmResults Is Nothing Then
                frmResults = New frmSrchResults()
            End If
            ' InitGrid runs on the results window before each search, whether the window was just
            ' created or reused.
            frmResults.InitGrid()


            For iCount = 0 To Me.clbxColumns.Items.Count - 1

                If Me.clbxColumns.GetItemChecked(iCount) = True Then

                    'selected this column
                    ParseSelection(Me.clbxColumns.Items(iCount).ToString, sTable, sCol, sDataTypeName)
                    ' BuildSelectString reads the search text itself from txtSearchValue; only the
                    ' column's table, name and type name come from the parsed entry.
                    strSelectString = BuildSelectString(sTable, sCol, sDataTypeName, adoTempPKReader)
                    Dim adoReadAISresults As New OleDbCommand( _
                    strSelectString, _
                    Me.ADOConnection1)

                    ' The command object is built before this check, but it is executed only when
                    ' there is a query to run.
                    If strSelectString.Trim <> "" Then

                        Try
                            rdrResults = adoReadAISresults.ExecuteReader

                            While rdrResults.Read

                                AddResult(rdrResults, sTable, sCol)

                            End While

                        Catch ex As Exception

                            MsgBox(ex.ToString & ex.StackTrace)

                        Finally
                            ' rdrResults can still be Nothing here if ExecuteReader threw, hence
                            ' the IsNot Nothing test before closing it.
                            If rdrResults IsNot Nothing AndAlso Not rdrResults.IsClosed Then

                                rdrResults.Close()
                            End If
                            rdrResults = Nothing
                            adoReadAISresults = Nothing
                        End Try
                    End If
                End If

            Next

            ' Shown after all columns are searched, even when no row matched.
            frmResults.Show()

        Catch ex As Exception


            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+butStartSearch_Click")
        End Try

    End Sub


    ''' <summary>
    ''' Passes one matching row to the results window, together with its table, its column and the
    ''' matched column's value as text.
    ''' </summary>
    Private Sub AddResult(ByVal adoResultReader As OleDbDataReader, ByVal strTable As String, ByVal strCol As String)
        Dim sSearchResult As String = String.Empty
        Dim iCount As Integer

        Try
            For iCount = 0 To adoResultReader.FieldCount - 2
                sSearchResult = sSearchResult & adoResultReader.GetName(iCount) & "=" & adoResultReader.Item(iCount).ToString & "; "
            Next

            sSearchResult = ""
            ' Because BuildSelectString selects only strCol, the searched value is the reader's
            ' single field, read here by name.
            frmResults.AddRow(strTable, strCol, sSearchResult, adoResultReader.Item(strCol).ToString)
        Catch ex As Exception

            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+AddResult")

            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Splits a column entry at its first two colons into table and column, both trimmed, and takes
    ''' the rest as the type name; Ais:Col1:DBTYPE_I4 gives Ais, Col1 and DBTYPE_I4. If a colon is
    ''' missing, Mid gets a negative length and throws. The error is logged, and any ByRef output
    ''' not yet assigned keeps the value it had on entry.
    ''' </summary>
    Private Sub ParseSelection(ByVal strSelection As String, _
    ByRef strTable As String, ByRef strCol As String, ByRef sDataTypeName As String)

        Dim intIndex As Integer


        Try
            intIndex = InStr(strSelection, ":")
            strTable = Trim(Mid(strSelection, 1, intIndex - 1))
            strSelection = Mid(strSelection, intIndex + 1)
            intIndex = InStr(strSelection, ":")
            strCol = Trim(Mid(strSelection, 1, intIndex - 1))
            strSelection = Mid(strSelection, intIndex + 1)
            sDataTypeName = strSelection


        Catch ex As Exception


            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+ParseSelection")

            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Runs sp_pkeys for one table and returns the open reader, which the caller must close. On
    ''' failure it logs and shows the error and returns Nothing. Single quotes in the name are
    ''' doubled so the name stays inside the quoted literal.
    ''' </summary>
    Private Function GetPK(ByVal strTable As String) As OleDbDataReader

        Dim rdrPK As OleDbDataReader
        Dim adoPKListCmd As New OleDbCommand( _
        "exec sp_pkeys @table_name='" & Replace(strTable, "'", "''") & "'", _
         Me.ADOConnection1)

        Try
            rdrPK = adoPKListCmd.ExecuteReader()

            Return rdrPK

        Catch ex As Exception


            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+GetPK")
            MsgBox(ex.ToString & ex.StackTrace)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds a one-column SELECT whose WHERE clause depends on the column's type name. It returns
    ''' an empty string when the search text does not convert to that type or the type name is not
    ''' one of those listed, and the caller treats empty as skip this column. Both category labels
    ''' and provider type names are accepted as case labels.
    ''' </summary>
    Private Function BuildSelectString(ByVal strTable As String, _
     ByVal strCol As String, ByVal sDataTypeName As String, _
     ByVal adoPKReader As OleDbDataReader) As String

        Dim strSelectStr As String = ""
        Dim dDouble As Double
        Dim dDate As Date
        Dim ts2Min As TimeSpan
        Dim ts1Min As TimeSpan

        Try
            'STRING Any of the following data is a string
            'so must use LIKE to add to the criteria


            strSelectStr = "SELECT " & strCol & ", "

            ' Mid drops the trailing comma and space, so for column Col1 the text becomes SELECT
            ' Col1 and the query returns only that column, which AddResult relies on.
            strSelectStr = Mid(strSelectStr, 1, Len(strSelectStr) - 2)

            strSelectStr = strSelectStr & " FROM " & strTable & " WHERE " & strCol

            Select Case sDataTypeName

                Case "DBTYPE_WVARCHAR"


                    ' The cleaned text sits between % wildcards, so a row matches when the column
                    ' contains the text anywhere; abc matches xabcx.
                    strSelectStr = strSelectStr & " LIKE '%" & CleanSearchString(Me.txtSearchValue.Text.ToString) & "%'"

                Case "WHOLE NUMBER", "DBTYPE_I2", "DBTYPE_I4", "DBTYPE_UI1"


                    Try
                        ' The text is converted to Int64 and back to a string, so only a whole
                        ' number reaches the SQL; 12.5 or abc throws, and the empty result makes
                        ' the caller skip this column.
                        strSelectStr = strSelectStr & " = " & Convert.ToString(Convert.ToInt64(Me.txtSearchValue.Text))
                    Catch
                        strSelectStr = ""
                    End Try


                Case "REAL NUMBER", "DBTYPE_R4", "DBTYPE_R8", "DBTYPE_CY", "DBTYPE_NUMERIC"

                    Try
                        ' The value is matched within 0.005 either way. For 3.14 the lower bound
                        ' is 3.14 - 0.005 = 3.135, and adding 0.01 to that gives the upper bound
                        ' 3.145. Parsing here and ToString below both use the current culture.
                        dDouble = Convert.ToDouble(Me.txtSearchValue.Text)
                        dDouble = dDouble - 0.005
                        strSelectStr = strSelectStr & ">=" & dDouble.ToString & " AND " & strCol
                        dDouble = dDouble + 0.01
                        strSelectStr = strSelectStr & "<=" & dDouble.ToString
                    Catch
                        strSelectStr = ""
                    End Try

                Case "DATE/TIME", "DBTYPE_DATE"

                    Try
                        dDate = Convert.ToDateTime(Me.txtSearchValue.Text)
                        ts1Min = New TimeSpan(0, 0, 1, 0, 0)
                        dDate = dDate.Subtract(ts1Min)
                        ' The bounds are written with dDate.ToString, in the current culture's
                        ' date format, inside single quotes.
                        strSelectStr = strSelectStr & ">='" & _
                        dDate.ToString & "' AND "

                        ' Two minutes are added to the already-lowered value, so the upper bound
                        ' is one minute after the entered time. For example, 10:00
                        ' gives the range 9:59 to 10:01.
                        ts2Min = New TimeSpan(0, 0, 2, 0, 0)
                        dDate = dDate.Add(ts2Min)
                        strSelectStr = strSelectStr & strCol & _
                        "<='" & dDate.ToString & "'"
                    Catch
                        ' No exception object is passed, so only the fixed message and method name
                        ' are logged.
                        putLogFunctions.WriteToErrorLogFile("DATE/TIME failed", Nothing, Me.ToString & "+BuildSelectString")
                        strSelectStr = ""
                    End Try

                Case Else

                    strSelectStr = ""
            End Select
            Return strSelectStr


        Catch ex As Exception


            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+BuildSelectString")
            ' On an unexpected error the partly built text is returned rather than an empty
            ' string.
            Return strSelectStr
        End Try

    End Function

    ''' <summary>
    ''' Unchecks every column entry; a search started afterwards runs no query but still shows the
    ''' results window.
    ''' </summary>
    Private Sub butNoColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNoColumns.Click
        Dim iCount As Integer
        Try

            For iCount = 0 To Me.clbxColumns.Items.Count - 1
                Me.clbxColumns.SetItemChecked(iCount, False)
            Next

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+butNoColumns_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Unchecks every table and rebuilds the column list, which is then empty because no table is
    ''' checked.
    ''' </summary>
    Private Sub butNoTables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNoTables.Click
        Dim iCount As Integer
        Try

            For iCount = 0 To Me.clbxTables.Items.Count - 1
                Me.clbxTables.SetItemChecked(iCount, False)
            Next

            RefreshColumnList()

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+butNoTables_Click")
        End Try

    End Sub

    Private Sub butAllColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAllColumns.Click

    End Sub

    ''' <summary>
    ''' Checks every entry now in clbxColumns; it follows RefreshColumnList, which adds entries
    ''' unchecked.
    ''' </summary>
    Private Sub SelectAllFields()

        Dim iCount As Integer
        Try

            For iCount = 0 To Me.clbxColumns.Items.Count - 1
                Me.clbxColumns.SetItemChecked(iCount, True)
            Next

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+SelectAllFields")
        End Try
    End Sub
    ''' <summary>
    ''' Checks every table and rebuilds the column list; unlike the mouse-up path it does not call
    ''' SelectAllFields, so the rebuilt columns stay unchecked.
    ''' </summary>
    Private Sub butAllTables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAllTables.Click
        Dim iCount As Integer
        Try

            For iCount = 0 To Me.clbxTables.Items.Count - 1
                Me.clbxTables.SetItemChecked(iCount, True)
            Next
            RefreshColumnList()

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+butAllTables_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the search text and, through butNoTables_Click, unchecks every table and empties the
    ''' column list.
    ''' </summary>
    Private Sub butResetCriteria_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butResetCriteria.Click

        Try
            Me.cbxDataType.Text = "ALL"
            Me.txtSearchValue.Text = ""
            butNoTables_Click(Me, Nothing)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+butResetCriteria_Click")
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try

            Me.WindowState = FormWindowState.Maximized
            Me.Dispose()
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnClose_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the column entries from the current table checks and then checks them all, so
    ''' column choices made before clicking the table list are lost.
    ''' </summary>
    Private Sub clbxTables_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles clbxTables.MouseUp

        Try
            RefreshColumnList()
            SelectAllFields()

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+clbxTables_MouseUp")
        End Try

    End Sub

    ''' <summary>
    ''' Sets the form width to 312 each time it loads.
    ''' </summary>
    Private Sub frmSrchCriteria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Width = 312
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmSrchCriteria_Load")
        End Try
    End Sub

    Private Sub frmSrchCriteria_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            Me.WindowState = FormWindowState.Maximized

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmSrchCriteria_Closing")
        End Try


    End Sub
    Private Function CleanSearchString(ByVal sStr As String) As String
        Try

            ' Wrapping [, % and _ in brackets makes each a literal in a LIKE pattern rather than pattern syntax.
            ' Doubling ' keeps the value inside the string literal, so O'Brien becomes O''Brien.
            ' The [ replacement runs first so that brackets added by the later replacements are not wrapped again.
            sStr = sStr.Replace("[", "[[]")
            sStr = sStr.Replace("%", "[%]")
            sStr = sStr.Replace("_", "[_]")
            sStr = sStr.Replace("'", "''")
            Return sStr
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+CleanSearchString")
            ' If a replacement throws, sStr is returned with whatever replacements were already
            ' made.
            Return sStr
        End Try
    End Function

End Class
