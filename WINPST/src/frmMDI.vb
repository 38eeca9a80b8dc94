' The main window of the program: at startup it resolves and validates the main and SSURGO
' database paths, then hosts the queue, search, browse and report windows as MDI children. Load
' refuses a second instance and restores the saved size and location. It reads each database path
' from a text file beside the executable, normalises it, tests it, and opens the options or
' data-management dialogs when a test fails. Dialogs that change databases or display settings end
' by closing and reopening the frmQUE singleton so it shows current data. Status text from this
' form and from child forms, which report through the shared mnNotify object, all goes through
' StatusMSGwColor.
Option Explicit On

Public Class frmMDI

    ''' <summary>
    ''' Passed to each child or dialog as it opens, so their status notifications come back to
    ''' mnNotify_MNStatusIndicator here.
    ''' </summary>
    Public WithEvents mnNotify As New MNMsgNotify

    ''' <summary>
    ''' Default status colors used when StatusMSGwColor is called with Enabled = False: element 0 is
    ''' the background, element 1 the foreground.
    ''' </summary>
    Private clrSMsgBgColor() As Color
    Private sbTmp As New System.Text.StringBuilder
    Private sbTmp1 As New System.Text.StringBuilder

#Region " : REPORT OPTIONS "
    ''' <summary>
    ''' Shared, so there is one set of report options and export flags for the whole process,
    ''' reachable by other forms without a reference to this window.
    ''' </summary>
    Public Shared xxRptOptions As New clsRptOptionCollection
    Public Shared bExportText As Boolean = False
    Public Shared bExportExcel As Boolean = False
    Public Shared bExportBoth As Boolean = False
    Public Shared bExportPesticides As Boolean = False
    Public Shared bExportSoils As Boolean = False
    Public Shared bExportInteractions As Boolean = False
#End Region

    ''' <summary>
    ''' The color array must be filled before the first StatusMSGwColor call, because a call with
    ''' Enabled = False reads both elements. InitializeComponent must also run first, because the
    ''' status panel has to exist.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ReDim clrSMsgBgColor(1)
        clrSMsgBgColor(0) = New System.Drawing.Color
        clrSMsgBgColor(1) = New System.Drawing.Color

        clrSMsgBgColor(0) = Color.Transparent
        clrSMsgBgColor(1) = Color.Black

        ' Shown during startup and replaced with the Ready message at the end of frmMDI_Load.
        Call StatusMSGwColor("Welcome to WIN-PST 3.1, Loading, please wait ...", False)

    End Sub

