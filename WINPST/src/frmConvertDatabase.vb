' Drives a dialog with two modes chosen by a pair of radio buttons: importing scenario rows from a
' chosen Main database into the database at sgblMainDBPath, or creating a new Main database from a
' chosen folder and file name. Choosing a file runs TestDBMain4Valid and fills the size, date and
' scenario-count boxes. Proceed acts only once those boxes, or the folder and file boxes, hold
' text, so the user must choose first and proceed second. A separate Find button reads installer
' component keys from the registry into the resources array, checks the executable's file version
' and builds an HTML report once per form instance. Message text for the HTML pane and the message
' boxes is built in two shared StringBuilder fields.
#Region " Imports "

Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.IO.File
Imports Microsoft.Win32

Imports SQLData
Imports WinPstCommon
Imports wcShowProgress.Utility
Imports WinPstUtility.WinPstBase

#End Region

Public Class frmConvertDatabase

#Region " Class Level Declarations "

    ''' <summary>
    ''' Shared by the Load, file-choice and Proceed handlers; each clears it before building a new
    ''' message, so no text carries over between messages.
    ''' </summary>
    Private strMsg As New System.Text.StringBuilder
    ''' <summary>
    ''' Kept apart from strMsg so the registry report built by btnFind30_Click survives later
    ''' messages and can be shown again on later clicks without rebuilding it.
    ''' </summary>
    Private strRegMsg As New System.Text.StringBuilder
    Private Const sSaveRegSoftware As String = "SOFTWARE"

    ''' <summary>
    ''' Each must equal a subkey name under the installer Components key; doRegLoad compares them
    ''' with the names in upper case, as Mono's registry gives them in lower case.
    ''' </summary>
    Private Const sProductCodeGUID As String = "8B5AB6A4C5FF07546BDA9D36BBD7DFC0"
    Private Const sWinPstExeGUID As String = "68AD3A5404B92A129C1E59073A2D365C"
    Private Const sWinPstMdbGUID As String = "7527EF6D11232263932478A4EF4EAB13"
    Private Const sSetMainDBPathGUID As String = "A103A5695FABF9E55524DB23D75D400C"
    Private Const sSetSSURGODBPathGUID As String = "BD23C30294EEA296ACABD59745008FB6"

    ''' <summary>
    ''' Set after the first Find click, whatever its outcome, so the registry is read at most once
    ''' per form instance.
    ''' </summary>
    Private bDoRegLoad As Boolean = False
    ''' <summary>
    ''' Set by doRegLoad when any one of the five component GUIDs is present, not only when all of
    ''' them are.
    ''' </summary>
    Private bWinPst30Found As Boolean = False
    Private bWinPstVersion30Found As Boolean = False

    Private sProductCodeValue As String = String.Empty
    Private sWinPstExeValue As String = String.Empty
    Private sWinPstMdbValue As String = String.Empty
    Private sSetMainDBPathValue As String = String.Empty
    Private sSetSSURGODBPathValue As String = String.Empty

    '
    'List of system resources
    '
    Public Enum resourceTypes
        ''' <summary>
        ''' Each member selects one GUID constant and one display label in the ResourceStruct
        ''' constructor.
        ''' </summary>
        Product
        Exe
        Mdb
        MDBPath
        SDBPath
    End Enum

    '
    'Structure definition for the resource being looked up
    '
    Public Structure ResourceStruct
        Public rscomponentType As resourceTypes
        Public rscomponentGUID, rscomponentValue, rsIdent As String
        ''' <summary>
        ''' Maps the component type to its GUID constant and report label; the value starts empty,
        ''' so a component that doRegLoad never finds keeps an empty value.
        ''' </summary>
        Public Sub New(ByVal componentType As resourceTypes)
            rscomponentType = componentType

            Select Case rscomponentType
                Case resourceTypes.Product
                    rscomponentGUID = sProductCodeGUID
                    rsIdent = "Installation location: "
                Case resourceTypes.Exe
                    rscomponentGUID = sWinPstExeGUID
                    rsIdent = "Executable location: "
                Case resourceTypes.Mdb
                    rscomponentGUID = sWinPstMdbGUID
                    rsIdent = "WinPst Main MDB location: "
                Case resourceTypes.MDBPath
                    rscomponentGUID = sSetMainDBPathGUID
                    rsIdent = "WinPst MDB location: "
                Case resourceTypes.SDBPath
                    rscomponentGUID = sSetSSURGODBPathGUID
                    rsIdent = "SSURGO MDB location: "
            End Select
            rscomponentValue = String.Empty
        End Sub
    End Structure

