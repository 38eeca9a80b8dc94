' Holds the options dialog's loading, saving and closing logic. On load it fills the controls from
' global settings, cached tables and the app config, and marks the form as in error when either
' database file is missing. btnUpdate_Click writes the chosen values back to the app config, the
' XML settings files and the database path text files, then pushes the local change flags into
' their global counterparts. SetFormState drives the Update/Close buttons and the status panel.
' The change flags it resets are the same ones the save step reads, so the form must return to the
' initial state only after a save succeeds.
#Region "Imports"
Imports System.IO
Imports System.Math
Imports System.Reflection
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.XlsIO
Imports System.Configuration.ConfigurationSettings
Imports Microsoft.Win32
Imports System.Runtime.InteropServices.Marshal
#End Region

Partial Public Class dfrmOptions : Inherits System.Windows.Forms.Form

#Region " Procedures Not Called By Control Events "
    ''' <summary>
    ''' Switches the buttons, the status panel and the change flags for the given state.
    ''' StateInitial clears every local change flag. StateChanged enables Update, turns Close into
    ''' Cancel and sets mHasChanged. StateSaved only clears mHasChanged. StateFieldExit does
    ''' nothing. StateError only recolours the status panel and shows sMsgError, so that message
    ''' must be set before this state is chosen.
    ''' </summary>
    Private Sub SetFormState(ByVal currentState As formState)
        '	This procedure sets form to one of several states.
        Try
            Select Case currentState
                Case formState.StateInitial
                    btnUpdate.Enabled = False
                    btnClose.Text = "&Close"
                    stbPnlStatus.Text = sMsgReady
                    stbPnlStatus.BackColor = System.Drawing.Color.AliceBlue
                    ' These flags tell btnUpdate_Click which groups of settings to copy into the
                    ' global flags. Clearing them here means a later save passes on only edits
                    ' made after this point.
                    bMyWinpstDatabaseChanged = False
                    bMySSURGODatabaseChanged = False
                    bMySoilsColorsChanged = False
                    bMyDMColorsChanged = False
                    bMyToolTipsChanged = False
                    bDBMainflag = False
                    bDBSSURGOflag = False
                    bRainfallChanged = False
                    mPreviousFormState = formState.StateInitial
                    mHasChanged = False
                    Call EnableGrid(grdSelect, True)
                Case formState.StateChanged
                    btnUpdate.Enabled = True
                    btnClose.Text = "&Cancel"
                    stbPnlStatus.Text = sMsgChanges
                    stbPnlStatus.BackColor = System.Drawing.Color.LemonChiffon
                    mHasChanged = True
                    ' Both database flags are cleared on every change, not only in the initial
                    ' state.
                    bDBMainflag = False
                    bDBSSURGOflag = False
                Case formState.StateSaved
                    mHasChanged = False
                Case formState.StateFieldExit
                    ' Intentionally Blank
                Case formState.StateError
                    stbPnlStatus.Text = sMsgError
                    stbPnlStatus.BackColor = System.Drawing.Color.Crimson
            End Select
        Catch ex As Exception
            ' Failures are only logged, so the form can be left partly updated, for example with
            ' Update enabled but the status text unchanged.
            WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+SetFormState")
        End Try

    End Sub
#End Region

#Region "Load, Unload, Close, and Interact Methods"
    ''' <summary>
    ''' Fills every control from the current settings in a fixed order: change sets, database paths,
    ''' file details, locations, web page, tooltip timings, rainfall, colours, start screen, then
    ''' log levels. An exception in any step skips the remaining steps. The Finally block still sets
    ''' the log radio buttons and the form state.
    ''' </summary>
    Private Sub dfrmOptions_Load(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                                Handles MyBase.Load
        Dim nRowSelected As Integer = 0
        Dim nrColorCountMax As Decimal
        Try
            ' When there is no pending change set, the variable is pointed at the loaded settings
            ' DataSet itself rather than a copy, so edits on this form act directly on those
            ' settings.
            If dsOptionsChanges.Tables.Count = 0 Then
                dsOptionsChanges = dsOptionSettings
            End If
            If dsPstUpdChanges.Tables.Count = 0 Then
                dsPstUpdChanges = dsPstUpdTables
            End If

            ' These calls run with the paths held at load time, before the file checks below, and
            ' are repeated after a save so they see any new path.
            SetDBUseMain(sgblMainDBPath)
            SetDBUseSSURGO(sgblSSURGODBPath)
            bUseMainDefault = bDatabaseUseMainDefault
            bUseSSURGODefault = bDatabaseUseSSURGODefault

            If System.IO.File.Exists(sgblMainDBPath) = True Then
                sLoadMainDBPath = sgblMainDBPath
                ' loadCachedInfo returns a row count. The grid is styled and wired to its query
                ' and save handlers only when at least one row came back, so an empty cache leaves
                ' the grid unstyled.
                nRowSelected = loadCachedInfo()
                If nRowSelected > 0 Then
                    Call SetDataGridTableStyles()
                    AddHandler grdSelect.Model.QueryCellInfo, New GridQueryCellInfoEventHandler(AddressOf Me.grdSelect_QueryCellInfo)
                    AddHandler grdSelect.Model.SaveCellInfo, New GridSaveCellInfoEventHandler(AddressOf Me.grdSelect_SaveCellInfo)
                    If grdSelect.Binder.RecordCount > 0 Then
                        ' Places the cursor on the first data row, which sits just below the
                        ' header rows (header count + 1), in the leftmost visible column.
                        grdSelect.CurrentCell.MoveTo(grdSelect.Model.Rows.HeaderCount + 1, grdSelect.LeftColIndex)
                    End If
                End If
            Else
                ' This placeholder text is tested in the Finally block to raise the error state.
                ' Forcing the default flag off puts the placeholder on the path button and enables
                ' browsing, so the user can locate the file.
                sLoadMainDBPath = "(... missing ...)"
                bUseMainDefault = False
            End If
            If System.IO.File.Exists(sgblSSURGODBPath) = True Then
                sLoadSSURGODBPath = sgblSSURGODBPath
            Else
                sLoadSSURGODBPath = "(... missing ...)"
                bUseSSURGODefault = False
            End If

            ' With the default database in use, the path buttons are disabled and show the default
            ' label instead of a path.
            If bUseMainDefault Then
                cbxDBMainDatabaseDefault.Checked = True
                btnDBMainEdit.Enabled = False
                btnDBMainEditChild.Enabled = False
                btnDBMainEdit.Text = sDatabaseMain
            Else
                cbxDBMainDatabaseDefault.Checked = False
                btnDBMainEdit.Enabled = True
                btnDBMainEditChild.Enabled = True
                btnDBMainEdit.Text = sLoadMainDBPath.ToString
            End If
            ' Records the text shown at load so it can be compared with the user's later choice.
            sPriorDBMainEdit = btnDBMainEdit.Text

            If bUseSSURGODefault Then
                cbxDBSSURGODatabaseDefault.Checked = True
                btnDBSSURGOEdit.Enabled = False
                btnDBSSURGOEditChild.Enabled = False
                btnDBSSURGOEdit.Text = sDatabaseSSURGO
            Else
                cbxDBSSURGODatabaseDefault.Checked = False
                btnDBSSURGOEdit.Enabled = True
                btnDBSSURGOEditChild.Enabled = True
                btnDBSSURGOEdit.Text = sLoadSSURGODBPath.ToString
            End If
            sPriorDBSSURGOEdit = btnDBSSURGOEdit.Text

            ' The missing-file placeholder is passed here too; GetFileInfo then decides what to
            ' return for it, and an empty or malformed result blanks the size and date boxes.
            formatFileInfo("SSURGO", sLoadSSURGODBPath)
            formatFileInfo("MAIN", sLoadMainDBPath)

            If bLocationUseDefaultReports Then
                cbxLocReports.Checked = True
                btnLocReportsEdit.Enabled = False
                btnLocReportsEditChild.Enabled = False
            Else
                cbxLocReports.Checked = False
                btnLocReportsEdit.Enabled = True
                btnLocReportsEditChild.Enabled = True
            End If
            btnLocReportsEdit.Text = sLocationReportsPath

            If bLocationUseDefaultExports Then
                cbxLocExports.Checked = True
                btnLocExportsEdit.Enabled = False
                btnLocExportsEditChild.Enabled = False
            Else
                cbxLocExports.Checked = False
                btnLocExportsEdit.Enabled = True
                btnLocExportsEditChild.Enabled = True
            End If
            btnLocExportsEdit.Text = sLocationExportsPath

            ' Reads row 0 of each web page table, so an empty table raises an exception that lands
            ' in the outer Catch. The "yes" test ignores case, and any other value selects the
            ' editable custom URL.
            If dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULTUSE").ToString.ToLower = "yes" Then
                cbxLocWebpage.Checked = True
                txtLocWebpage.Enabled = False
                txtLocWebpage.Text = dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULT").ToString
            Else
                cbxLocWebpage.Checked = False
                txtLocWebpage.Enabled = True
                txtLocWebpage.Text = dsPstUpdChanges.Tables("PstWebPage").Rows(0).Item("PWURL").ToString
            End If

            If bShowTTipsOnGridHeaders Then
                cbxGridColumnHeaders.Checked = True
            Else
                cbxGridColumnHeaders.Checked = False
                ' Disabling a tooltip group also disables its two timing boxes. Their text is
                ' still filled in below.
                txtGridColumnHeadersPopup.Enabled = False
                txtGridColumnHeadersRVisible.Enabled = False
            End If
            If bShowTTipsOnOtherControls Then
                cbxOtherControls.Checked = True

            Else
                cbxOtherControls.Checked = False
                txtOtherControlsPopup.Enabled = False
                txtOtherControlsRVisible.Enabled = False
            End If
            ' Timing values are divided by 1000 for display; 1500 is shown as "1.5". The "/"
            ' operator divides as a floating-point value, so fractions survive the CDec
            ' conversion.
            nrColorCountMax = CDec(nGridColumnHeadersPopup / 1000)
            txtGridColumnHeadersPopup.Text = nrColorCountMax.ToString
            nrColorCountMax = CDec(nGridColumnHeadersRVisible / 1000)
            txtGridColumnHeadersRVisible.Text = nrColorCountMax.ToString
            nrColorCountMax = CDec(nOtherControlsPopup / 1000)
            txtOtherControlsPopup.Text = nrColorCountMax.ToString
            nrColorCountMax = CDec(nOtherControlsRVisible / 1000)
            txtOtherControlsRVisible.Text = nrColorCountMax.ToString

            ' Only "high", compared without case, selects High; any other value, including an
            ' empty one, selects Low.
            If sgblRain.ToString.ToLower = "high" Then
                rbtnSCondHigh.Checked = True
            Else
                rbtnSCondLow.Checked = True
            End If

            ' A new ToolTip is created on each load, separate from the tooltip settings edited on
            ' this form.
            Dim ToolTip1 As New ToolTip()
            ToolTip1.SetToolTip(GroupBox2, "Allows users specify the probability of rainfall/irrigation." + Chr(13) + Chr(10) +
                                "  For most parts of the country, select ""High"" (Defualt).   " + Chr(13) + Chr(10) +
                                "  For those sections of the country were there is both" + Chr(13) + Chr(10) +
                                "  a low probability of rainfall and no irrigation is used," + Chr(13) + Chr(10) +
                                "  choose ""Low"". See Appendix ""Adjustments"".")


            ToolTip1.SetToolTip(rbtnSCondLow, "Select only if there is a low probability of rainfall or irrigation that causes runoff and/or deep percolation, soon after pesticide application.")
            ToolTip1.SetToolTip(rbtnSCondHigh, "Default.  Select if there is a probability of rainfall and/or irrigation that causes runoff and/or deep percolation, soon after pesticide application.")

            ' Populate Colors
            Dim uColor As System.Drawing.Color = FromArgb(0)
            Dim uKnownColor As KnownColor = KnownColor.AliceBlue

            ' Walks the KnownColor values from AliceBlue to YellowGreen in enum order. This adds
            ' the named web colours and skips the system colours that lie outside that range. The
            ' six lists receive identical items in the same order, and the matching loop below
            ' relies on that.
            Do
                uColor = FromKnownColor(uKnownColor)
                cboSoilsColorName1.Items.Add(uColor.Name)
                cboSoilsColorName2.Items.Add(uColor.Name)
                cboSoilsColorText.Items.Add(uColor.Name)
                cboDMColorName1.Items.Add(uColor.Name)
                cboDMColorName2.Items.Add(uColor.Name)
                cboDMColorText.Items.Add(uColor.Name)
                uKnownColor += 1
            Loop Until uKnownColor > KnownColor.YellowGreen
            ' "Custom" is added last to each list and stands for any stored value that is not a
            ' known colour name.
            cboSoilsColorName1.Items.Add("Custom")
            cboSoilsColorName2.Items.Add("Custom")
            cboSoilsColorText.Items.Add("Custom")
            cboDMColorName1.Items.Add("Custom")
            cboDMColorName2.Items.Add("Custom")
            cboDMColorText.Items.Add("Custom")

            Dim sSoilsColorName1 As String
            Dim sSoilsColorName2 As String
            Dim sSoilsColorText As String
            Dim sDMColorName1 As String
            Dim sDMColorName2 As String
            Dim sDMColorText As String

            Dim UnKnownColor As System.Drawing.Color
            ' A name that FromName does not recognise gives a colour whose ToKnownColor is 0, so
            ' the combo shows "Custom". For example, a stored "Tan" selects Tan, while a stored
            ' ARGB number falls through to "Custom".
            UnKnownColor = FromName(sAltSoilsColor1.ToString)
            If UnKnownColor.ToKnownColor() = 0 Then
                sSoilsColorName1 = "Custom"
            Else
                sSoilsColorName1 = UnKnownColor.Name
            End If

            UnKnownColor = FromName(sAltSoilsColor2.ToString)
            If UnKnownColor.ToKnownColor() = 0 Then
                sSoilsColorName2 = "Custom"
            Else
                sSoilsColorName2 = UnKnownColor.Name
            End If

            UnKnownColor = FromName(sSoilsTextColor.ToString)
            If UnKnownColor.ToKnownColor() = 0 Then
                sSoilsColorText = "Custom"
            Else
                sSoilsColorText = UnKnownColor.Name
            End If

            UnKnownColor = FromName(sAltDMColor1.ToString)
            If UnKnownColor.ToKnownColor() = 0 Then
                sDMColorName1 = "Custom"
            Else
                sDMColorName1 = UnKnownColor.Name
            End If

            UnKnownColor = FromName(sAltDMColor2.ToString)
            If UnKnownColor.ToKnownColor() = 0 Then
                sDMColorName2 = "Custom"
            Else
                sDMColorName2 = UnKnownColor.Name
            End If

            UnKnownColor = FromName(sDMTextColor.ToString)
            If UnKnownColor.ToKnownColor() = 0 Then
                sDMColorText = "Custom"
            Else
                sDMColorText = UnKnownColor.Name
            End If

            Dim x As Integer
            ' Every one of the six settings is matched against the first soils list only. Index x
            ' is valid for all six lists because they were filled identically.
            For x = 0 To cboSoilsColorName1.Items.Count - 1
                If sSoilsColorName1 = cboSoilsColorName1.Items(x) Then
                    cboSoilsColorName1.SelectedIndex = x
                    If sSoilsColorName1 = "Custom" Then
                        ' For "Custom", the stored value itself goes to FromArgb, so it must
                        ' convert to an ARGB integer. A non-numeric value throws here and ends the
                        ' load in the outer Catch.
                        txtSoilsColor1.BackColor = FromArgb(sAltSoilsColor1)
                    Else
                        txtSoilsColor1.BackColor = FromName(sSoilsColorName1)
                    End If
                End If
                If sSoilsColorName2 = cboSoilsColorName1.Items(x) Then
                    cboSoilsColorName2.SelectedIndex = x
                    If sSoilsColorName2 = "Custom" Then
                        txtSoilsColor2.BackColor = FromArgb(sAltSoilsColor2)
                    Else
                        txtSoilsColor2.BackColor = FromName(sSoilsColorName2)
                    End If
                End If
                If sSoilsColorText = cboSoilsColorName1.Items(x) Then
                    cboSoilsColorText.SelectedIndex = x
                    If sSoilsColorText = "Custom" Then
                        txtSoilsColorText.BackColor = FromArgb(sSoilsTextColor)
                    Else
                        txtSoilsColorText.BackColor = FromName(sSoilsColorText)
                    End If
                End If
                If sDMColorName1 = cboSoilsColorName1.Items(x) Then
                    cboDMColorName1.SelectedIndex = x
                    If sDMColorName1 = "Custom" Then
                        txtDMColor1.BackColor = FromArgb(sAltDMColor1)
                    Else
                        txtDMColor1.BackColor = FromName(sDMColorName1)
                    End If
                End If
                If sDMColorName2 = cboSoilsColorName1.Items(x) Then
                    cboDMColorName2.SelectedIndex = x
                    If sDMColorName2 = "Custom" Then
                        txtDMColor2.BackColor = FromArgb(sAltDMColor2)
                    Else
                        txtDMColor2.BackColor = FromName(sDMColorName2)
                    End If
                End If
                If sDMColorText = cboSoilsColorName1.Items(x) Then
                    cboDMColorText.SelectedIndex = x
                    If sDMColorText = "Custom" Then
                        txtDMColorText.BackColor = FromArgb(sDMTextColor)
                    Else
                        txtDMColorText.BackColor = FromName(sDMColorText)
                    End If
                End If
            Next x

            ' These items are added on each load. Nothing in this method selects one of them.
            cboStartScreen.Items.Add("NONE")
            cboStartScreen.Items.Add("Select Soils and Pesticides")
            cboStartScreen.Items.Add("Data Management")
            cboStartScreen.Items.Add("Reports")
            cboStartScreen.Items.Add("Search")

            ' The config read has its own Try, so a non-numeric setting only resets the levels to
            ' their defaults (error 1, debug 0) and does not abort the load.
            Try
                Dim nDebugLevel As Integer
                Dim nErrorLevel As Integer

                nDebugLevel = CInt(configurationAppSettings.Get("Debuglevel"))
                nErrorLevel = CInt(configurationAppSettings.Get("Errorlevel"))
                ' The debug level is accepted in the range 0 to 3 and the error level in 0 to 1.
                ' Outside those ranges, debug falls back to "0" and error to "1".
                If nDebugLevel < 0 Or nDebugLevel > 3 Then
                    MSFPUDebugLevel = "0"
                Else
                    MSFPUDebugLevel = configurationAppSettings.Get("Debuglevel")
                End If
                If nErrorLevel < 0 Or nErrorLevel > 1 Then
                    MSFPUErrorLevel = "1"
                Else
                    MSFPUErrorLevel = configurationAppSettings.Get("Errorlevel")
                End If
            Catch ex As Exception
                MSFPUErrorLevel = "1"
                MSFPUDebugLevel = "0"

            End Try
        Catch ex As Exception
            ' The same defaults are applied when any earlier step fails, so the Finally block
            ' always has levels to show.
            MSFPUErrorLevel = "1"
            MSFPUDebugLevel = "0"
            WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+dfrmOptions_Load")
            MessageBox.Show(ex.Message)
        Finally
            ' Only the listed values check a radio button; any other text leaves every button in
            ' that group unchecked.
            Select Case MSFPUErrorLevel
                Case "0"
                    rbtnLogEOff.Checked = True
                Case "1"
                    rbtnLogEOn.Checked = True
            End Select
            Select Case MSFPUDebugLevel
                Case "0"
                    rbtnLogDOff.Checked = True
                Case "1"
                    rbtnLogDOne.Checked = True
                Case "2"
                    rbtnLogDTwo.Checked = True
                Case "3"
                    rbtnLogDThree.Checked = True

            End Select
            ' Set after the log buttons, whose handlers mark the form changed.
            mCurrentFormState = formState.StateInitial
            ' Either missing database overrides the initial state with an error that tells the
            ' user to locate it.
            If sLoadMainDBPath = "(... missing ...)" Or sLoadSSURGODBPath = "(... missing ...)" Then
                sMsgError = "Please locate missing database."
                mCurrentFormState = formState.StateError
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the size and date of a database file in the boxes for its type. Any type other than
    ''' "MAIN" writes to the SSURGO boxes. GetFileInfo's result is split on "~" and used only when
    ''' it has exactly four fields; field 1 is divided by 1,000,000 for megabytes and field 2 is
    ''' shown as the date.
    ''' </summary>
    Private Sub formatFileInfo(ByVal sDBType As String, ByVal sDBName As String)
        Dim nrdbSize As Decimal
        Dim sFileInfo As String
        Dim sMainParts() As String
        Dim sSSURGOParts() As String
        Try
            If sDBType = "MAIN" Then
                sFileInfo = GetFileInfo(sDBName, "C", "")
                If sFileInfo <> String.Empty Then
                    sMainParts = sFileInfo.Split("~"c)
                    If UBound(sMainParts) = 3 Then
                        ' For example, a field 1 value of 52428800 gives 52.4288, which shows as
                        ' "52.43 MB". A value under one megabyte, such as 500000, shows as ".50
                        ' MB" because the format has no leading zero digit.
                        nrdbSize = CDec(sMainParts(1)) / 1000000
                        txtDBMainDatabaseSize.Text = nrdbSize.ToString("###,###.00") & " MB"
                        txtDBMainDatabaseDate.Text = sMainParts(2).ToString()
                    Else
                        txtDBMainDatabaseSize.Text = ""
                        txtDBMainDatabaseDate.Text = ""
                    End If
                Else
                    txtDBMainDatabaseSize.Text = ""
                    txtDBMainDatabaseDate.Text = ""
                End If
            Else
                sFileInfo = GetFileInfo(sDBName, "C", "")
                If sFileInfo <> String.Empty Then
                    sSSURGOParts = sFileInfo.Split("~"c)
                    If UBound(sSSURGOParts) = 3 Then
                        nrdbSize = CDec(sSSURGOParts(1)) / 1000000
                        txtDBSSURGODatabaseSize.Text = nrdbSize.ToString("###,###.00") & " MB"
                        txtDBSSURGODatabaseDate.Text = sSSURGOParts(2).ToString()
                    Else
                        txtDBSSURGODatabaseSize.Text = ""
                        txtDBSSURGODatabaseDate.Text = ""
                    End If
                Else
                    txtDBSSURGODatabaseSize.Text = ""
                    txtDBSSURGODatabaseDate.Text = ""
                End If
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+formatFileInfo")
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Saves in this order: log levels to the app config, web page tables, user options, then the
    ''' database paths and rainfall. A config write that does not return "OK" throws before any XML
    ''' file is written. The global flags, paths and rainfall are applied only when the user options
    ''' file saves with "OK". Otherwise the form keeps its changed state.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As Object, _
                            ByVal e As System.EventArgs) _
                            Handles btnUpdate.Click
        Dim nCntPrimaryChangesOccured As Integer = 0
        Dim sPathName As String
        Dim sErrorLevel As String
        Dim sMsg As String
        Dim result As String
        Dim sDebugLevel As String
        Try

            ' The error level is "1" unless Off is checked. The debug checks run in order and the
            ' last checked button wins; since the buttons are exclusive, at most one applies.
            sErrorLevel = "1"
            If rbtnLogEOff.Checked = True Then
                sErrorLevel = "0"
            End If
            sDebugLevel = "0"
            If rbtnLogDOne.Checked = True Then
                sDebugLevel = "1"
            End If
            If rbtnLogDTwo.Checked = True Then
                sDebugLevel = "2"
            End If
            If rbtnLogDThree.Checked = True Then
                sDebugLevel = "3"
            End If

            Dim upFileResult1 As String
            upFileResult1 = UpdateConfigSetting("Errorlevel", sErrorLevel, False)
            If upFileResult1 <> "OK" Then
                Throw New Exception("Error: Unable to update app config Errorlevel.")
            End If

            upFileResult1 = UpdateConfigSetting("Debuglevel", sDebugLevel, False)
            If upFileResult1 <> "OK" Then
                Throw New Exception("Error: Unable to update app config Debuglevel.")
            End If

            ' An empty custom URL is replaced with the default URL, and the default flag is set to
            ' "Yes", so the check below always finds a usable address.
            If dsPstUpdChanges.Tables("PstWebPage").Rows(0).Item("PWURL").ToString.Length = 0 Then
                dsPstUpdChanges.Tables("PstWebPage").Rows(0).Item("PWURL") = dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULT").ToString
                dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULTUSE") = "Yes"

            End If

            If dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULTUSE").ToString.ToLower = "yes" Then
                MSFPUURL = dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULT").ToString
            Else
                MSFPUURL = dsPstUpdChanges.Tables("PstWebPage").Rows(0).Item("PWURL").ToString
            End If

            sPathName = SafeBSlashPathEndString(Application.StartupPath.ToString) + "PstUpdTables.xml".Trim.ToString
            result = PutXMLData(sPathName, dsPstUpdChanges, "")

            ' Clears the update-found and newer flags before loading the chosen URL in a hidden
            ' browser with script errors suppressed, so the check starts fresh from the new
            ' address.
            MSFPUFound = False
            MSFPUNewer = False
            wbWPstPage.Visible = False
            wbWPstPage.ScriptErrorsSuppressed = True
            wbWPstPage.Navigate(MSFPUURL.ToString)

            sPathName = SafeBSlashPathEndString(Application.StartupPath.ToString) + "UserOptions.xml".Trim.ToString
            result = PutXMLData(sPathName, dsOptionsChanges, "")
            If result = "OK" Then
                ' Reloads the settings from the file just written before the local flags are
                ' copied into the global ones below.
                LoadOptionSettings()

                If bMySoilsColorsChanged Then
                    bSoilsColorsChanged = True
                End If
                If bMyToolTipsChanged Then
                    bToolTipsChanged = True
                End If
                ' Only a changed main database writes its new path, taken from the button text, to
                ' setmaindbpath.txt and recounts the update dates.
                If bMyWinpstDatabaseChanged Then
                    bWinpstDatabaseChanged = True
                    sgblMainDBPath = btnDBMainEdit.Text.ToString()
                    Call SaveTextFile(SafeBSlashPathEndString(Application.StartupPath.ToString) + "setmaindbpath.txt".ToString, sgblMainDBPath, False)
                    sLoadMainDBPath = sgblMainDBPath

                    ' The comparison runs only when all four MSFPDV dates are set. If any one is
                    ' Nothing, the newer flag is left as it was reset above.
                    If IsNothing(MSFPDVPestPropDate) Or IsNothing(MSFPDVHumanToxDate) Or IsNothing(MSFPDVFishToxDate) Or IsNothing(MSFPDVEPARegDate) Then
                    Else
                        ' Counts how many of the four MSFPU dates are later than their MSFPDV
                        ' counterparts. For example, a later pesticide properties date alone gives
                        ' a count of 1, which is enough to set the newer flag and show the status
                        ' warning.
                        nCntPrimaryChangesOccured = 0
                        If DateTime.Compare(MSFPUPestPropDate, MSFPDVPestPropDate) > 0 Then
                            nCntPrimaryChangesOccured = nCntPrimaryChangesOccured + 1
                        End If
                        If DateTime.Compare(MSFPUHumanToxDate, MSFPDVHumanToxDate) > 0 Then
                            nCntPrimaryChangesOccured = nCntPrimaryChangesOccured + 1
                        End If
                        If DateTime.Compare(MSFPUFishToxDate, MSFPDVFishToxDate) > 0 Then
                            nCntPrimaryChangesOccured = nCntPrimaryChangesOccured + 1
                        End If
                        If DateTime.Compare(MSFPUEPARegDate, MSFPDVEPARegDate) > 0 Then
                            nCntPrimaryChangesOccured = nCntPrimaryChangesOccured + 1
                        End If
                        If nCntPrimaryChangesOccured > 0 Then
                            MSFPUNewer = True
                            MSFPUSoilsTabCnt = 0
                            sMsg = "Updated Pesticide data is available from the FENNERIO WIN-PST web site.".ToString

                            Call StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, sMsg)
                        Else
                            MSFPUNewer = False
                            MSFPUSoilsTabCnt = 0
                        End If
                    End If
                End If
                If bMySSURGODatabaseChanged Then
                    bSSURGODatabaseChanged = True
                    sgblSSURGODBPath = btnDBSSURGOEdit.Text.ToString()
                    Call SaveTextFile(SafeBSlashPathEndString(Application.StartupPath.ToString) + "setssurgodbpath.txt".ToString, sgblSSURGODBPath, False)
                    sLoadSSURGODBPath = sgblSSURGODBPath
                End If
                ' Re-applied with the paths that may just have changed.
                SetDBUseMain(sgblMainDBPath)
                SetDBUseSSURGO(sgblSSURGODBPath)
                If bRainfallChanged Then
                    ' UpdRainfall runs against the main database path as it stands after any path
                    ' change above.
                    If rbtnSCondLow.Checked = True Then
                        result = UpdRainfall(sgblMainDBPath.ToString, "LOW")
                    Else
                        result = UpdRainfall(sgblMainDBPath.ToString, "HIGH")
                    End If
                    If result = "OK" Then
                        Dim frmQueHold As frmQUE
                        ' The interaction form is refreshed only when an instance exists and the
                        ' rainfall update returned "OK".
                        frmQueHold = frmQUE.GetInstance()
                        If Not frmQueHold Is Nothing Then
                            frmQueHold.UpdateInteractionRainfall()
                        End If
                    End If
                End If
                ' Returning to the initial state here depends on the user options save having
                ' succeeded.
                mCurrentFormState = formState.StateInitial
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString + "+btnUpdate_Click")
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each call flips the global flag, so two calls restore the original value. No Handles clause
    ''' is attached in this file.
    ''' </summary>
    Private Sub editSiteShowDynamicRatings_Click(ByVal sender As Object, _
                                                 ByVal e As System.EventArgs)
        'Toggle visibility of Interactions
        bgblShowInteractions = Not bgblShowInteractions

    End Sub

#Region "Form, Tab Closing"
    ''' <summary>
    ''' Disposes the change set, then reloads both settings sources from their files. This runs
    ''' after a successful save too, and in that case it rereads the files just written.
    ''' </summary>
    Private Sub dfrmOptions_Closing(ByVal sender As Object, _
                        ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        If Not dsOptionsChanges Is Nothing Then
            dsOptionsChanges.Dispose()
        End If
        ' The change sets are the loaded settings themselves, so what was not saved is dropped by
        ' reading the files again.
        LoadOptionSettings()
        ' Reloads the update tables the same way, which drops unsaved web page edits.
        LoadPstUpdTables()

    End Sub

#End Region

End Class