#Region " MDI Routines "

    ''' <summary>
    ''' Maximizes child the form
    ''' </summary>
    ''' <remarks>This is used to solve problems with our MDI child forms
    ''' using their correct size when maximized in an MDI window.</remarks>
    Private Sub Maximize()
        ' Any failure is logged and ignored. For example, when no child is active, ActiveMdiChild
        ' is Nothing and the first line throws.
        Try
            Me.ActiveMdiChild.Size = Me.ClientSize

            Dim r As Rectangle = Rectangle.Empty
            Dim frm As Form = Nothing

            ' With exactly one child, that child is used even if it is not the active one;
            ' otherwise the active child is used.
            If Me.MdiChildren.GetLength(0) = 1 Then
                frm = Me.MdiChildren(0)
            Else
                frm = Me.ActiveMdiChild
            End If

            For Each ctl As Control In Controls
                If TypeOf ctl Is MdiClient Then
                    r = ctl.ClientRectangle
                    Exit For
                End If
            Next

            ' A minimized child is restored to Normal, so the resize above takes visible effect.
            If frm.WindowState = FormWindowState.Minimized Then
                frm.WindowState = FormWindowState.Normal
            End If

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+Maximize")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Saves the window size and location to user settings on close, and frmMDI_Load reads them
    ''' back on the next start.
    ''' </summary>
    Private Sub frmMDI_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyClass.FormClosing
        Dim sSub As String
        Try
            sSub = "E> frmMDI_FormClosing"
            Call WriteToLogFile(sSub, 1)

            My.Settings.frmMDISize = Me.Size
            My.Settings.frmMDILocation = Me.Location

            ' The settings are written to disk here; without Save the values last only for this
            ' session.
            My.Settings.Save()

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+frmMDI_FormClosing")
        End Try
    End Sub

    ''' <summary>
    ''' Runs startup in a fixed order: instance check, window placement, option and update tables,
    ''' main database path, SSURGO path, validation of each, and finally the queue form. Two nested
    ''' Try blocks are used, so a failure while showing the queue or resizing is logged and also
    ''' shown to the user in a MessageBox, while earlier failures are only logged.
    ''' </summary>
    Private Sub frmMDI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim iDialog As DialogResult
        Dim sDetail As String = "WIN-PST will start with default settings"
        Dim iRtn As DialogResult = DialogResult.Yes
        Dim sDBMainPath As String = String.Empty
        Dim sDBSSURGOPath As String = String.Empty
        Dim sSSURGODBSetpath As String = String.Empty

        Dim sRtn As String

        Dim xLoc As Point
        Dim xSize As Size
        Dim sSub As String

        Try
            sSub = "E> frmMDI_Load"
            Call WriteToLogFile(sSub, 1)

            ' chk4RunningWinPst counts the current process too, so a single instance returns 1 and
            ' any value above 1 means another copy of this executable is running.
            If chk4RunningWinPst() > 1 Then
                iDialog = MDMsgBox("Another version of WIN-PST is already running.", "Unable To Continue",
                MDMsgBoxStyleEnum.Msg, "", "", False)
                Me.Dispose()
            End If

            Me.Size = My.Settings.frmMDISize
            ' A saved location of (0,0) is treated as never saved, so the form keeps its default
            ' position; any other saved point is applied.
            If My.Settings.frmMDILocation.X = 0 And My.Settings.frmMDILocation.Y = 0 Then
            Else
                Me.Location = My.Settings.frmMDILocation
            End If

            ' The window is shown and pumped before the slower loading below, so the welcome
            ' status text is visible while settings and tables load.
            Me.Show()
            Me.BringToFront()
            Application.DoEvents()

            Call LoadOptionSettings()
            Call LoadPstUpdTables()

            ' Without the update tables startup cannot continue, so the form is disposed and Load
            ' exits.
            If dsPstUpdTables Is Nothing Then
                iDialog = MDMsgBox("File: PstUpdTables.xml is missing or invalid.",
                    "Unable To Continue", MDMsgBoxStyleEnum.Msg, "", "", False)
                Me.Dispose()
                Exit Sub
            End If

            ' The main database path is taken from setmaindbpath.txt in the startup folder; an
            ' empty or blank result falls back to sDatabaseMain.
            sgblMainDBPath = LoadTextFile(SafeBSlashPathEndString(Application.StartupPath) & "setmaindbpath.txt", True)

            If sgblMainDBPath.Trim = "" Then
                sgblMainDBPath = sDatabaseMain
            End If
            ' A trailing CR is stripped here, so "C:\Data\WinPst31.mdb" followed by CR becomes
            ' "C:\Data\WinPst31.mdb" before the .mdb test below.
            If sgblMainDBPath.EndsWith(vbCr) = True Then
                ' If the Textfile is written using a notepad, the textfile residh a "CR" and "LFvalues
                ' at the end of the textfile ... depending on how the TextFile is created
                ' Need to remove both "CR" & "LF" chars from the end of the sgblMainDBPath
                sgblMainDBPath = sgblMainDBPath.Remove(sgblMainDBPath.Length - 1, 1)
            ElseIf sgblMainDBPath.EndsWith(vbCrLf) Then
                sgblMainDBPath = sgblMainDBPath.Remove(sgblMainDBPath.Length - 2, 2)
            End If
            ' Any value that does not end in .mdb, in any case, is taken as a folder and
            ' WinPst31.mdb is appended, e.g. C:\Data becomes C:\Data\WinPst31.mdb.
            If sgblMainDBPath.ToLower.EndsWith(".mdb") = False Then
                sgblMainDBPath = SafeBSlashPathEndString(sgblMainDBPath) & "WinPst31.mdb"
            End If

            ' The presence of setssurgodbpath.txt decides first-run behaviour: when it is missing
            ' the user is asked whether to use the Sample folder database, and when it exists its
            ' contents are used.
            sDBSSURGOPath = SafeBSlashPathEndString(System.Windows.Forms.Application.StartupPath) & "setssurgodbpath.txt"
            sSSURGODBSetpath = SafeBSlashPathEndString(System.Windows.Forms.Application.StartupPath) & "Sample"

            If System.IO.File.Exists(sDBSSURGOPath) = False Then
                sgblSSURGODBPath = SafeBSlashPathEndString(sSSURGODBSetpath) & "SSURGO.mdb"
                ' iRtn keeps its initial Yes unless this dialog runs, so only a No answer here
                ' leads to the data-management branch further down.
                iRtn = MDMsgBox("<p align=" & Chr(34) & "center" & Chr(34) & ">First use SSURGO database selection.</p>" &
                    "Click <b> Yes </b> to use the Sample SSURGO database.<br><br>" &
                    "Click <b> No </b> to use another SSURGO database.",
                    "Start with the Sample SSURGO Database",
                    MDMsgBoxStyleEnum.MsgYesNo, "Databases\SSURGO_Database.htm", "", True)
                sgblSSURGODBPath = LoadTextFile(SafeBSlashPathEndString(Application.StartupPath) & "setssurgodbpath.txt", True)
            Else
                ' Same normalisation as the main path: a blank value falls back to
                ' sDatabaseSSURGO, a trailing CR or CRLF is removed, and a folder gets SSURGO.mdb
                ' appended.
                sgblSSURGODBPath = LoadTextFile(SafeBSlashPathEndString(Application.StartupPath) & "setssurgodbpath.txt", True)
                If sgblSSURGODBPath.Trim = "" Then
                    sgblSSURGODBPath = sDatabaseSSURGO
                End If
                If sgblSSURGODBPath.EndsWith(vbCr) = True Then
                    ' If the Textfile is written using a notepad, the textfile residh a "CR" and "LFvalues
                    ' at the end of the textfile ... depending on how the TextFile is created
                    ' Need to remove both "CR" & "LF" chars from the end of the sgblSSURGODBPath
                    sgblSSURGODBPath = sgblSSURGODBPath.Remove(sgblSSURGODBPath.Length - 1, 1)
                ElseIf sgblSSURGODBPath.EndsWith(vbCrLf) Then
                    sgblSSURGODBPath = sgblSSURGODBPath.Remove(sgblSSURGODBPath.Length - 2, 2)
                End If
                If sgblSSURGODBPath.ToLower.EndsWith(".mdb") = False Then
                    sgblSSURGODBPath = SafeBSlashPathEndString(sgblSSURGODBPath) & "SSURGO.mdb"
                End If

            End If

            ' TestDBMain4Valid returns the text "OK" on success; any other return is a message
            ' shown to the user.
            sRtn = TestDBMain4Valid(sgblMainDBPath, False)
            If sRtn <> "OK" Then
                If sRtn.StartsWith("Not") = False Then
                    iDialog = MDMsgBox(sRtn & vbCrLf & vbCrLf &
                        "Location: " & vbCrLf & System.IO.Path.GetDirectoryName(sgblMainDBPath) & vbCrLf &
                        "File: " & vbCrLf & System.IO.Path.GetFileName(sgblMainDBPath),
                        "WinPst Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                Else
                    iDialog = MDMsgBox(sRtn & vbCrLf & vbCrLf &
                        "Location: " & vbCrLf & System.IO.Path.GetDirectoryName(sgblMainDBPath) & vbCrLf &
                        "File: " & vbCrLf & System.IO.Path.GetFileName(sgblMainDBPath),
                        "WinPst Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                End If

                ' PerformClick runs mnuOptions_Click at once, so the user can pick another main
                ' database before startup continues.
                mnuOptions.PerformClick()
            Else
                ' If the database opens but user options cannot be read, fixed defaults are used
                ' instead: site NONE, low rain, no interactions, and the SSURGO database switched
                ' on.
                sRtn = SetGlobalUserOptions(sgblMainDBPath)
                If sRtn <> "OK" Then
                    sgblSiteName = "NONE"
                    bgblShowInteractions = False
                    sgblRain = "LOW"
                    sgblstssaid = ""
                    bgblUseSSURGODB = True
                End If
            End If

            ' SetDBUseMain is called whether or not validation succeeded, with whatever path
            ' sgblMainDBPath holds by now, which may have been changed in the options dialog.
            Call SetDBUseMain(sgblMainDBPath)

            ' A No answer on first run sets the path to the C:\ root and opens data management so
            ' the user can choose a database; SSURGO validation is skipped in that case.
            If iRtn <> DialogResult.Yes Then
                sgblSSURGODBPath = "C:\"
                mnuDataManagement.PerformClick()
            Else
                sRtn = TestDBSSURGO4Valid(sgblSSURGODBPath)
                If sRtn <> "OK" Then
                    ' A result beginning with "Template" gets its own dialog title; both branches
                    ' then open the options dialog.
                    If sRtn.StartsWith("Template") Then
                        iDialog = MDMsgBox(sRtn & vbCrLf & vbCrLf &
                            "Location: " & vbCrLf & System.IO.Path.GetDirectoryName(sgblSSURGODBPath) & vbCrLf &
                            "File: " & vbCrLf & System.IO.Path.GetFileName(sgblSSURGODBPath),
                            "SSURGO Database Template", MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", False)
                    Else
                        iDialog = MDMsgBox(sRtn & vbCrLf & vbCrLf &
                            "Location: " & vbCrLf & System.IO.Path.GetDirectoryName(sgblSSURGODBPath) & vbCrLf &
                            "File: " & vbCrLf & System.IO.Path.GetFileName(sgblSSURGODBPath),
                            "SSURGO Database Error", MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", False)
                    End If
                    mnuOptions.PerformClick()
                End If
            End If

            Call SetDBUseSSURGO(sgblSSURGODBPath)

            Try

                ' Opens the queue window as the first MDI child. This runs after both databases
                ' are set, because the queue reads from them.
                mnuQUE.PerformClick()

                sSub = "D> frmMDI_Load SizeHeight=" & Me.Size.Height.ToString
                Call WriteToLogFile(sSub, 2)

                sSub = "D> frmMDI_Load SizeWidth=" & Me.Size.Width.ToString
                Call WriteToLogFile(sSub, 2)

                sSub = "D> frmMDI_Load LocX=" & Me.Location.X.ToString
                Call WriteToLogFile(sSub, 2)

                sSub = "D> frmMDI_Load LocY=" & Me.Location.Y.ToString
                Call WriteToLogFile(sSub, 2)

                ' A window smaller than 500 pixels in either dimension, or placed at a negative
                ' coordinate, is reset to 736 x 642 at (0,0). For example, a saved size of 400 x
                ' 800 fails the height test and is reset.
                If Me.Size.Height < 500 Or Me.Size.Width < 500 Or
                    Me.Location.X < 0 Or Me.Location.Y < 0 Then
                    xSize = New Size
                    xLoc = New Point
                    xSize.Height = 642
                    xSize.Width = 736
                    xLoc.X = 0
                    xLoc.Y = 0
                    Me.Size = xSize
                    Me.Location = xLoc
                    Application.DoEvents()
                End If
                Call StatusMSGwColor("Welcome to WIN-PST 3.1, Ready ...", False)

                Application.DoEvents()

                sSub = "X> frmMDI_Load"
                Call WriteToLogFile(sSub, 1)

            Catch ex As Exception
                Call WriteToErrorLogFile(ex.Message, ex, ToString & "+frmMDI_Load")
                MessageBox.Show(ex.Message & ex.StackTrace)
            End Try
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+frmMDI_Load")
        End Try
    End Sub

    ''' <summary>
    ''' Returns how many running processes have the same executable path as this program, compared
    ''' case-insensitively. If the query fails the error is logged and the count so far is returned,
    ''' which is 0 when the query never ran, so startup goes on.
    ''' </summary>
    Private Function chk4RunningWinPst() As Integer
        Dim locator As Object
        Dim service As Object

        Dim sName As String
        Dim iMatch As Integer
        Dim sFind As String

        Dim iCount As Integer

        Try
            ' Late-bound WMI access through the "winmgmts:" moniker; every member used on these
            ' objects is resolved only at run time.
            locator = GetObject("winmgmts:")

            service = locator.ExecQuery("Select * from Win32_Process")
            iMatch = 0
            ' Both sides are lower-cased, so paths that differ only in letter case still match.
            sFind = Application.ExecutablePath.ToLower

            For Each objItem As Object In service
                iCount += 1
                sName = objItem.name
                sName = objItem.caption

                ' Processes with no readable ExecutablePath give Nothing here and are skipped, so
                ' they are never counted.
                If objItem.executablepath Is Nothing = False Then
                    sName = objItem.executablepath.ToString.ToLower
                    If sName.Length > 0 Then
                        If sFind = sName Then
                            iMatch = iMatch + 1
                        End If
                    End If
                End If

            Next

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+chk4RunningWinPst")
        End Try

        Return iMatch

    End Function

    ''' <summary>
    ''' Shows the data-management dialog modally. On OK it rebuilds the queue window, because
    ''' pesticide and toxicity data may have changed, then sets the status bar.
    ''' </summary>
    Private Sub mnuDataManagement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDataManagement.Click
        Dim xDialog As DialogResult
        Dim xfrmDBManagement As frmDataManagement
        Dim xfrmQUE As frmQUE
        Dim xfrmForm As Form
        Dim sSub As String

        Try
            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            xfrmDBManagement = New frmDataManagement
            ' The dialog is given the shared notifier, so its status messages reach this form's
            ' status bar.
            xfrmDBManagement.mnNotify = Me.mnNotify
            xDialog = xfrmDBManagement.ShowDialog()
            xfrmDBManagement.Dispose()

            If xDialog = DialogResult.OK Then
                ' Refresh for changes to the current pesticides
                ' and toxicity reports.
                ' ----------- NEED TO CLOSE SELECT PESTICIDES FORM -----------

                xfrmForm = CType(frmQUE.GetInstance, frmQUE)
                xfrmForm.Close()

                Cursor.Current = Cursors.WaitCursor
                xfrmQUE = CType(frmQUE.GetInstance, frmQUE)
                xfrmQUE.mnNotify = Me.mnNotify
                xfrmQUE.MdiParent = Me
                xfrmQUE.WindowState = FormWindowState.Maximized
                xfrmQUE.Show()
                xfrmQUE.BringToFront()
            End If

            ' When newer pesticide data is flagged, a warning is shown in place of the Ready
            ' message.
            If MSFPUNewer = True Then
                Call StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning,
                    "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString)
            Else
                Call StatusMSGwColor("Welcome to WIN-PST 3.1, Ready ...", False)
            End If

            Application.DoEvents()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuDataManagement_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the frmQUE singleton maximized inside this window; frmMDI_Load also reaches it through
    ''' PerformClick.
    ''' </summary>
    Private Sub mnuQUE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuQUE.Click
        Dim xfrmQUE As frmQUE

        Try
            Cursor.Current = Cursors.WaitCursor
            xfrmQUE = CType(frmQUE.GetInstance, frmQUE)
            xfrmQUE.mnNotify = Me.mnNotify
            xfrmQUE.MdiParent = Me
            xfrmQUE.WindowState = FormWindowState.Maximized
            xfrmQUE.Show()
            xfrmQUE.BringToFront()
            ' Unlike the other handlers, the update warning here also requires MSFPUSoilsTabCnt to
            ' be 0.
            If MSFPUNewer = True And MSFPUSoilsTabCnt = 0 Then
                Call StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning,
                    "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString)
            Else
                Call StatusMSGwColor("Welcome to WIN-PST 3.1, Ready ...", False)
            End If

            Application.DoEvents()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuQUE_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the reports dialog only when bReportsOk is set; otherwise it explains that the queue
    ''' must hold soils, active ingredients or products.
    ''' </summary>
    Private Sub mnuReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReports.Click
        Dim xDialog As DialogResult
        Dim xfrmReports As frmReports

        Try
            If bReportsOk = True Then
                Cursor.Current = Cursors.WaitCursor

                'Create an instance of the popup dialog using GetInstance
                xfrmReports = frmReports.GetInstance
                xfrmReports.mnNotify = mnNotify
                'Set the dialogResult to the DialogResult of the form.
                xDialog = xfrmReports.ShowDialog
                xfrmReports.Dispose()
                Call StatusMSGwColor("Ready ...", False)
                ' DoEvents required as the screen is needed to hide immediately as the Multi-Report window is activated.
                Application.DoEvents()
            Else
                Call MDMsgBox("To produce Reports or Exports, the Queue must contain one or more Soils, Active Ingredients, or Products.",
                    "The Queue Is Empty", MDMsgBoxStyleEnum.Msg, "Queue\Queue_Introduction.htm", CType(False, String), False)
            End If
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuReports_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Handles both the Tools &gt; Options and the Options menu items. The dialog's change flags
    ''' decide the follow-up: a database change reloads user options and reopens data management,
    ''' while a soil-color or tooltip change only rebuilds the queue window.
    ''' </summary>
    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToolsOptions.Click, mnuOptions.Click
        Dim xDialog As DialogResult
        Dim xdfrmOptions As dfrmOptions
        Dim xfrmQUE As frmQUE
        Dim xfrmForm As Form
        Dim sRtn As String
        Dim sSub As String

        Try
            Cursor.Current = Cursors.WaitCursor

            'Create an instance of the popup dialog
            xdfrmOptions = New dfrmOptions
            xdfrmOptions.mnNotify = mnNotify
            'Set the dialogResult to the DialogResult of the form.
            xDialog = xdfrmOptions.ShowDialog()

            'Dispose of the form
            xdfrmOptions.Dispose()

            ' If the newly chosen main database has no readable user options, the same defaults as
            ' at startup are applied.
            If xdfrmOptions.bWinpstDatabaseChanged Then
                sRtn = SetGlobalUserOptions(sgblMainDBPath)
                If sRtn <> "OK" Then
                    sgblSiteName = "NONE"
                    bgblShowInteractions = False
                    sgblRain = "LOW"
                    sgblstssaid = ""
                    bgblUseSSURGODB = True
                End If
            End If
            ' The SSURGO survey area id is cleared on any database change; opening data management
            ' also rebuilds the queue when that dialog returns OK.
            If xdfrmOptions.bSSURGODatabaseChanged = True Or xdfrmOptions.bWinpstDatabaseChanged = True Then
                sgblstssaid = ""
                mnuDataManagement.PerformClick()
            ElseIf xdfrmOptions.bSoilsColorsChanged = True Or xdfrmOptions.bToolTipsChanged = True Then
                ' Only display settings changed here, so the queue window is closed and reopened
                ' to pick up the new soil colors or tooltips.
                xfrmForm = CType(frmQUE.GetInstance, frmQUE)
                xfrmForm.Close()

                Cursor.Current = Cursors.WaitCursor
                xfrmQUE = CType(frmQUE.GetInstance, frmQUE)
                xfrmQUE.mnNotify = Me.mnNotify
                xfrmQUE.MdiParent = Me
                xfrmQUE.WindowState = FormWindowState.Maximized
                xfrmQUE.Show()
                xfrmQUE.BringToFront()
            End If

            If MSFPUNewer = True Then
                Call StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning,
                    "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString)
            Else
                Call StatusMSGwColor("Welcome to WIN-PST 3.1, Ready ...", False)
            End If

            Application.DoEvents()
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuOptions_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the database conversion dialog modally; its result is not used.
    ''' </summary>
    Private Sub mnuToolsDBUtility_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToolsDBUtility.Click
        Dim xDialog As DialogResult
        Dim xfrmConvertDatabase As frmConvertDatabase

        Try
            Cursor.Current = Cursors.WaitCursor

            'Create an instance of the popup dialog
            xfrmConvertDatabase = New frmConvertDatabase
            'Set the dialogResult to the DialogResult of the form.
            xDialog = xfrmConvertDatabase.ShowDialog()
            'Dispose of the form
            xfrmConvertDatabase.Dispose()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuToolsDBUtility_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the pesticide update dialog and rebuilds the queue window only when it reports that
    ''' pesticides were updated.
    ''' </summary>
    Private Sub mnuUpdPesticides_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUpdPesticides.Click
        Dim xDialog As DialogResult
        Dim xfrmPestUpdate As frmUpdatePesticides
        Dim xfrmQUE As frmQUE
        Dim xfrmForm As Form
        Dim sSub As String

        Try
            Cursor.Current = Cursors.WaitCursor

            'Create an instance of the popup dialog
            xfrmPestUpdate = New frmUpdatePesticides
            'Set the dialogResult to the DialogResult of the form.
            xDialog = xfrmPestUpdate.ShowDialog()

            ' The flag is read before the Dispose call further down.
            If xfrmPestUpdate.bUpdatedPesticides = True Then

                xfrmForm = CType(frmQUE.GetInstance, frmQUE)
                xfrmForm.Close()

                Cursor.Current = Cursors.WaitCursor
                xfrmQUE = CType(frmQUE.GetInstance, frmQUE)
                xfrmQUE.mnNotify = Me.mnNotify
                xfrmQUE.MdiParent = Me
                xfrmQUE.WindowState = FormWindowState.Maximized
                xfrmQUE.Show()
                xfrmQUE.BringToFront()
                If MSFPUNewer = True And MSFPUSoilsTabCnt = 0 Then
                    Call StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning,
                        "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString)
                Else
                    Call StatusMSGwColor("WIN-PST 3.1, Ready ...", False)
                End If

                Application.DoEvents()

            End If

            'Dispose of the form
            xfrmPestUpdate.Dispose()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuUpdPesticides_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Builds an HTML table from the MSFPU values, which describe the remote update page, and shows
    ''' it in MDMsgBox, which receives this markup as its message.
    ''' </summary>
    Private Sub mnuChkUpdPesticides_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuChkUpdPesticides.Click
        Dim sDBMainPath As String = String.Empty
        Dim sbPestUpdStat As New System.Text.StringBuilder
        Dim stbl As New System.Text.StringBuilder

        Try
            With sbPestUpdStat
                .Remove(0, sbPestUpdStat.Length)
                .Append("<table cellSpacing=""0"" cellPadding=""0"" width=""90%"" border=""0"">")
                .Append("<tr>")
                .Append("<td align=""left"" colspan=""2"">URL: " & MSFPUURL.ToString.Trim & "</td>")
                .Append("</tr>")
                .Append("<tr>")
                .Append("<td align=""center"" bgcolor=""silver"" colspan=""2""><b>PELROLIA / FENNERIO WIN-PST Web Page Information</b></td>")
                .Append("</tr>")

                ' There are three outcomes: no information when MSFPUFound is False, a "no newer
                ' updates" line when the data is not newer, and otherwise a table of release and
                ' component dates.
                If MSFPUFound = True Then
                    If MSFPUNewer = True Then
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Release Date: </b></td>")
                        ' The escaped slashes keep "/" as a literal separator whatever the
                        ' culture's date separator is, so a date always appears as MM/dd/yyyy.
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPUReleaseDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Data version: </b></td>")
                        .Append("<td>" & MSFPUDataVersion.ToString.Trim & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Pest Properties: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPUPestPropDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Humantox: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPUHumanToxDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Fishtox: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPUFishToxDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>EPA Registration: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPUEPARegDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Info message: </b></td>")
                        .Append("<td>" & MSFPUMessage.ToString.Trim & "</td>")
                        .Append("</tr>")
                    Else
                        ' When nothing newer or nothing found, a paragraph is placed inside the
                        ' open table markup, and the closing tag is appended after it.
                        sbPestUpdStat.Append("<p><br><b>There are no newer pesticide udpates.</b></p>")
                    End If
                Else
                    sbPestUpdStat.Append("<p><br><b>Information is not available.</b></p>")
                End If

                .Append("</table>")
            End With

            Call MDMsgBox(sbPestUpdStat.ToString, "Check for Updated Pesticides",
               MDMsgBoxStyleEnum.Msg, "Tools\Update_Pesticides.htm", "", True)

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuChkUpdPesticides_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new browse window each time it is clicked, so several can be open at once, each
    ''' given the shared notifier.
    ''' </summary>
    Private Sub mnuToxicity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToxicity.Click
        Dim xfrmBrowse As frmBrowse

        Try
            Cursor.Current = Cursors.WaitCursor
            xfrmBrowse = New frmBrowse
            xfrmBrowse.mnNotify = Me.mnNotify
            xfrmBrowse.Show()
            xfrmBrowse.MdiParent = Me
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuToxicity_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens a new search-criteria window as an MDI child at a fixed point inside the client area,
    ''' in Normal state rather than maximized.
    ''' </summary>
    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
        Dim xfrmSearch As frmSrchCriteria

        Try
            Cursor.Current = Cursors.WaitCursor
            xfrmSearch = New frmSrchCriteria
            xfrmSearch.MdiParent = Me
            xfrmSearch.Show()
            Cursor.Current = Cursors.Default
            xfrmSearch.Location = New Point(120, 100)
            xfrmSearch.WindowState = FormWindowState.Normal
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuSearch_Click")
        End Try
    End Sub

    ''' <summary>
    ''' MdiChildren returns an array, so closing forms during the loop does not disturb the
    ''' iteration. A child that cancels its own close stays open.
    ''' </summary>
    Private Sub mnuCloseAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        Dim frmCurDoc As Form
        Try
            For Each frmCurDoc In Me.MdiChildren
                frmCurDoc.Close()
            Next
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuCloseAll_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the About text as an HTML table from the assembly attributes read by clsGetAssembly
    ''' and shows it with a help-topic link.
    ''' </summary>
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim objAssembly As clsGetAssembly
        Dim x As New System.Text.StringBuilder

        Try
            objAssembly = New clsGetAssembly

            With x
                .Append("<table cellSpacing=""2"" cellPadding=""2"" width=""100%"" border=""0"">")

                .Append("<tr>")
                .Append("<td align=""right""><b>Title:</b></td>")
                .Append("<td>&nbsp; </td>")
                .Append("<td>" & objAssembly.sTitle.ToString & "</td>")
                .Append("</tr>")

                .Append("<tr>")
                .Append("<td align=""right""><b>Description:</b></td>")
                .Append("<td>&nbsp; </td>")
                .Append("<td>" & objAssembly.sDescription.ToString & "</td>")
                .Append("</tr>")

                .Append("<tr>")
                .Append("<td align=""right""><b>Company:</b></td>")
                .Append("<td>&nbsp; </td>")
                .Append("<td>" & objAssembly.sCompany.ToString & "</td>")
                .Append("</tr>")

                .Append("<tr>")
                .Append("<td align=""right""><b>Version:</b></td>")
                .Append("<td>&nbsp; </td>")
                .Append("<td>" & objAssembly.sVersion.ToString & "</td>")
                .Append("</tr>")

                .Append("<tr>")
                .Append("<td align=""center"" colspan=""3""> </td>")
                .Append("</tr>")

                .Append("<tr>")
                .Append("<td align=""center"" colspan=""3"">(Click <b>Help</b> for more information.)</td>")
                .Append("</tr>")

                .Append("</table>")
            End With

            Call MDMsgBox(x.ToString, "About WIN-PST",
                MDMsgBoxStyleEnum.Msg, "Introduction\About_WinPst.htm", "", True)
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuAbout_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the help file from the startup folder and silently does nothing when the file is
    ''' absent.
    ''' </summary>
    Private Sub mnuUserHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUserHelp.Click
        Try
            Dim sCHM As String

            sCHM = Application.StartupPath & "\WinPstHelp.chm"

            If System.IO.File.Exists(sCHM) Then
                Call System.Windows.Forms.Help.ShowHelp(Me, sCHM)
            End If

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuUserHelp_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same help file as User Help, but opened directly at the contact topic.
    ''' </summary>
    Private Sub mnuContactHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContactHelp.Click
        Try
            Dim sCHM As String

            sCHM = Application.StartupPath & "\WinPstHelp.chm"
            If System.IO.File.Exists(sCHM) Then
                Call System.Windows.Forms.Help.ShowHelp(Me, sCHM, "Introduction\About_ContactUs.htm")
            End If

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuUserHelp_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the main database name, folder, size and creation date, followed by the pesticide data
    ''' version dates when MSFPDVDataVersion is set.
    ''' </summary>
    Private Sub mnuDBMainInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDBMainInfo.Click
        Dim iSizeMb As Integer = 0
        Dim stbl As New System.Text.StringBuilder
        Dim sInfo As String = String.Empty
        Dim sParts() As String
        Dim sbPestSum As New System.Text.StringBuilder

        Try
            ' GetFileInfo is expected to return a "~"-separated string; only a result with exactly
            ' four parts is used, part 1 as the size in bytes and part 2 as the creation date.
            sInfo = WinPstCommon.GetFileInfo(sgblMainDBPath, "C", "")

            With stbl
                .Remove(0, stbl.Length)
                .Append("<table cellSpacing=""0"" cellPadding=""0"" width=""90%"" border=""0"">")

                ' A path with a backslash is split into file name and folder; otherwise the whole
                ' string is shown as the name.
                If InStr(sgblMainDBPath, "\") > 0 Then
                    .Append("<tr>")
                    .Append("<td align=""right""><b>Name: </b></td>")
                    .Append("<td>" & System.IO.Path.GetFileName(sgblMainDBPath) & "</td>")
                    .Append("</tr>")
                    .Append("<tr>")
                    .Append("<td align=""right""><b>Location: </b></td>")
                    .Append("<td>" & System.IO.Path.GetDirectoryName(sgblMainDBPath) & "</td>")
                    .Append("</tr>")
                Else
                    .Append("<tr>")
                    .Append("<td align=""right""><b>Name: </b></td>")
                    .Append("<td>" & sgblMainDBPath.ToString & "</td>")
                    .Append("</tr>")
                End If

                If sInfo <> String.Empty Then
                    sParts = sInfo.Split("~")
                    If UBound(sParts) = 3 Then
                        ' The byte count is divided by one million and CInt rounds it to a whole
                        ' number. For example, 3,600,000 bytes gives 3.6, rounded to 4, and is
                        ' shown as "4.00 MB".
                        iSizeMb = CInt(CDec(sParts(1)) / 1000000)
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Size: </b></td>")
                        .Append("<td>" & iSizeMb.ToString("###,###.00") & " MB</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Created: </b></td>")
                        .Append("<td>" & sParts(2).ToString & "</td>")
                        .Append("</tr>")
                    Else
                        .Append("<p><b>Information is not available.</b></p>")
                    End If
                Else
                    .Append("<p><b>Information is not available.</b></p>")
                End If
                .Append("</table>")

                ' --- Pesticeds Version
                If MSFPDVDataVersion <> String.Empty Then
                    ' A second table is built in its own builder and appended after the first
                    ' table's closing tag, so it appears as a separate block below it.
                    With sbPestSum
                        .Remove(0, sbPestSum.Length)
                        .Append("<table cellSpacing=""0"" cellPadding=""0"" width=""90%"" border=""0"">")
                        .Append("<tr>")
                        .Append("<td align=""center"" colspan=""2"" bgcolor=""silver""><b>Pesticides Version Information</b></td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Data version: </b></td>")
                        .Append("<td>" & MSFPDVDataVersion.ToString.Trim & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Pest Properties: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPDVPestPropDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Humantox: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPDVHumanToxDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Fishtox: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPDVFishToxDate) & "</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>EPA Registration: </b></td>")
                        .Append("<td>" & String.Format("{0:MM\/dd\/yyyy}", MSFPDVEPARegDate) & "</td>")
                        .Append("</tr>")

                        .Append("</table>")
                    End With
                    .Append(sbPestSum.ToString)
                End If
            End With

            Call MDMsgBox(stbl.ToString, "WIN-PST Main Database Information",
            MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", True)

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuDBMainInfo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Same layout as mnuDBMainInfo_Click, applied to sgblSSURGODBPath, without the pesticide
    ''' version block.
    ''' </summary>
    Private Sub mnuDBSSURGOInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDBSSURGOInfo.Click

        Dim iDialog As DialogResult
        Dim iSizeMb As Integer
        Dim stbl As New System.Text.StringBuilder
        Dim sInfo As String
        Dim sParts() As String

        Try
            sInfo = WinPstCommon.GetFileInfo(sgblSSURGODBPath, "C", "")

            With stbl
                .Remove(0, stbl.Length)
                .Append("<table cellSpacing=""0"" cellPadding=""0"" width=""90%"" border=""0"">")

                If InStr(sgblSSURGODBPath, "\") > 0 Then
                    .Append("<tr>")
                    .Append("<td align=""right""><b>Name: </b></td>")
                    .Append("<td>" & System.IO.Path.GetFileName(sgblSSURGODBPath) & "</td>")
                    .Append("</tr>")
                    .Append("<tr>")
                    .Append("<td align=""right""><b>Location: </b></td>")
                    .Append("<td>" & System.IO.Path.GetDirectoryName(sgblSSURGODBPath) & "</td>")
                    .Append("</tr>")
                Else
                    .Append("<tr>")
                    .Append("<td align=""right""><b>Name: </b></td>")
                    .Append("<td>" & sgblSSURGODBPath.ToString & "</td>")
                    .Append("</tr>")
                End If

                If sInfo <> String.Empty Then
                    sParts = sInfo.Split("~")
                    If UBound(sParts) = 3 Then
                        ' The same four-part "~" rule and megabyte rounding as the main database
                        ' info are used here.
                        iSizeMb = CInt(CDec(sParts(1)) / 1000000)
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Size: </b></td>")
                        .Append("<td>" & iSizeMb.ToString("###,###.00") & " MB</td>")
                        .Append("</tr>")
                        .Append("<tr>")
                        .Append("<td align=""right""><b>Created: </b></td>")
                        .Append("<td>" & sParts(2).ToString & "</td>")
                        .Append("</tr>")
                    Else
                        .Append("<p><b>Information is not available.</b></p>")
                    End If
                Else
                    .Append("<p><b>Information is not available.</b></p>")
                End If

                .Append("</table>")

            End With
            iDialog = MDMsgBox(stbl.ToString, "SSURGO Database Information",
            MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", True)

        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnuDBMainInfo_Click")
        End Try
    End Sub

    ''' <summary>
    ''' The notifier raises this event for status indicators; only csiStatusMessage is acted on and
    ''' any other indicator is ignored.
    ''' </summary>
    Private Sub mnNotify_MNStatusIndicator(ByVal Sender As System.Object, ByVal Indicator As MNMsgNotify.MNStatusIndicatorEnum,
       ByVal Enable As Boolean, ByVal Message As String, ByVal Details As Object) Handles mnNotify.MNStatusIndicator
        Try
            Select Case Indicator
                Case MNMsgNotify.MNStatusIndicatorEnum.csiStatusMessage
                    ' Details must hold a Color array for this cast. Any other object throws, and
                    ' the exception is caught and logged, so the status text is not updated.
                    Call StatusMSGwColor(Message, Enable, CType(Details, Color()))
            End Select
        Catch ex As Exception
            Call WriteToErrorLogFile(ex.Message, ex, ToString & "+mnNotify_MNStatusIndicator")
        End Try

    End Sub
    ''' <summary>
    ''' Also called directly from the constructor and the menu handlers, always with Enabled =
    ''' False, which resets the panel to the default colors.
    ''' </summary>
    Public Sub StatusMSGwColor(ByVal StatusMessage As String, ByVal Enabled As Boolean, _
           Optional ByVal MsgColors() As Color = Nothing)
        ' Display a status message with optional color specifications.
        ' Call with Color() array to use specified colors to display the status message
        ' The first element of the Colors array is the status background color,
        ' the optional second element is the foreground color.
        ' Call the sub with no color() array, to use the default color.
        ' The default colors are initialized in the constructor.

        Me.StatusBarAdv1.SuspendLayout()

        'Set the message in the status panel
        Me.stbPnlStatus.Text = StatusMessage

        ' With Enabled True but no MsgColors, the panel keeps whatever colors it already had; a
        ' one-element array sets only the background.
        If Enabled = True Then
            'Display a status message with colors specified by the MsgColors array param.
            If Not MsgColors Is Nothing Then
                If MsgColors.Length > 1 Then
                    Me.stbPnlStatus.ForeColor = MsgColors(1)
                End If
                Me.stbPnlStatus.BackColor = MsgColors(0)
            End If
        Else
            'Display the status message with the default colors.
            Me.stbPnlStatus.BackColor = clrSMsgBgColor(0) 'Color.Transparent
            Me.stbPnlStatus.ForeColor = clrSMsgBgColor(1) 'Color.Black
        End If
        'Update the StatusBar to display the color changes you have made here
        Me.StatusBarAdv1.ResumeLayout(True)
        ' Pumps messages so the new text and colors paint at once, even while the caller goes on
        ' with long work on the UI thread.
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
