'***************************************************************************************
'Date Created:      10/10/10
'Date Last Updated:             11/16/10
'Description:

'11/16/10
'- merge latest Pesticide Database and internal Pesticide database
'****************************************************************************************
Imports System.IO
Imports System.Data
Imports System.Data.OleDb

Public Class frmUpdatePesticides
    ''' <summary>
    ''' Windows form that checks a user-chosen update Access database and then copies its pesticide
    ''' tables over the same tables in the main database. Selecting a file runs
    ''' testUPDatabase4Valid, and Proceed runs doUPDatabase.
    ''' </summary>
    Public bUpdatedPesticides As Boolean = False

    ''' <summary>
    ''' Path last assigned through sDBPath. Both the validation and the update paths set it before
    ''' they open a connection.
    ''' </summary>
    Private sInFile As String = String.Empty
    ''' <summary>
    ''' Jet connection string, rebuilt by the sDBPath setter. It is empty until sDBPath has been
    ''' assigned at least once.
    ''' </summary>
    Private sConnect As String = String.Empty
    ''' <summary>
    ''' Shared buffer for the HTML text shown in htmTop and MDMsgBox. Each use clears it first, so
    ''' no earlier message carries over.
    ''' </summary>
    Private strMsg As New System.Text.StringBuilder
    ''' <summary>
    ''' Expected table count. It must match the update file's user tables, the rows of the PstTable
    ''' data table and the names matched between them, and it equals the 11 entries of
    ''' aVerifyTables.
    ''' </summary>
    Private nVerifyNbrTables As Integer = 11
    ''' <summary>
    ''' Each entry is table name, Required flag and minimum row count, joined by "~". Several names
    ''' carry a trailing space, which is trimmed wherever the name goes into SQL. doUPDatabase
    ''' copies tables in this order.
    ''' </summary>
    Private aVerifyTables() As String = {"AIS~Yes~4000", "CHEMBYPH ~Yes~500", "CHEMICAL ~Yes~500", _
                   "CHEMNAME ~Yes~20000", "FISHTOX~Yes~500", "FORMULA~Yes~10000", _
                   "HUMTOX ~Yes~400", "PesticideDataVersion ~Yes~1", "PRODTYPE ~Yes~130000", _
                   "PRODUCTS ~Yes~18000", "TYPENAME ~Yes~50"}
    ''' <summary>
    ''' Version values read from the update file's PesticideDataVersion table. They are published to
    ''' the MSFPDV globals only when the whole update returns OK, and until then they hold the
    ''' default Date.
    ''' </summary>
    Private myPDVDataVersion As String = String.Empty
    Private myPDVPestPropDate As Date = #12:00:00 AM#
    Private myPDVHumanToxDate As Date = #12:00:00 AM#
    Private myPDVFishToxDate As Date = #12:00:00 AM#
    Private myPDVEPARegDate As Date = #12:00:00 AM#

    ''' <summary>
    ''' Assigning a path here also rebuilds sConnect for the Jet 4.0 OLE DB provider. Callers set
    ''' this and then read sConnect, so that order must be kept.
    ''' </summary>
    Public Property sDBPath() As String
        ' Create a (read/write) property for the main database file path
        Get
            Return sInFile
        End Get
        Set(ByVal Value As String)
            sInFile = Value
            ' The path is placed as is into Data Source. Every other option is fixed, with empty
            ' passwords and Share Deny None mode.
            sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Password=""""" & _
                       ";User ID=Admin;Data Source=" & sInFile & _
                       ";Mode=Share Deny None;Extended Properties="""";" & _
                       "Jet OLEDB:System database="""";Jet OLEDB:Registry Path="""";" & _
                       "Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=4;" & _
                       "Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;" & _
                       "Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";" & _
                       "Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;" & _
                       "Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;" & _
                       "Jet OLEDB:SFP=False"
        End Set
    End Property

    Private Sub frmUpdatePesticides_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ex As Exception

        Try
            ' Clears any text left in the shared buffer before the start-up instructions are
            ' built.
            strMsg.Remove(0, strMsg.Length)
            With strMsg
                .Append("<p align=""center""><b>WIN-PST Update Pesticides Process</b>")
                .Append("<br>")
                .Append("<br>")
                .Append("Locate the downloaded <b>WinPstUpdPest.mdb</b> file.")
                .Append("<br><br>")
                .Append("Click the Help button for additional information.")
                .Append("</p>")
            End With
            ' Proceed stays disabled until a selected file passes validation with OK or with only
            ' a minimum-row warning.
            btnProceed.Enabled = False
            ' htmTop renders the buffer as HTML, which is why the text uses tags such as <br> and
            ' <b>.
            htmTop.LoadFromString(strMsg.ToString)
        Catch ex
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmUpdatePesticides_Load")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim ex As Exception
        Try
            Me.Close()
        Catch ex
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnClose_Click")
        End Try
    End Sub

    Private Sub btnProceed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProceed.Click
        Dim nDiffCnt As Integer = 0
        Dim sResult As String
        Dim ex As Exception

        Try
            ' The three buttons are disabled for the whole copy so the user cannot close the form
            ' or start a second run. DoEvents lets the status panel repaint before the long call
            ' blocks the UI thread.
            Cursor.Current = Cursors.WaitCursor

            stbPnlStatus.Text = "Starting the update process ..."
            stbPnlStatus.BackColor = System.Drawing.Color.AliceBlue
            Application.DoEvents()

            btnProceed.Enabled = False
            btnClose.Enabled = False
            btnHelp.Enabled = False
            ' Runs the copy. It returns "OK" or an error text, and it also fills the myPDV fields
            ' on success.
            sResult = doUPDatabase()

            ' Proceed is not re-enabled here. Another run needs a file to be selected and
            ' validated again.
            Cursor.Current = Cursors.Default
            btnClose.Enabled = True
            btnHelp.Enabled = True
            bUpdatedPesticides = True
            If sResult <> "OK" Then
                With strMsg
                    .Remove(0, strMsg.Length)
                    .Append("<p align=""center"">")
                    ' The error text is shown as HTML, so "<" is escaped to keep a message such as
                    ' "# rows:3 < 500" from being read as a tag.
                    .Append("<b>Error:</b> " & _
                            Replace(sResult.ToString.Trim, "<", "&lt;"))
                    .Append("<br><br>")
                    .Append("Unable to proceed.")
                    .Append("</p>")
                End With
                MDMsgBox(strMsg.ToString, "WinPst Update Pesticides Error", MDMsgBoxStyleEnum.Msg, "", "", True)
                tbxUPDatabaseStatus.Text = "Error"
                tbxUPDatabaseStatus.BackColor = System.Drawing.Color.Pink
                stbPnlStatus.Text = "Error: " & sResult.ToString.Trim
            Else
                tbxUPDatabaseStatus.Text = "OK"
                tbxUPDatabaseStatus.BackColor = System.Drawing.SystemColors.Info
                stbPnlStatus.Text = "Update Pesticides process completed OK."
                stbPnlStatus.BackColor = System.Drawing.Color.AliceBlue

                ' The version data becomes global only after a fully successful copy, so a failed
                ' run leaves the earlier MSFPDV values in place.
                MSFPDVDataVersion = myPDVDataVersion
                MSFPDVPestPropDate = myPDVPestPropDate
                MSFPDVHumanToxDate = myPDVHumanToxDate
                MSFPDVFishToxDate = myPDVFishToxDate
                MSFPDVEPARegDate = myPDVEPARegDate

                ' Date is a value type, so IsNothing returns False for each of these four values
                ' and the comparison branch below is the one that runs.
                If IsNothing(MSFPDVPestPropDate) Or _
                   IsNothing(MSFPDVHumanToxDate) Or _
                   IsNothing(MSFPDVFishToxDate) Or _
                   IsNothing(MSFPDVEPARegDate) Then
                Else
                    ' Counts how many of the four MSFPU dates are later than the dates just
                    ' loaded. For example, if only MSFPUFishToxDate is later, nDiffCnt ends at 1
                    ' and MSFPUNewer becomes True. If none is later, MSFPUNewer becomes False.
                    nDiffCnt = 0
                    If MSFPUPestPropDate > MSFPDVPestPropDate Then
                        nDiffCnt = nDiffCnt + 1
                    End If
                    If MSFPUHumanToxDate > MSFPDVHumanToxDate Then
                        nDiffCnt = nDiffCnt + 1
                    End If
                    If MSFPUFishToxDate > MSFPDVFishToxDate Then
                        nDiffCnt = nDiffCnt + 1
                    End If
                    If MSFPUEPARegDate > MSFPDVEPARegDate Then
                        nDiffCnt = nDiffCnt + 1
                    End If
                    If nDiffCnt > 0 Then
                        MSFPUNewer = True
                        ' MSFPUSoilsTabCnt is reset to zero in both branches, whatever the date
                        ' comparison found.
                        MSFPUSoilsTabCnt = 0
                    Else
                        MSFPUNewer = False
                        MSFPUSoilsTabCnt = 0
                    End If
                End If
            End If
        Catch ex
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnProceed_Click")
        End Try
    End Sub

    Private Sub btnUPDatabaseEditChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUPDatabaseEditChild.Click
        Dim mbData As Decimal
        Dim sReturn, sDateTime As String
        Dim aFileInfo() As String
        Dim ex As Exception

        Try
            ' Clears the status panel and the three result boxes before the dialog opens, so
            ' details from an earlier file never stay on screen.
            stbPnlStatus.Text = ""
            stbPnlStatus.BackColor = Color.AliceBlue
            Dim fDialog As New OpenFileDialog
            fDialog.Title = "WIN-PST Update Pesticides Access database file"
            ' The dialog starts in the main database's folder and lists only .mdb files.
            fDialog.InitialDirectory = Path.GetDirectoryName(sgblMainDBPath)
            fDialog.Filter = "Access database (*.mdb)|*.mdb"
            tbxUPDatabaseStatus.Text = ""
            tbxUPDatabaseSize.Text = ""
            tbxUPDatabaseDate.Text = ""
            If fDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                btnUPDatabaseEdit.TextBox.Text = fDialog.FileName
                ' GetFileInfo returns "~"-separated fields. Exactly four are expected, with index
                ' 1 taken as the size in bytes and index 2 as the date text. Any other shape
                ' blanks the size and date boxes.
                sDateTime = GetFileInfo(fDialog.FileName, "C", "")
                If sDateTime <> String.Empty Then
                    aFileInfo = sDateTime.Split("~")
                    If UBound(aFileInfo) = 3 Then
                        ' Bytes are divided by 1,000,000. For example, 12,345,678 bytes shows as
                        ' "12.35 MB", and because # drops a leading zero, 500,000 bytes shows as
                        ' ".50 MB".
                        mbData = CDec(aFileInfo(1)) / 1000000D
                        tbxUPDatabaseSize.Text = mbData.ToString("###,###.00") + " MB"
                        tbxUPDatabaseDate.Text = aFileInfo(2).ToString
                    Else
                        tbxUPDatabaseSize.Text = ""
                        tbxUPDatabaseDate.Text = ""
                    End If
                Else
                    tbxUPDatabaseSize.Text = ""
                    tbxUPDatabaseDate.Text = ""
                End If

                ' The returned text picks one of three outcomes below. "OK" enables Proceed. A
                ' "Table:" prefix is a row-count warning that still enables Proceed. A "File - :"
                ' prefix, like any other text, is an error that leaves Proceed disabled.
                sReturn = testUPDatabase4Valid(fDialog.FileName)
                If sReturn <> "OK" Then
                    ' This branch shows the text unescaped and without "Unable to proceed". The
                    ' last branch below escapes "<" and adds that line.
                    If sReturn.StartsWith("File - :") Then
                        With strMsg
                            .Remove(0, strMsg.Length)
                            .Append("<p align=""center"">")
                            .Append("<b>" & fDialog.FileName.ToString & "</b>")
                            .Append("<br>")
                            .Append(sReturn.ToString.Trim)
                            .Append("</p>")
                        End With
                        MDMsgBox(strMsg.ToString, "WinPst Update Pesticides Error", MDMsgBoxStyleEnum.Msg, "", "", True)
                        tbxUPDatabaseStatus.Text = "Error"
                        tbxUPDatabaseStatus.BackColor = System.Drawing.Color.Pink
                        stbPnlStatus.Text = "Error: " & sReturn.ToString.Trim
                        stbPnlStatus.BackColor = System.Drawing.Color.Yellow
                        btnUPDatabaseEdit.Select()
                        btnUPDatabaseEdit.Focus()
                    Else
                        ' "Table:" is the prefix testUPDatabase4Valid uses for the list of tables
                        ' below their minimum row count. Only this case and OK let the user go on.
                        If sReturn.StartsWith("Table:") Then
                            With strMsg
                                .Remove(0, strMsg.Length)
                                .Append("<p align=""center"">")
                                .Append("<b>" & fDialog.FileName.ToString & "</b>")
                                .Append("<br>")
                                .Append(sReturn.ToString.Trim)
                                .Append("</p>")
                            End With
                            MDMsgBox(strMsg.ToString, "WinPst Update Pesticides Database Warning", MDMsgBoxStyleEnum.Msg, "", "", True)
                            tbxUPDatabaseStatus.Text = "Warning"
                            tbxUPDatabaseStatus.BackColor = System.Drawing.Color.Yellow
                            stbPnlStatus.Text = "Warning: One or more tables has < minimum row counts"
                            stbPnlStatus.BackColor = System.Drawing.Color.Yellow
                            btnUPDatabaseEdit.Select()
                            btnUPDatabaseEdit.Focus()
                            ' After a warning the user may still run the update, with tables below
                            ' their minimum row count.
                            btnProceed.Enabled = True
                        Else
                            With strMsg
                                .Remove(0, strMsg.Length)
                                .Append("<p align=""center"">")
                                .Append("<b>" & fDialog.FileName.ToString & "</b>")
                                .Append("<br>")
                                .Append("<b>Error:</b> " & _
                                        Replace(sReturn.ToString.Trim, "<", "&lt;"))
                                .Append("<br><br>")
                                .Append("Unable to proceed.")
                                .Append("</p>")
                            End With
                            MDMsgBox(strMsg.ToString, "WinPst Update Pesticides Database Error", MDMsgBoxStyleEnum.Msg, "", "", True)
                            tbxUPDatabaseStatus.Text = "Error"
                            tbxUPDatabaseStatus.BackColor = System.Drawing.Color.Pink
                            stbPnlStatus.Text = "Error: " & sReturn.ToString.Trim
                            stbPnlStatus.BackColor = System.Drawing.Color.Yellow
                            btnUPDatabaseEdit.Select()
                            btnUPDatabaseEdit.Focus()
                        End If
                    End If
                Else
                    ' Validation passed fully, so the file can be copied.
                    tbxUPDatabaseStatus.Text = "OK"
                    tbxUPDatabaseStatus.BackColor = System.Drawing.SystemColors.Info
                    stbPnlStatus.Text = "Click Proceed to begin the Update Pesticides process."
                    stbPnlStatus.BackColor = System.Drawing.Color.AliceBlue
                    btnProceed.Enabled = True
                End If
            End If
        Catch ex
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnDBMainEditChild_Click")
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim sCHMFileName As String
        Dim ex As Exception

        Try
            ' Looks for the help file next to the executable and opens the Update Pesticides
            ' topic. If the file is missing, nothing is shown and nothing is logged.
            sCHMFileName = Application.StartupPath + "\WinPstHelp.chm"
            If File.Exists(sCHMFileName) Then
                Help.ShowHelp(Me, sCHMFileName, "Tools\Update_Pesticides.htm")
            End If
        Catch ex
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnHelp_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Checks the file in stages and returns at the first failure: the file exists, it has exactly
    ''' 11 user tables, PstTable has 11 rows whose names all match those tables, each row holds a
    ''' valid name, Required flag and count, and each table can be counted. Errors return their own
    ''' text. Below-minimum counts return a "Table:" list, and a full pass returns "OK".
    ''' </summary>
    Public Function testUPDatabase4Valid(ByVal DBName As String) As String
        Dim sResult As String = "OK"
        Dim nCnt As Integer = 0
        Dim nFieldCnt As Integer = 0
        Dim nRowCnt As Integer = 0
        Dim sTableName As String = String.Empty
        Dim sMsg As String
        Dim nMinRows As Integer
        Dim bTableOK As Boolean = True
        ' Sized for indexes 0 to 11. Only the first 11 entries are filled, one per PstTable row.
        Dim sFields(11) As String
        ' This local StringBuilder hides the class field of the same name and collects only the
        ' "Table:" warnings.
        Dim strMsg As New System.Text.StringBuilder
        Dim bTableFound As Boolean = False

        Dim ex As Exception
        Dim nTableCnt As Integer = 0
        Dim nTableMatch As Integer = 0
        ' Holds indexes 0 to 11. A file with more than 12 user tables makes the fill loop throw,
        ' and the inner Catch then returns "Not a valid Update Pesticides database".
        Dim aTables(11) As String
        Dim dr As DataRow
        Dim sTable As String
        Dim sTableRequired As String
        Dim sTableCount As String
        Dim dbCommand As OleDbCommand
        Dim aTemp() As String
        Dim dbConnection As OleDbConnection
        Dim dt As DataTable

        Try
            If Not System.IO.File.Exists(DBName) Then
                sResult = "File not found."
                Return sResult
            End If
            Try
                ' --- Now establish File/DB to process ---
                sDBPath = DBName
                ' A separate short-lived connection used only to read the schema. It is closed
                ' right after and disposed in Finally.
                dbConnection = New OleDbConnection(sConnect)
                If dbConnection.State = ConnectionState.Closed Then
                    dbConnection.Open()
                End If
                dt = New DataTable()
                ' The "TABLE" restriction returns user tables only, so system tables and queries
                ' are excluded. Column 2 of each schema row is the table name.
                dt = dbConnection.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, _
                                       New Object() {Nothing, Nothing, Nothing, "TABLE"})
                nTableCnt = dt.Rows.Count
                For nCnt = 0 To dt.Rows.Count - 1
                    aTables(nCnt) = dt.Rows(nCnt).Item(2).ToString
                Next
                If dbConnection.State = ConnectionState.Open Then
                    dbConnection.Close()
                End If
                ' The table count alone is checked here. A file with 11 tables of other names
                ' passes this step and fails at the name match below.
                If nTableCnt <> nVerifyNbrTables Then
                    ex = Nothing
                    WriteToErrorLogFile("Update Pesticides database invalid table count", ex, _
                                       Me.ToString & "+testUPDatabase4Valid")
                    sResult = "Not a valid Update Pesticides database."
                    Return sResult
                End If
                ' --- Now compare fields 
                If Not dsPstUpdTables Is Nothing Then
                    nFieldCnt = dsPstUpdTables.Tables("PstTable").Rows.Count
                Else
                    ex = Nothing
                    WriteToErrorLogFile("dsPstUpdTables Is Nothing", ex, _
                                       Me.ToString & "+testUPDatabase4Valid")
                    sResult = "File - PstUpdTables.xml file is missing or invalid."
                    Return sResult
                End If
                If nFieldCnt <> nVerifyNbrTables Then
                    ex = Nothing
                    WriteToErrorLogFile("dsPstUpdTables invalid number of tables", ex, _
                                       Me.ToString & "+testUPDatabase4Valid")
                    sResult = "File - PstUpdTables.xml has invalid content."
                    Return sResult
                End If
                sTable = String.Empty
                sTableRequired = String.Empty
                sTableCount = String.Empty
                ' Each PstTable name is compared to the schema names trimmed and lower-cased, and
                ' counts at most once because of Exit For. Duplicate names in PstTable can make
                ' the total reach 11 even when a table is missing.
                For Each dr In dsPstUpdTables.Tables("PstTable").Rows
                    sTable = dr("PTName").ToString.Trim.ToLower
                    For nCnt = 0 To dt.Rows.Count - 1
                        If aTables(nCnt).Trim.ToLower = sTable Then
                            nTableMatch = nTableMatch + 1
                            Exit For
                        End If
                    Next
                Next
                If nTableMatch <> nVerifyNbrTables Then
                    ex = Nothing
                    WriteToErrorLogFile("dsPstUpdTables invalid number of tables", ex, _
                                       Me.ToString & "+testUPDatabase4Valid")
                    sResult = "File - PstUpdTables.xml has invalid content."
                    Return sResult
                End If
                ' --- Now verify Table Name, Required and Count ---
                nCnt = 0
                For Each dr In dsPstUpdTables.Tables("PstTable").Rows
                    sTable = dr("PTName").ToString
                    sTableRequired = dr("PTRequired").ToString
                    sTableCount = dr("PTCount").ToString
                    ' The first row with an empty name, a Required value other than yes or no in
                    ' any case, or a non-numeric count stops the loop and fails validation.
                    If sTable.Length <= 0 Then
                        bTableOK = False
                        Exit For
                    End If
                    If sTableRequired.ToLower = "yes" Or sTableRequired.ToLower = "no" Then
                    Else
                        bTableOK = False
                        Exit For
                    End If
                    If Not IsNumeric(sTableCount) Then
                        bTableOK = False
                        Exit For
                    End If
                    ' Stored as "name~required~count", the same layout as aVerifyTables, so one
                    ' split below handles both sources.
                    sFields(nCnt) = sTable.ToString.Trim + "~" + sTableRequired.ToString.Trim + "~" + sTableCount.ToString.Trim
                    nCnt = nCnt + 1
                Next
                If Not bTableOK Then
                    ex = Nothing
                    WriteToErrorLogFile("dsPstUpdTables invalid table data", ex, _
                                       Me.ToString & "+testUPDatabase4Valid")
                    sResult = "File - PstUpdTables.xml has invalid table data."
                    Return sResult
                End If
                ' --- Now verify each table ---
                dbCommand = New OleDbCommand
                sDBPath = DBName
                ' From here on the form's OleDbConnection1 is pointed at the update file. Finally
                ' closes it on every return path.
                OleDbConnection1.ConnectionString = sConnect
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If
                dbCommand.Connection = OleDbConnection1

                strMsg.Remove(0, strMsg.Length)
                For nCnt = 0 To UBound(aVerifyTables)
                    ' bTableOK is always True at this point, because a False value already
                    ' returned above, so the entries come from PstTable.
                    If bTableOK Then
                        aTemp = sFields(nCnt).Split("~")
                    Else
                        aTemp = aVerifyTables(nCnt).Split("~")
                    End If
                    If UBound(aTemp) = 2 Then
                        sTableName = aTemp(0).ToString
                        sTableRequired = aTemp(1).ToString
                        ' A count that is not numeric becomes -1. That fails the nMinRows >= 0
                        ' check and is reported as a format error.
                        If IsNumeric(aTemp(2).ToString) Then
                            nMinRows = CInt(aTemp(2).ToString)
                        Else
                            nMinRows = -1
                        End If
                    End If
                    bTableFound = False
                    nTableCnt = dt.Rows.Count
                    ' The PstTable name is compared without trimming against the schema names. Any
                    ' mismatch, including a stray space, is reported as "Unmatched name error".
                    For nTableMatch = 0 To nTableCnt - 1
                        If sTableName.Length > 0 And sTableName.ToLower = aTables(nTableMatch).ToLower Then
                            bTableFound = True
                            Exit For
                        End If
                    Next
                    If sTableName.Length > 0 And sTableRequired.Length > 0 And _
                       bTableFound = True And nMinRows >= 0 Then
                        Try
                            ' Counts every row of the table in the update file, because this
                            ' connection's Data Source is that file.
                            dbCommand.CommandText = "SELECT count(*) from " + sTableName.ToString.Trim
                            nRowCnt = SafeIntegerValue(dbCommand.ExecuteScalar())
                            sMsg = "Table verify: " + sTableName.ToString
                            ' Only tables marked yes are tested. A table with 0 rows is a hard
                            ' error, and a table below its minimum adds a warning line. For
                            ' example, a minimum of 500 with 420 rows adds "Table: FISHTOX #
                            ' rows:420 Minimum: 500<br>". Tables marked no are counted but never
                            ' compared.
                            If sTableRequired.ToString.ToLower.Trim = "yes" Then
                                If nRowCnt < 1 Then
                                    sResult = sMsg.ToString + " row count:" + nRowCnt.ToString
                                End If
                                If nRowCnt < nMinRows Then
                                    strMsg.Append("Table: " + sTableName.ToString + " # rows:" + nRowCnt.ToString + _
                                                  " Minimum: " + nMinRows.ToString + "<br>")
                                End If
                            End If
                        Catch ex
                            ' A failed count does not stop the loop. Each later error overwrites
                            ' sResult, so the error from the last failing table is the one
                            ' returned.
                            sResult = "Table verify error: " + sTableName.ToString
                        End Try
                    Else
                        If Not bTableFound Then
                            sResult = "Unmatched name error: " + sTableName.ToString
                        Else
                            sResult = "Verify format error: " + sTableName.ToString
                        End If
                    End If
                Next
                dbCommand.Dispose()
                ' Hard errors take priority. The warning list is returned only when every table
                ' counted without error.
                If sResult <> "OK" Then
                    Return sResult
                End If
                If strMsg.Length > 0 Then
                    sResult = strMsg.ToString()
                    Return sResult
                End If
                ' -----------------------------------------
                Return sResult
            Catch ex
                WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+TestUPDatabase4Valid")
                sResult = "Not a valid Update Pesticides database"
            End Try
        Catch ex
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+TestUPDatabase4Valid")
            ' The outer handler returns the full exception text rather than a short message.
            sResult = ex.ToString
        Finally
            ' Runs on every exit, including the early "File not found" return, when dbConnection
            ' is still Nothing, so the check avoids disposing a null reference.
            If dbConnection IsNot Nothing Then
                dbConnection.Dispose()
            End If
            If OleDbConnection1.State = ConnectionState.Open Then
                OleDbConnection1.Close()
            End If
        End Try
        Return sResult
    End Function

    ''' <summary>
    ''' Replaces the contents of each table in the main database (sgblMainDBPath) with the rows of
    ''' the same table in the selected update file, then reads the version row. Every statement runs
    ''' on OleDbConnection1, opened on the update file, and reaches the main database through Jet's
    ''' IN 'path' clause.
    ''' </summary>
    Public Function doUPDatabase() As String
        Dim sResult As String = "OK"
        Dim nCnt As Integer = 0
        Dim nRowCnt As Integer = 0
        Dim strMsg As New System.Text.StringBuilder
        Dim sTableName As String = String.Empty

        Dim ex As Exception
        Dim dbCommand As OleDbCommand
        Dim dbReader As OleDbDataReader
        Dim aTemp() As String

        Try
            WriteToLogFile("E> " + Me.ToString & "+doUPDatabase", 1)
            ' Reads the path from btnUPDatabaseEdit.Text again instead of using the validated
            ' name. If that text changed after validation, this checks and copies whichever file
            ' it now names.
            If Not System.IO.File.Exists(btnUPDatabaseEdit.Text.ToString.Trim) Then
                sResult = "File not found."
                Return sResult
            End If
            Try
                dbCommand = New OleDbCommand
                sDBPath = btnUPDatabaseEdit.Text.ToString.Trim
                OleDbConnection1.ConnectionString = sConnect
                If OleDbConnection1.State = ConnectionState.Closed Then
                    OleDbConnection1.Open()
                End If
                dbCommand.Connection = OleDbConnection1

                ' Tables are processed one at a time in aVerifyTables order, with no transaction.
                ' If a table fails, the tables before it are already replaced, and a failure after
                ' its DELETE leaves that table empty in the main database.
                For nCnt = 0 To UBound(aVerifyTables)
                    aTemp = aVerifyTables(nCnt).Split("~")
                    sTableName = aTemp(0).ToString
                    stbPnlStatus.Text = nCnt.ToString + " - Table: " + sTableName.ToString + " updating ..."
                    stbPnlStatus.BackColor = System.Drawing.Color.AliceBlue
                    Application.DoEvents()

                    ' Single quotes in the main database path are doubled to keep the Jet string
                    ' literal intact. For example, C:\O'Neil\x.mdb becomes 'C:\O''Neil\x.mdb'.
                    dbCommand.CommandText = "SELECT COUNT(*) FROM " + _
                                             sTableName.ToString.Trim + _
                                             " IN '" + _
                                             sgblMainDBPath.ToString.Replace("'", "''") + _
                                             "'"
                    nRowCnt = SafeIntegerValue(dbCommand.ExecuteScalar())
                    With strMsg
                        .Remove(0, strMsg.Length)
                        .Append(sTableName.ToString + " #Deleted: " + nRowCnt.ToString)
                    End With
                    WriteToLogFile("D> doUPDatabase b4Delete rows: " + strMsg.ToString, 2)

                    ' Clears every row of the main database's copy of the table. The value this
                    ' ExecuteScalar call returns is overwritten by the count that follows.
                    dbCommand.CommandText = "DELETE FROM " + _
                                             sTableName.ToString.Trim + _
                                             " IN '" + _
                                             sgblMainDBPath.ToString.Replace("'", "''") + _
                                             "'"
                    nRowCnt = SafeIntegerValue(dbCommand.ExecuteScalar())
                    dbCommand.CommandText = "SELECT COUNT(*) FROM " + _
                                             sTableName.ToString.Trim + _
                                             " IN '" + _
                                             sgblMainDBPath.ToString.Replace("'", "''") + _
                                             "'"
                    nRowCnt = SafeIntegerValue(dbCommand.ExecuteScalar())
                    With strMsg
                        .Remove(0, strMsg.Length)
                        .Append(sTableName.ToString + " #: " + nRowCnt.ToString)
                    End With
                    WriteToLogFile("D> doUPDatabase afterDelete rows: " + strMsg.ToString, 2)

                    ' The SELECT has no IN clause, so it reads the update file's table, and the
                    ' INSERT writes into the main database's table. SELECT * only works while both
                    ' tables have matching column layouts.
                    dbCommand.CommandText = "INSERT INTO " + _
                                             sTableName.ToString.Trim + _
                                             " IN '" + _
                                             sgblMainDBPath.ToString.Replace("'", "''") + _
                                             "' SELECT * FROM " + _
                                             sTableName.ToString.Trim
                    nRowCnt = SafeIntegerValue(dbCommand.ExecuteScalar())
                    dbCommand.CommandText = "SELECT COUNT(*) FROM " + _
                                             sTableName.ToString.Trim + _
                                             " IN '" + _
                                             sgblMainDBPath.ToString.Replace("'", "''") + _
                                             "'"
                    ' The logged count after the insert is the main table's new row total, written
                    ' with the earlier before and after-delete counts.
                    nRowCnt = SafeIntegerValue(dbCommand.ExecuteScalar())
                    With strMsg
                        .Remove(0, strMsg.Length)
                        .Append(sTableName.ToString + " #: " + nRowCnt.ToString)
                    End With
                    WriteToLogFile("D> doUPDatabase afterInsert rows: " + strMsg.ToString, 2)
                Next nCnt
                ' PesticideDataVersion was just copied as one of the tables, and this read comes
                ' from the update file. If there are several rows, the last one read wins.
                dbCommand.CommandText = "SELECT PDVersionDataVersion, PDVersionPestPropDate, " + _
                                            "PDVersionHumanToxDate, PDVersionFishToxDate, " + _
                                            "PDVersionEPARegDate from PesticideDataVersion"
                dbReader = dbCommand.ExecuteReader()
                Do While dbReader.Read
                    myPDVDataVersion = dbReader.GetString(0)
                    ' GetString and GetDateTime throw on a null field. The error is then caught
                    ' below and reported with the name of the last table in the loop.
                    myPDVPestPropDate = dbReader.GetDateTime(1)
                    myPDVHumanToxDate = dbReader.GetDateTime(2)
                    myPDVFishToxDate = dbReader.GetDateTime(3)
                    myPDVEPARegDate = dbReader.GetDateTime(4)
                Loop
                If dbReader IsNot Nothing Then
                    dbReader.Close()
                End If
                Return sResult
            Catch ex
                WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+doUPDatabase")
                ' The message names the table that was being processed when the error was raised.
                sResult = sTableName.ToString + " table update failed."
            End Try
        Catch ex
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+doUPDatabase")
            sResult = ex.ToString
        Finally
            ' Both form connections are closed on every exit. Only OleDbConnection1 is opened by
            ' this method.
            If OleDbConnection1.State = ConnectionState.Open Then
                OleDbConnection1.Close()
            End If
            If OleDbConnection2.State = ConnectionState.Open Then
                OleDbConnection2.Close()
            End If
        End Try
        Return sResult
    End Function
End Class
