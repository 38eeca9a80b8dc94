' Writes the form's in-memory active-ingredient and soil lists to tab-delimited text files, loads
' chemicals saved in Pesticides.xml into the JobChems table for a named job, and drives two grid
' behaviours on the form. Both export functions work the same way: they write a header line of
' column names, then one line for each item in m_frmQUE's xxAIs or xxSoils list. Both write
' through VB file number 1 and return "OK" or the exception message. AddSavedChems opens
' OleDbConnection3 itself and closes it on each path out. The mouse-move handler sets tooltips
' from the dsTTips tooltip data on the soils grid headers, its texture cells and other named
' controls.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Xml
Imports wcShowProgress
Imports Syncfusion.GridHelperClasses
Imports Syncfusion.GridHTMLPrint
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Grid.Grouping

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form



#Region "Declarations"

#End Region

#Region "Procedures"
    ''' <summary>
    ''' Writes every active ingredient in m_frmQUE.xxAIs to sFilename, replacing any existing file.
    ''' It returns "OK" on success or the exception message on failure, so callers must compare the
    ''' result with "OK" rather than test for an empty string.
    ''' </summary>
    Public Shared Function ExportChemsToText(ByVal sFilename As String) As String
        ' Stays "OK" unless the Catch block replaces it with the error text.
        Dim sRet As String = "OK"
        Try
            ' Uses the legacy VB file number 1, which ExportSoilsToText also uses, so the two
            ' exports must not overlap. OpenMode.Output truncates an existing file.
            FileOpen(1, sFilename, OpenMode.Output)
            Dim strHead As String
            strHead = ""
            ' Each column name is preceded by a tab, including the first, so every line starts
            ' with an empty field. For example, the header begins "<tab>product<tab>RegNum…". Data
            ' lines follow the same pattern, which keeps the columns aligned.
            strHead = strHead & vbTab & "product"
            strHead = strHead & vbTab & "RegNum"
            strHead = strHead & vbTab & "PC_Pct"
            strHead = strHead & vbTab & "Name"
            strHead = strHead & vbTab & "PC_CODE"
            strHead = strHead & vbTab & "PH"
            strHead = strHead & vbTab & "SOL"
            strHead = strHead & vbTab & "KOC"
            strHead = strHead & vbTab & "HL"
            strHead = strHead & vbTab & "HUMANTOX"
            strHead = strHead & vbTab & "HUMANTOXTYPE"
            strHead = strHead & vbTab & "MATC"
            strHead = strHead & vbTab & "STV"
            strHead = strHead & vbTab & "APPAREA"
            strHead = strHead & vbTab & "APPMETH"
            strHead = strHead & vbTab & "APPRATE"
            strHead = strHead & vbTab & "PLP"
            strHead = strHead & vbTab & "PSRP"
            strHead = strHead & vbTab & "PARP"
            strHead = strHead & vbTab & "EATHuman"
            strHead = strHead & vbTab & "EATMATC"
            strHead = strHead & vbTab & "EATSTV"
            strHead = strHead & vbTab & "TimeStamp"
            strHead = strHead & vbTab & "JobName"
            strHead = strHead & vbTab & "Category1"
            strHead = strHead & vbTab & "Category2"
            strHead = strHead & vbTab & "Category3"
            PrintLine(1, strHead)


            ' The function is Shared, so it reads the list through the shared form instance
            ' m_frmQUE rather than Me.
            With m_frmQUE

                Dim iRowCnt As Integer
                Dim sTxtLine As String

                ' If xxAIs is empty, the loop body never runs and the file holds only the header
                ' line.
                For iRowCnt = 0 To .xxAIs.Count - 1


                    ' Each line is rebuilt from scratch in the same field order as the header. A
                    ' column added to or removed from the header needs the same change here, or
                    ' later fields will shift under the wrong names.
                    sTxtLine = ""
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).product
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).RegNum
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).PC_Pct
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).Name
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).PC_CODE

                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).PH
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).SOL
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).KOC
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).HL
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).HUMANTOX
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).HUMANTOXTYPE
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).MATC
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).STV
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).APPAREA
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).APPMETH
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).APPRATE

                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).PLP
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).PSRP
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).PARP
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).EATHuman
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).EATMATC
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).EATSTV
                    ' The TimeStamp column is the moment this line is written, not a value stored
                    ' on the item. Rows in one file can therefore differ by a few seconds.
                    sTxtLine = sTxtLine & vbTab & Now()

                    ' Fields are joined with implicit string conversion (Option Strict Off), so a
                    ' Nothing value becomes an empty field between two tabs.
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).jobname
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).Category1
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).Category2
                    sTxtLine = sTxtLine & vbTab & .xxAIs.Item(iRowCnt).Category3

                    ' PrintLine adds the line terminator after each row.
                    PrintLine(1, sTxtLine)

                Next
            End With
        Catch ex As Exception
            ' A failure part-way through leaves a file holding the header and whatever rows were
            ' already written.
            WriteToErrorLogFile(ex.Message, ex, "frmQUE+ExportChemsToText")
            Call MDMsgBox(ex.Message.ToString, "Export Chems Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
            sRet = ex.Message.ToString
        Finally
            ' Runs on success and failure alike, so file number 1 is released before the next
            ' export opens it.
            FileClose(1)
        End Try
        Return sRet

    End Function

    ''' <summary>
    ''' Writes every soil component in m_frmQUE.xxSoils to sFilename as tab-delimited text, using
    ''' the same leading-tab layout and "OK" or error-message return as ExportChemsToText.
    ''' </summary>
    Public Shared Function ExportSoilsToText(ByVal sFilename As String) As String
        Dim sRet As String = "OK"
        Try
            ' Shares file number 1 with the chemical export; only one of the two can have it open
            ' at a time.
            FileOpen(1, sFilename, OpenMode.Output)
            Dim strHead As String
            strHead = ""
            strHead = strHead & vbTab & "SSAID"
            strHead = strHead & vbTab & "SSANAME"
            strHead = strHead & vbTab & "MUSYM"
            strHead = strHead & vbTab & "SEQNUM"
            strHead = strHead & vbTab & "COMP_NAME"
            strHead = strHead & vbTab & "TEXTURE"
            strHead = strHead & vbTab & "PERCENT"
            strHead = strHead & vbTab & "HYDRO"
            strHead = strHead & vbTab & "KFACT"


            strHead = strHead & vbTab & "USER_DEPTH"
            strHead = strHead & vbTab & "USER_OM"
            strHead = strHead & vbTab & "SLOPEGR15"
            strHead = strHead & vbTab & "CRACKSGR24"
            strHead = strHead & vbTab & "HWTLT24"

            strHead = strHead & vbTab & "SLP"
            strHead = strHead & vbTab & "SSRP"
            strHead = strHead & vbTab & "SARP"
            strHead = strHead & vbTab & "TimeStamp"
            strHead = strHead & vbTab & "JobName"
            strHead = strHead & vbTab & "Category1"
            strHead = strHead & vbTab & "Category2"
            strHead = strHead & vbTab & "Category3"
            ' MUKEY is the last column, written after the category columns; the data line keeps
            ' that position.
            strHead = strHead & vbTab & "MUKEY"
            PrintLine(1, strHead)


            With m_frmQUE

                Dim iRowCnt As Integer
                Dim sTxtLine As String

                For iRowCnt = 0 To .xxSoils.Count - 1


                    sTxtLine = ""
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).SSAID
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).SSANAME
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).MUSYM
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).SEQNUM
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).COMP_NAME
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).TEXTURE
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).PERCENT
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).HYDRO
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).KFACT

                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).USER_DEPTH
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).USER_OM
                    ' These three fields are converted with CStr explicitly before joining, while
                    ' the other fields rely on implicit conversion.
                    sTxtLine = sTxtLine & vbTab & CStr(.xxSoils.Item(iRowCnt).SLOPEGR15)
                    sTxtLine = sTxtLine & vbTab & CStr(.xxSoils.Item(iRowCnt).CRACKSGR24)
                    sTxtLine = sTxtLine & vbTab & CStr(.xxSoils.Item(iRowCnt).HWTLT24)


                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).SLP
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).SSRP
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).SARP
                    ' The export time, not a stored value, fills the TimeStamp column for each
                    ' row.
                    sTxtLine = sTxtLine & vbTab & Now()
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).jobname
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).Category1
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).Category2
                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).Category3

                    sTxtLine = sTxtLine & vbTab & .xxSoils.Item(iRowCnt).MUKEY
                    PrintLine(1, sTxtLine)

                Next
            End With
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "frmQUE+ExportSoilsToText")
            Call MDMsgBox(ex.Message.ToString, "Export Soils Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
            sRet = ex.Message.ToString
        Finally
            ' Always closes file number 1, even after an error.
            FileClose(1)
        End Try
        Return sRet

    End Function

    ''' <summary>
    ''' Reads Pesticides.xml from the application folder and inserts each chemical row into JobChems
    ''' under the given job name. It writes one row at a time through adpJobChems. It shows no
    ''' message when the XML cannot be read; it logs the error and returns.
    ''' </summary>
    Public Shared Sub AddSavedChems(ByVal Jobname As String) 'Add saved chemicals
        'PURPOSE: Add chemicals that were imported from an XML file
        'JobChems table is empty at this point

        'Open saved Chemicals in XML file
        If m_frmQUE.OleDbConnection3.State = ConnectionState.Closed Then m_frmQUE.OleDbConnection3.Open()
        ' Holds the XML content. If the read fails it stays empty, which the HasChanges test below
        ' treats as nothing to add.
        Dim dsTemp As New DataSet
        Dim dsFS As FileStream = Nothing
        Dim dsXTr As XmlTextReader = Nothing
        Try
            dsFS = New FileStream(Application.StartupPath & "\Pesticides.xml", FileMode.Open)
            dsXTr = New XmlTextReader(dsFS)
            ' Setting XmlResolver to Nothing stops the reader from fetching external resources
            ' referenced by the XML.
            dsXTr.XmlResolver = Nothing
            dsTemp.ReadXml(dsXTr)
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "frmQUE+AddSavedChems")
        Finally
            ' Closes the reader before the stream it wraps; both are checked for Nothing because
            ' either constructor may have failed.
            If dsXTr IsNot Nothing Then dsXTr.Close()
            If dsFS IsNot Nothing Then dsFS.Close()
        End Try

        'Check for Data and Open JobsInt table
        If Not dsTemp.HasChanges() Then
            ' Rows loaded by ReadXml are in the Added state, so HasChanges is False only when no
            ' rows were read. The connection opened above is closed here because this path leaves
            ' before the Finally below.
            m_frmQUE.OleDbConnection3.Close()
            Exit Sub  'Nothing to add
        End If

        ' EnforceConstraints is turned off before filling so that existing JobChems data that
        ' breaks the typed dataset's constraints does not make Fill throw.
        Dim dsJC As DataSet = New dsJobChems
        dsJC.EnforceConstraints = False

        Try

            ' A failed Fill is only logged; the loop below still runs against whatever table
            ' schema the typed dataset provides.
            m_frmQUE.adpJobChems.Fill(dsJC)

        Catch ex As Exception

            WriteToErrorLogFile(ex.Message, ex, "frmQUE+AddSavedChems")

        End Try

        'Pesticides.xml already open and pesticide data greater than zero

        Try

            'Grab info from saved Chemicals XML file and save in JobChems table
            Dim row As DataRow
            Dim rowNew As DataRow
            ' Adding to this collection is what places each new row into dsJC.Tables(0) so that
            ' Update will see it.
            Dim rowcolN As DataRowCollection = dsJC.Tables(0).Rows


            ' XML column names differ from the table's: name goes to AI_NAME, product to
            ' ProductLink, and APPAREA, APPMETH and APPRATE go to the underscored names.
            For Each row In dsTemp.Tables(0).Rows
                rowNew = dsJC.Tables(0).NewRow
                rowNew.Item("JobName") = Jobname
                rowNew.Item("AI_NAME") = row.Item("name")
                rowNew.Item("PC_CODE") = row.Item("PC_CODE")
                rowNew.Item("PC_PCT") = row.Item("PC_Pct")
                rowNew.Item("ProductLink") = row.Item("product")
                ' Numeric fields are stored as Double only when IsNumeric accepts them; anything
                ' else, including DBNull, is stored as DBNull. For example, "12.5" becomes 12.5
                ' and "N/A" becomes DBNull. HL is first turned into a string with String.Format,
                ' then into a number.
                If IsNumeric(row.Item("HL")) Then
                    rowNew.Item("HL") = CDbl(String.Format("{0}", row.Item("HL")))
                Else
                    rowNew.Item("HL") = DBNull.Value
                End If

                If IsNumeric(row.Item("KOC")) Then
                    rowNew.Item("KOC") = CDbl(row.Item("KOC"))
                Else
                    rowNew.Item("KOC") = DBNull.Value
                End If


                If IsNumeric(row.Item("SOL")) Then
                    rowNew.Item("SOL") = CDbl(row.Item("SOL"))
                Else
                    rowNew.Item("SOL") = DBNull.Value
                End If

                If IsNumeric(row.Item("HUMANTOX")) Then
                    rowNew.Item("HumanTox") = CDbl(row.Item("HUMANTOX"))
                Else
                    rowNew.Item("HumanTox") = DBNull.Value
                End If
                If IsNumeric(row.Item("MATC")) Then
                    rowNew.Item("MATC") = CDbl(row.Item("MATC"))
                Else
                    rowNew.Item("MATC") = DBNull.Value
                End If

                If IsNumeric(row.Item("STV")) Then
                    rowNew.Item("STV") = CDbl(row.Item("STV"))
                Else
                    rowNew.Item("STV") = DBNull.Value
                End If

                If IsNumeric(row.Item("PH")) Then
                    rowNew.Item("PH") = CDbl(row.Item("PH"))
                Else
                    rowNew.Item("PH") = DBNull.Value
                End If
                ' The application fields, HumanToxType and RegNum are copied as they are, without
                ' a numeric check.
                rowNew.Item("APP_AREA") = row.Item("APPAREA")
                rowNew.Item("APP_METH") = row.Item("APPMETH")
                rowNew.Item("APP_RATE") = row.Item("APPRATE")

                rowNew.Item("HumanToxType") = row.Item("HUMANTOXTYPE")


                rowNew.Item("RegNum") = row.Item("RegNum")
                ' The row is now pending as Added, so the Update call below sends it through the
                ' InsertCommand.
                rowcolN.Add(rowNew)
                'Save row
                m_frmQUE.adpJobChems.UpdateCommand.CommandText = "UPDATE JobChems SET JobName = ?, AI_NAME = ?, ProductLink = ?, PC_PCT = ?, " &
                 "PC_CODE = ?, HL = ?, KOC = ?, SOL = ?, HumanTox = ?, MATC = ?, STV = ?, PH = ?, APP_AREA = ?, APP_METH = ?, " &
                 "APP_RATE = ?, HumanToxType = ?, RegNum = ? WHERE (JobName = ?)"

                m_frmQUE.adpJobChems.SelectCommand.CommandText = "SELECT JobName, AI_NAME, ProductLink, PC_PCT, PC_CODE, HL, KOC, SOL, " &
                 "HumanTox, MATC, STV, PH, APP_AREA, APP_METH, APP_RATE, HumanToxType, RegNum FROM JobChems"
                m_frmQUE.adpJobChems.DeleteCommand.CommandText = "DELETE FROM JobChems WHERE (JobName = ?)"

                m_frmQUE.adpJobChems.InsertCommand.CommandText = "INSERT INTO JobChems(JobName, AI_NAME, ProductLink, PC_PCT, PC_CODE, " &
                 "HL, KOC, SOL, HumanTox, MATC, STV, PH, APP_AREA, APP_METH, APP_RATE, HumanToxType, RegNum) VALUES (?, ?, ?, ?, " &
                 "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                ' Each pass calls Update with exactly one new pending row. If an exception occurs,
                ' the rows already inserted stay in the database, and the loop stops at the
                ' failing row.
                m_frmQUE.adpJobChems.Update(dsJC)
                ' Marks the table's rows unchanged, so a later Update in this loop does not send a
                ' row again.
                dsJC.Tables(0).AcceptChanges()
            Next

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "frmQUE+AddSavedChems")
            Call MDMsgBox(ex.Message.ToString, "Add Saved Chems Failed", MDMsgBoxStyleEnum.Msg, "", "", False)
        Finally
            ' Closes the connection whether the inserts succeeded or not.
            m_frmQUE.OleDbConnection3.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Each time the current cell of the active-ingredient grid moves, passes the grid, its dataset
    ''' and the current row to AIRatings. Any error is only logged.
    ''' </summary>
    Private Sub grdAIs_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAIs.CurrentCellChanged
        Try

            AIRatings(grdAIs, dsAIs, GetTableCurRow(grdAIs))

        Catch ex As Exception

            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+" & "grdAIs_CurrentCellChanged")

        End Try

    End Sub

    ''' <summary>
    ''' Runs on every mouse move over the soils grid, so all of its work repeats while the pointer
    ''' moves.
    ''' </summary>
    Private Sub grdQUESoil_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdQUESoil.MouseMove
        'This subroutine is meant only to hold code for determining which 
        '   frmQUE control should display the tooltip.

        ' Get the DataGrid's hit test info at this 
        '  mouse event's current x,y location. 
        '-----------------------------------------------------------------
        Dim hitinfo As System.Windows.Forms.DataGrid.HitTestInfo = grdQUESoil.HitTest(e.X, e.Y)
        ' Holds the parts of a hyphenated texture code; it is replaced by the result of Split when
        ' a hyphen is found.
        Dim strSplitText() As String = New String(2) {}
        ' Loop thru any tooltip rows found in 
        ' tooltip data set from XML file.
        '-----------------------------------------------------------------

        Dim colStyle As DataGridColumnStyle
        Dim tblstyle As DataGridTableStyle
        Dim row As DataRow
        Dim row2 As DataRow
        Dim frmC As Control
        Dim sTextureCode As String
        Dim tmpRowView As DataRowView
        Dim dv As DataView
        Dim column As DataColumn
        Dim sTextureName As String

        Try
            ' Header tooltips: finds the SoilsGrid tooltip row whose SGColMapName matches the
            ' hovered column's mapping name, ignoring case, and shows its text only if
            ' SGColVisible is "y". These header tooltips use frmQueToolTip1; the cell and control
            ' tooltips below use frmQueToolTip.
            If bShowTTipsOnGridHeaders Then
                If hitinfo.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then

                    tblstyle = grdQUESoil.TableStyles(0)
                    colStyle = tblstyle.GridColumnStyles(hitinfo.Column)
                    If dsTTips.Tables.Count > 0 Then
                        For Each row In dsTTips.Tables("SoilsGrid").Rows
                            If colStyle.MappingName.ToLower = row("SGColMapName").ToString.ToLower Then
                                If row("SGColVisible").ToString.ToLower = "y" Then
                                    frmQueToolTip1.SetToolTip(grdQUESoil, row("SGColTTip").ToString)
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            ' Reset on each move so a code from an earlier move is never reused.
            sTextureCode = String.Empty
            sTextureName = ""


            'Get the Column Based on the Current Cell Selected

            Dim strTextureColIndex As String = GridColIndex("TEXTURE", grdQUESoil).ToString()
            ' Both indexes are compared as strings. A match means the pointer is over the TEXTURE
            ' column.
            Dim strcurColIndex As String = hitinfo.Column.ToString()

            'Get the Current Row Based on the Cursor Selected
            Dim lngCurRow As Long = hitinfo.Row
            ' Only cell hits change the texture tooltip. Hovering over a header or empty area
            ' leaves the texture tooltip as it was.
            If hitinfo.Type = System.Windows.Forms.DataGrid.HitTestType.Cell Then

                'Case: Show Tooltip if hovering over The Texture cell on a valid column in the current row
                If strcurColIndex = strTextureColIndex Then

                    dv = dvSoil
                    ' The hit-test row number is used as an index into dvSoil. This assumes the
                    ' grid displays that view in the same row order.
                    tmpRowView = dv.Item(CInt(lngCurRow))

                    For Each column In dv.Table.Columns
                        If column.ColumnName = "TEXTURE" Then
                            Application.DoEvents()
                            sTextureCode = tmpRowView.Row(column).ToString
                        End If
                    Next


                    ' An empty texture hides the tooltip. Clearing sLastTextureCode lets the
                    ' tooltip show again when the pointer returns to a filled texture cell.
                    If String.Compare(sTextureCode, String.Empty) = 0 Then
                        'Hide Tooltip
                        frmQueToolTip.SetToolTip(grdQUESoil, "")
                        sLastTextureCode = ""
                    Else

                        'Get tooltip texture name fromTALA table
                        If sTextureCode.LastIndexOfAny("-") > 0 Then
                            strSplitText = sTextureCode.Split("-"c)
                            sTextureName = sTextureCode & " = " & GetTexture(strSplitText(0)) & " " & GetTexture(strSplitText(1))
                        Else
                            sTextureName = sTextureCode & " = " & GetTexture(sTextureCode)
                        End If

                        ' The tooltip is set only when the code differs from the last one shown,
                        ' so moving within the same cell or between cells with the same code does
                        ' not reset it.
                        If Not String.Compare(sLastTextureCode, sTextureCode) = 0 Then
                            frmQueToolTip.SetToolTip(grdQUESoil, sTextureName)
                            sLastTextureCode = sTextureCode
                        End If


                    End If

                Else
                    'Hide Tooltip
                    frmQueToolTip.SetToolTip(grdQUESoil, "")
                    ' Moving to any other column hides the tooltip and forgets the last code, so
                    ' returning to a texture cell shows it again.
                    sLastTextureCode = ""

                End If
            End If

            ' For each OtherControls tooltip row that belongs to this form and is marked visible,
            ' finds controls whose name matches OCControlName, ignoring case, and assigns
            ' OCColTTip. Only the direct children of the containers listed below are searched, so
            ' a control nested deeper gets no tooltip from here.
            If bShowTTipsOnOtherControls Then
                If dsTTips.Tables.Count > 0 Then
                    For Each row2 In dsTTips.Tables("OtherControls").Rows
                        If row2("OCFormName").ToString.ToLower = Me.Name.ToString.ToLower Then
                            If row2("OCColVisible").ToString.ToLower = "y" Then

                                ' sets the control to display the tooltip info
                                ' for every control found on  this  form
                                ' beginning with tabpage controls, then
                                ' group controls, then  other 
                                ' ungrouped controls.
                                '-----------------------------------------------
                                '*************first, loop thru all the tabpages' controls********

                                For Each frmC In tabSoils.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)
                                    End If
                                Next
                                '*************second, loop thru all the group boxes' controls********

                                For Each frmC In grpFilterAI.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)

                                    End If
                                Next
                                For Each frmC In grpFilterProducts.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)

                                    End If
                                Next
                                For Each frmC In grpExcludePComp.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)

                                    End If
                                Next
                                For Each frmC In grpFilterSoils.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)

                                    End If
                                Next


                                '*************third, loop thru the all other controls********

                                For Each frmC In Me.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)
                                    End If
                                Next
                                For Each frmC In grpRainfall.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)

                                    End If
                                Next
                                '*************fourth, loop thru the all other controls********

                                For Each frmC In tabInteractions.Controls
                                    If frmC.Name.ToLower = row2("OCControlName").ToString.ToLower Then
                                        frmQueToolTip.SetToolTip(frmC, row2("OCColTTip").ToString)
                                    End If
                                Next
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

            ' Any error in the hit test, grid lookups or tooltip data is only logged, so the mouse
            ' move continues without tooltips.
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+" & "grdQUESoil_MouseMove")

        End Try

    End Sub

#End Region



End Class