#End Region

    ''' <summary>
    ''' One entry for each resourceTypes member, built when the field is initialised. doRegLoad
    ''' fills the values in place by index, which works because writing to an array element of a
    ''' structure type changes the stored element, whereas a For Each copy would not.
    ''' </summary>
    Private resources() As ResourceStruct = { _
    New ResourceStruct(resourceTypes.Product), _
    New ResourceStruct(resourceTypes.Exe), _
    New ResourceStruct(resourceTypes.Mdb), _
    New ResourceStruct(resourceTypes.MDBPath), _
    New ResourceStruct(resourceTypes.SDBPath)}

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub


#Region " Local form related methods "

    ''' <summary>
    ''' Sets up the intro HTML and enables the controls for whichever mode is checked; the errors
    ''' are logged rather than shown to the user.
    ''' </summary>
    Private Sub frmConvertDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ProgressBarAdv1.Visible = False

            strMsg.Remove(0, strMsg.Length)
            With strMsg
                .Append("<p align=""center""><b>WIN-PST 3.1 Database Utility</b></p>")
                .Append("Use this Database Utility to:")
                .Append("<ol>")
                .Append("<li>Import WIN-PST Scenario data into a WIN-PST 3.1 Main database</li>")
                .Append("<li>Create a new WIN-PST 3.1 Main database</li>")
                .Append("</ol>")
            End With

            ProgressBarAdv1.Visible = False

            If rbtnConvert.Checked Then
                btnDBMainEdit.Enabled = True
                btnLocOutEdit.Enabled = False
                txtFileOut.Enabled = False
                stbPnlStatus.Text = "Ready - Import WIN-PST Scenario data"
            Else
                btnDBMainEdit.Enabled = False
                btnLocOutEdit.Enabled = True
                txtFileOut.Enabled = True
                stbPnlStatus.Text = "Ready - Create a new WIN-PST 3.1 Main database"
            End If

            htmTop.LoadFromString(strMsg.ToString)
            btnProceed.Enabled = True

            ' Default prefix passed to Upd30Scenarios on import; the user can edit it while import
            ' mode is selected.
            txtPrefix.Text = "3.0-"


        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString + "+frmConvertDatabase_Load")
        End Try

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Return
    End Sub


    ''' <summary>
    ''' Handles both radio buttons, so a single switch of mode can run it twice; both runs end in
    ''' the same state for the newly checked mode.
    ''' </summary>
    Private Sub rbtnCreate_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnCreate.CheckChanged, rbtnConvert.CheckChanged
        Try

            ' Keeps the pair exclusive from the Create side, so the Convert branch below runs only
            ' when Create is not checked.
            If rbtnCreate.Checked Then
                rbtnConvert.Checked = False
            End If

            If rbtnConvert.Checked Then
                btnDBMainEdit.Enabled = True
                btnFind30.Enabled = True
                txtPrefix.Enabled = True
                tbxDBMainDatabaseSize.Enabled = True
                tbxDBMainDatabaseDate.Enabled = True
                tbxNbrScenarios.Enabled = True

                btnLocOutEdit.Enabled = False
                txtFileOut.Enabled = False
                stbPnlStatus.Text = "Ready - Import WIN-PST Scenario data"


            Else
                btnDBMainEdit.Enabled = False
                btnFind30.Enabled = False
                txtPrefix.Enabled = False
                tbxDBMainDatabaseSize.Enabled = False
                tbxDBMainDatabaseDate.Enabled = False
                tbxNbrScenarios.Enabled = False

                btnLocOutEdit.Enabled = True
                txtFileOut.Enabled = True
                stbPnlStatus.Text = "Ready - Create a new WIN-PST 3.1 Main database"
            End If

            ' Every mode switch clears the chosen paths and the database info boxes, so a
            ' selection made in one mode can never reach Proceed in the other.
            stbPnlStatus.BackColor = Color.AliceBlue
            tbxDBMainDatabaseDate.Text = ""
            tbxDBMainDatabaseSize.Text = ""
            tbxNbrScenarios.Text = ""

            btnDBMainEdit.TextBox.Text = ""
            btnLocOutEdit.TextBox.Text = ""
            txtFileOut.Text = ""


        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString + "+rbtnCreate_CheckChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Picks the source database for import, validates it and shows its size, date and scenario
    ''' count. Proceed in import mode needs tbxNbrScenarios to hold text, and that box is filled
    ''' only at the end of this method.
    ''' </summary>
    Private Sub btnDBMainEditChild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDBMainEditChild.Click
        Try
            Dim openFileDialog1 As New OpenFileDialog()
            openFileDialog1.Title = "Locate Main database file"
            openFileDialog1.InitialDirectory = _
            System.IO.Path.GetDirectoryName(sgblMainDBPath)
            openFileDialog1.Filter = "Access database (*.mdb)|*.mdb"

            ' Cleared before the dialog opens, so a cancelled or failed choice leaves the import
            ' disabled until a valid file is picked.
            tbxNbrScenarios.Text = ""
            tbxDBMainDatabaseSize.Text = ""
            tbxDBMainDatabaseDate.Text = ""

            If openFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim mRc As String
                Dim sReturn As String
                Dim aInfo() As String
                Dim nSize As Decimal

                btnDBMainEdit.TextBox.Text = openFileDialog1.FileName

                '10/21/2012: verify database conforms to a valid Database level
                mRc = TestDBMain4Valid(openFileDialog1.FileName, True)
                If mRc <> "OK" Then
                    If Not mRc.StartsWith("Not") Then
                        stbPnlStatus.Text = mRc.ToString.Trim
                        stbPnlStatus.BackColor = Color.Yellow
                        '11/08/2012: just put out message here
                        Dim sErr As DialogResult = MDMsgBox(mRc & ControlChars.NewLine + ControlChars.NewLine + _
                        "Location: " + ControlChars.NewLine + Path.GetDirectoryName(openFileDialog1.FileName) + ControlChars.NewLine + _
                        "File: " + ControlChars.NewLine + Path.GetFileName(openFileDialog1.FileName), _
                        "WinPst Main Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                    Else
                        stbPnlStatus.Text = "WinPst Database Error."
                        stbPnlStatus.BackColor = Color.Yellow
                        '11/08/2012: just put out message here
                        Dim sErr As DialogResult = MDMsgBox(mRc & ControlChars.NewLine + ControlChars.NewLine + _
                        "Location: " + ControlChars.NewLine + Path.GetDirectoryName(openFileDialog1.FileName) + ControlChars.NewLine + _
                        "File: " + ControlChars.NewLine + Path.GetFileName(openFileDialog1.FileName), _
                        "WinPst Main Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                    End If
                    ' Whichever branch ran above, the status bar ends up showing the raw
                    ' validation result.
                    stbPnlStatus.Text = mRc
                    stbPnlStatus.BackColor = Color.Yellow
                    btnDBMainEdit.Select()
                    btnDBMainEdit.Focus()
                    Return
                End If


                'now lets load database information into txt boxes
                strMsg.Remove(0, strMsg.Length)

                ' GetFileInfo's "C" result is expected as four "~"-separated fields, with the size
                ' in field 1 and the date in field 2; any other shape leaves both boxes blank.
                sReturn = GetFileInfo(openFileDialog1.FileName, "C", "")
                If sReturn <> String.Empty Then
                    aInfo = sReturn.Split("~"c)
                    If UBound(aInfo) = 3 Then
                        ' Divides by 1,000,000, not 1,048,576; for example 1,234,567,890 gives
                        ' 1234.56789, shown as "1,234.57 MB", while a size under 1,000,000 such as
                        ' 500,000 shows as ".50 MB" because the format has no forced leading
                        ' digit.
                        nSize = CDec(aInfo(1)) / 1000000
                        tbxDBMainDatabaseSize.Text = nSize.ToString("###,###.00") & " MB"
                        tbxDBMainDatabaseDate.Text = aInfo(2).ToString
                    Else
                        tbxDBMainDatabaseSize.Text = ""
                        tbxDBMainDatabaseDate.Text = ""
                    End If
                Else
                    tbxDBMainDatabaseSize.Text = ""
                    tbxDBMainDatabaseDate.Text = ""
                End If
                ' The scenario flag and count are read only after TestDBMain4Valid has run for
                ' this file.
                If MSFFoundScenariosAfter30 Then
                    tbxNbrScenarios.Text = MSFCntScenariosAfter30.ToString

                    With strMsg
                        .Append("<p align=""center"">")
                        .Append(MSFCntScenariosAfter30.ToString & " Scenarios found")
                        .Append("</p>")
                        .Append("<p align=""center"">")
                        .Append("Click <b>Ok</b> to continue.")
                        .Append("</p>")
                    End With
                    Dim Ret As DialogResult = MDMsgBox(strMsg.ToString, "WIN-PST Scenario data", _
                                  MDMsgBoxStyleEnum.Msg, "", "", True)
                    stbPnlStatus.Text = MSFCntScenariosAfter30.ToString & " Scenarios found - Click Proceed to import."
                    stbPnlStatus.BackColor = Color.AliceBlue
                Else
                    With strMsg
                        .Append("<p align=""center"">")
                        .Append("No Scenario data found - nothing to import.")
                        .Append("</p>")
                        .Append("<p align=""center"">Click <b>Ok</b> to continue.")
                        .Append("</p>")
                    End With
                    MDMsgBox(strMsg.ToString, "WIN-PST Scenario data", _
                                    MDMsgBoxStyleEnum.Msg, "", "", True)
                    stbPnlStatus.Text = "No Scenario data found - nothing to import."
                    stbPnlStatus.BackColor = Color.Yellow

                End If

            End If

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, _
                    ToString + "+btnDBMainEditChild_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a folder picker for the new database's location, starting in the folder of the current
    ''' Main database.
    ''' </summary>
    Private Sub btnLocOutEditChild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLocOutEditChild.Click
        Try
            Dim f As New Syncfusion.Windows.Forms.FolderBrowser

            ' Set registered callback function

            AddHandler f.FolderBrowserCallback, AddressOf btnLocOutEditChild_Browsed

            f.Style = FolderBrowser1.Style Or Syncfusion.Windows.Forms.FolderBrowserStyles.RestrictToFilesystem
            f.Style = FolderBrowser1.Style Or Syncfusion.Windows.Forms.FolderBrowserStyles.ShowTextBox
            f.Style = FolderBrowser1.Style Or Syncfusion.Windows.Forms.FolderBrowserStyles.NewDialogStyle
            f.Style = FolderBrowser1.Style Or Syncfusion.Windows.Forms.FolderBrowserStyles.BrowseForComputer
            f.Description = "Folder location for new 3.1 database"
            f.SelectLocation = System.IO.Path.GetDirectoryName(sgblMainDBPath)
            ' Show FolderBrowser
            f.ShowDialog(Me)

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, _
                    ToString + "+btnDBMainEditChild_Click")
        End Try
    End Sub

    Private Sub btnLocOutEditChild_Browsed(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.FolderBrowserCallbackEventArgs)
        ' Handle user interaction with the path band here
        Try
            ' Called by the folder browser for each path it reports, so the location box holds the
            ' last path reported.
            btnLocOutEdit.TextBox.Text = e.Path
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, _
                    ToString + "+btnLocOutEditChild_Browsed")
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            ' Help opens only when the help file sits next to the executable; otherwise the click
            ' does nothing and shows no message.
            Dim fullHelpPathName As String = Application.StartupPath & "\WinPstHelp.chm"
            If rbtnConvert.Checked Then
                If System.IO.File.Exists(fullHelpPathName) Then
                    Help.ShowHelp(Me, fullHelpPathName, "Tools\Import_Scenarios.htm")
                End If
            Else
                If System.IO.File.Exists(fullHelpPathName) Then
                    Help.ShowHelp(Me, fullHelpPathName, "Tools\Create_Database.htm")
                End If
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, _
                    ToString + "+btnHelp_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Runs the selected mode. When the required inputs are missing, Create reports what is missing
    ''' while import mode does nothing at all.
    ''' </summary>
    Private Sub btnProceed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProceed.Click
        Dim sDBConnection As String = String.Empty
        Dim strText As String = String.Empty
        Dim sRet As String = String.Empty
        Dim sUpdRet As String = String.Empty
        Try

            If rbtnCreate.Checked Then
                If txtFileOut.Text.Length > 0 AndAlso btnLocOutEdit.TextBox.Text.Length > 0 Then
                    ' Joins the folder and the file name through SafeBSlashPathEndString; both are
                    ' trimmed first.
                    sDBConnection = SafeBSlashPathEndString(btnLocOutEdit.TextBox.Text.ToString.Trim) &
                                                             txtFileOut.Text.ToString.Trim

                    stbPnlStatus.Text = "Creating database - please wait..."
                    stbPnlStatus.BackColor = Color.Yellow
                    ' Lets the status text repaint before CreateNewDBMain blocks the UI thread.
                    System.Windows.Forms.Application.DoEvents()

                    sRet = CreateNewDBMain(sDBConnection)
                    ' In VB a string compared with Nothing matches an empty string too, so both an
                    ' empty and a Nothing result count as a failure here.
                    If sRet <> Nothing Then
                        strText = "Database created - " & sRet.ToString.Trim
                        stbPnlStatus.Text = strText
                        stbPnlStatus.BackColor = Color.AliceBlue

                        With strMsg
                            .Remove(0, strMsg.Length)
                            .Append("<p align=""center"">")
                            .Append(strText.ToString)
                            .Append("</p>")
                            .Append("<p align=""center"">Click <b>Ok</b> to continue.")
                            .Append("</p>")
                        End With
                        MDMsgBox(strMsg.ToString, "Create a new WIN-PST 3.1 database", _
                                    MDMsgBoxStyleEnum.Msg, "", "", True)
                    Else
                        stbPnlStatus.Text = "Warning - database was not created."
                        stbPnlStatus.BackColor = Color.Yellow

                        With strMsg
                            .Remove(0, strMsg.Length)
                            .Append("<p align=""center"">")
                            .Append("Warning - database was not created.")
                            .Append("</p>")
                            .Append("<p align=""center"">Click <b>Ok</b> to continue.")
                            .Append("</p>")
                        End With
                        MDMsgBox(strMsg.ToString, "Create a new WIN-PST 3.1 database", _
                                    MDMsgBoxStyleEnum.Msg, "", "", True)
                    End If
                Else
                    ' Builds the message from whatever is missing: both empty gives "Missing
                    ' Location and File - Unable to proceed.", and a missing file name alone gives
                    ' "Missing File - Unable to proceed."
                    strText = "Missing "
                    If btnLocOutEdit.TextBox.Text.Length <= 0 Then strText += "Location "
                    If txtFileOut.Text.Length <= 0 Then
                        If btnLocOutEdit.TextBox.Text.Length <= 0 Then
                            strText += "and File "
                        Else
                            strText += "File "
                        End If
                    End If
                    strText += "- Unable to proceed."
                    stbPnlStatus.Text = strText.ToString
                    stbPnlStatus.BackColor = Color.Yellow
                    ' Focus goes to the first missing input, the location before the file name.
                    If btnLocOutEdit.TextBox.Text.Length <= 0 Then
                        btnLocOutEdit.TextBox.Focus()
                    Else
                        txtFileOut.Focus()
                    End If
                End If
            ElseIf rbtnConvert.Checked Then
                ' Import goes ahead only after a database has been chosen and its scenarios
                ' counted; otherwise the click silently does nothing.
                If btnDBMainEdit.TextBox.Text.Length > 0 And tbxNbrScenarios.Text.Length > 0 Then
                    'Imports from this database
                    Dim convStrs As DataSet
                    Dim x As DialogResult

                    sDBConnection = btnDBMainEdit.TextBox.Text.ToString.Trim


                    convStrs = New DataSet
                    ' Get30Scenarios returning Nothing ends the click with no message; the counts
                    ' shown below come from the first table of the returned DataSet.
                    convStrs = Get30Scenarios(sDBConnection)
                    If Not convStrs Is Nothing Then
                        'Updates this database
                        With strMsg
                            .Remove(0, strMsg.Length)
                            .Append("<p align=""center"">")
                            .Append("Importing from database: " & sDBConnection.ToString.Trim)
                            .Append("<br>")
                            .Append("# Scenarios: " & convStrs.Tables(0).Rows.Count.ToString)
                            .Append("<br><br>")
                            .Append("Updating database: " & sgblMainDBPath.ToString.Trim)
                            .Append("<br>")
                            .Append("Click <b>Yes</b> to import or click <b>No</b> to Exit.")
                            .Append("</p>")
                        End With
                        ' Answering No leaves both databases untouched.
                        x = MDMsgBox(strMsg.ToString, "Proceed With Import", MDMsgBoxStyleEnum.MsgYesNo, "", "", True)
                        If x = DialogResult.No Then
                            Exit Sub
                        End If

                        ' Writes into the current Main database at sgblMainDBPath, not into the
                        ' one chosen as the source.
                        sUpdRet = Upd30Scenarios(sgblMainDBPath.ToString, txtPrefix.Text, convStrs)
                        If sUpdRet = "OK" Then

                            ' Display a MsgBox informing the user
                            With strMsg
                                .Remove(0, strMsg.Length)
                                .Append("<p align=""center"">")
                                .Append("Imported from database: " & sDBConnection.ToString.Trim)
                                .Append("<br>")
                                .Append("# Scenarios: " & convStrs.Tables(0).Rows.Count.ToString)
                                .Append("<br><br>")
                                .Append("Updated database: " & sgblMainDBPath.ToString.Trim)
                                .Append("<br>")
                                .Append("Import completed OK.")
                                .Append("</p>")
                            End With
                            stbPnlStatus.Text = convStrs.Tables(0).Rows.Count.ToString & " Scenarios imported OK."
                            stbPnlStatus.BackColor = Color.AliceBlue
                            MDMsgBox(strMsg.ToString, "Scenario Import Completed", MDMsgBoxStyleEnum.Msg, "", "", True)

                        Else
                            stbPnlStatus.Text = "Warning - database import failed."
                            stbPnlStatus.BackColor = Color.Yellow

                            With strMsg
                                .Remove(0, strMsg.Length)
                                .Append("<p align=""center"">")
                                .Append("Warning - database import failed.")
                                .Append("</p>")
                                .Append("<p align=""center"">Click <b>Ok</b> to continue.")
                                .Append("</p>")
                            End With
                            stbPnlStatus.Text = "Warning - database import failed."
                            stbPnlStatus.BackColor = Color.Yellow
                            MDMsgBox(strMsg.ToString, "Scenario Import Failed", MDMsgBoxStyleEnum.Msg, "", "", True)
                        End If

                        ' Runs after both success and failure of the update, but not when the user
                        ' answers No or no scenarios are returned.
                        frmQUE.BuildSavedJobTab()
                    Else
                        Return
                    End If
                End If
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString + "+btnProceed_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The first click reads the registry, checks the version and builds the report in strRegMsg;
    ''' every later click only shows that same report again.
    ''' </summary>
    Private Sub btnFind30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind30.Click
        Dim sRC As String = String.Empty
        Dim n As Integer = 0
        Dim sValue As String = String.Empty

        Try
            If Not bDoRegLoad Then
                sRC = doRegLoad()
                ' doRegLoad returns "OK" even when no key matched, so the found flag is checked as
                ' well.
                If sRC = "OK" And bWinPst30Found Then
                    sRC = doChk4Version30()
                    If sRC = "OK" Then

                        With strRegMsg
                            .Append("<p align=""center"">")
                            .Append("WIN-PST 3.0 installation information:")
                            .Append("</p>")

                        End With

                        strRegMsg.Append("<table cellSpacing=""0"" cellPadding=""0"" width=""100%"" border=""0"">")
                        ' Mdb entries are skipped; Product and Exe rows show the registry value
                        ' itself.
                        For n = 0 To UBound(resources)
                            Select Case resources(n).rscomponentType
                                Case resourceTypes.Product, resourceTypes.Exe
                                    With strRegMsg
                                        .Append("<tr>")
                                        .Append("<td align=""right""><font size=""-1"">" & resources(n).rsIdent & "</font></td>")
                                        .Append("<td><font size=""-1"">" & resources(n).rscomponentValue & "</font></td>")
                                        .Append("</tr>")
                                    End With
                                Case resourceTypes.MDBPath, resourceTypes.SDBPath
                                    ' For the two path entries, the row shows what LoadTextFile
                                    ' returns for the registered value, not the value itself.
                                    sValue = LoadTextFile(resources(n).rscomponentValue.ToString, True)
                                    With strRegMsg
                                        .Append("<tr>")
                                        .Append("<td align=""right""><font size=""-1"">" & resources(n).rsIdent & "</font></td>")
                                        .Append("<td><font size=""-1"">" & sValue.ToString & "</font></td>")
                                        .Append("</tr>")
                                    End With
                            End Select
                        Next
                        strRegMsg.Append("</table>")
                    Else
                        ' A version mismatch or an error text from doChk4Version30 both end here
                        ' and replace the report with the not-found message.
                        Call show30NotFound()
                    End If
                Else
                    Call show30NotFound()
                End If

                ' Set even when the installation was not found, so the not-found report is the one
                ' shown again on later clicks.
                bDoRegLoad = True
            End If

            MDMsgBox(strRegMsg.ToString, "Find WIN-PST 3.0 Installation", _
                                               MDMsgBoxStyleEnum.Msg, "", "", True)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString + "+btnFind30_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Walks every component subkey under the per-machine installer data for the LocalSystem SID
    ''' (S-1-5-18) and, for each one matching a resource GUID, copies its values into that resource.
    ''' It returns "OK" or the exception text.
    ''' </summary>
    Private Function doRegLoad() As String
        Dim n As Integer = 0
        Dim c, sSubKeyValue, sUninstall, sSubAutomatic As String
        Dim reg, regSubAuto As RegistryKey
        Try

            reg = Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Installer\\UserData\\S-1-5-18\\Components", False)
            If Not reg Is Nothing Then
                For Each sSubKeyValue In reg.GetSubKeyNames
                    For n = 0 To UBound(resources)
                        If sSubKeyValue.ToUpper = resources(n).rscomponentGUID Then
                            bWinPst30Found = True
                            sUninstall = sSubKeyValue.ToString
                            putLogFunctions.WriteToLogFile("D> Key found: " & sUninstall.ToString, 2)

                            ' Each value found under the component key overwrites the previous
                            ' one, so the resource keeps the last value listed.
                            regSubAuto = reg.OpenSubKey(sUninstall)
                            If Not regSubAuto Is Nothing Then
                                ' Show the values in the subkey
                                For Each sSubAutomatic In regSubAuto.GetValueNames
                                    c = CStr(regSubAuto.GetValue(sSubAutomatic))
                                    putLogFunctions.WriteToLogFile("D> Key value: " & c, 2)
                                    resources(n).rscomponentValue = c
                                Next
                                regSubAuto.Close()
                            End If
                            ' One subkey name can match only one resource, so the search of the
                            ' resources stops at the first match.
                            Exit For
                        End If
                    Next
                Next
            End If

            reg.Close()
            putLogFunctions.WriteToLogFile("D> bWinPst30Found: " & bWinPst30Found.ToString, 2)
            For n = 0 To UBound(resources)
                putLogFunctions.WriteToLogFile("D> " & resources(n).rsIdent & resources(n).rscomponentValue, 1)
            Next
            Return "OK"
        Catch ex As Exception
            ' Closes whatever keys were opened before the error; the caller treats the returned
            ' exception text as a failure, since it is not "OK".
            If Not regSubAuto Is Nothing Then regSubAuto.Close()
            If Not reg Is Nothing Then reg.Close()
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Only the Exe entry is checked: its file version must be exactly 3.0. For example, version
    ''' 3.1 returns "WIN-PST version 3.1 installed at:&lt;br&gt;" followed by the path, and that
    ''' text is not "OK".
    ''' </summary>
    Private Function doChk4Version30() As String
        Dim asm As System.Diagnostics.FileVersionInfo
        Dim i As Integer
        Dim sPathName, sValue As String
        Dim sRC As String = "OK"
        i = 0
        Try
            putLogFunctions.WriteToLogFile("D> doChk4Version30:", 2)
            For i = 0 To UBound(resources)
                sPathName = resources(i).rscomponentValue
                Select Case resources(i).rscomponentType
                    Case resourceTypes.Exe

                        ' With an empty or missing path this call throws, and the catch below
                        ' returns the exception text, which the caller treats as not found.
                        asm = System.Diagnostics.FileVersionInfo.GetVersionInfo(sPathName)
                        If asm.FileMajorPart = 3 And asm.FileMinorPart = 0 Then
                            bWinPstVersion30Found = True
                        Else
                            'Execution version is not correct version.
                            sValue = "WIN-PST version " & asm.FileMajorPart.ToString & "." & _
                                                          asm.FileMinorPart.ToString & " installed at:<br>"
                            sValue = sValue + sPathName.ToString
                            bWinPstVersion30Found = False
                            Return sValue.ToString
                        End If
                End Select
            Next

            Return sRC

        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Replaces any partial registry report with the not-found message, which btnFind30_Click then
    ''' shows, and marks the status bar yellow.
    ''' </summary>
    Private Sub show30NotFound()
        Try
            stbPnlStatus.Text = "WIN-PST 3.0 not found."
            stbPnlStatus.BackColor = Color.Yellow
            With strRegMsg
                .Remove(0, strRegMsg.Length)
                .Append("<p align=""center"">")
                .Append("WIN-PST 3.0 not found.")
                .Append("</p>")
                .Append("<p>")
                .Append("<p align=""center"">Click <b>Ok</b> to continue.</p>")
                .Append("</p>")


            End With
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, ToString + "+show30NotFound")
        End Try
    End Sub

#End Region

End Class 'frmConvertDatabase
