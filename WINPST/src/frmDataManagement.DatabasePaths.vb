' Lets the user pick, check and save the paths of the main WinPst database and the SSURGO soil
' database, and fills the survey-area list from whichever one is in use. The browse handlers pick
' a file with DataBaseFileDialog, check it with the modScreenFunctions tests, and only then change
' sLoadMainDBPath or sLoadSSURGODBPath. btnChangeMainMDB_Click makes a main path permanent: it
' calls SaveDataBaseFilePaths, which writes the paths to text files in the startup folder and to
' the sgbl globals. Every path change ends in showSoilsInListView, which rebuilds lvSurveyAreas
' and, in SSURGO mode, calls getSoilLoadedCount to mark the areas already loaded. These methods
' share bLoadUseSSURGODB, sLoadsgblstssaid, bDBMainChanged and OleDbConnection1, so the order of
' assignments before each rebuild matters.
#Region "Imports"

Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms.Tools
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Text
#End Region

Partial Public Class frmDataManagement
    Inherits System.Windows.Forms.Form

#Region "Data Management Variables"
#End Region

#Region "Controls"
#End Region

#Region "Database Support Functions"

#Region "  Private Sub SaveDataBaseFilePaths"

    ''' <summary>
    ''' Writes the main path to setmaindbpath.txt and sgblMainDBPath, and writes the SSURGO path to
    ''' setssurgodbpath.txt and sgblSSURGODBPath. The SSURGO path is saved only when the global
    ''' bgblUseSSURGODB is set, not the form's bLoadUseSSURGODB. If a file is missing the user is
    ''' asked first, and answering No leaves that text file and its global unchanged.
    ''' </summary>
    Private Sub SaveDataBaseFilePaths()
        Dim saveError As Boolean = False

        Dim sToFile As String
        Try
            ' A blank main path falls back to the startup folder, so "" is saved as
            ' "<startup>\WinPst31.mdb".
            sToFile = sLoadMainDBPath.Trim
            If sLoadMainDBPath.Trim = "" Then
                sToFile = Application.StartupPath & "\WinPst31.mdb"
            End If
            ' A path not ending in ".mdb" is treated as a folder, e.g. "D:\Data" becomes
            ' "D:\Data\WinPst31.mdb". The test ignores case, so "X.MDB" is kept as a file
            ' name.
            If sToFile.ToLower.EndsWith(".mdb") = False Then
                ' Checking for a trailing backslash avoids a doubled separator: "D:\Data\" becomes
                ' "D:\Data\WinPst31.mdb", not "D:\Data\\WinPst31.mdb".
                If sToFile.EndsWith("\") = True Then
                    sToFile = sToFile & "WinPst31.mdb"
                Else
                    sToFile = sToFile & "\WinPst31.mdb"
                End If
            End If
            ' The existence test runs on the normalized name, so the path that is checked is
            ' exactly the path that gets saved.
            If File.Exists(sToFile) = False Then
                ' Yes saves a path to a file that does not exist; the next reader of
                ' setmaindbpath.txt gets it as is.
                If MsgBox("There appears to be something wrong with the main DB path or filename. Save anyway?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    SaveTextFile(Application.StartupPath & "\setmaindbpath.txt", sToFile, False)
                    sgblMainDBPath = sToFile
                Else
                    saveError = True
                End If

            Else
                SaveTextFile(Application.StartupPath & "\setmaindbpath.txt", sToFile, False)
                sgblMainDBPath = sToFile
            End If

            ' The SSURGO path is used exactly as entered, with no default and no folder-to-file
            ' step, unlike the main path above.
            sToFile = sLoadSSURGODBPath
            If bgblUseSSURGODB = True Then

                If File.Exists(sToFile) = False Then
                    If MsgBox("There appears to be something wrong with the SSURGO DB path or filename. Save anyway?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        SaveTextFile(Application.StartupPath & "\setssurgodbpath.txt", sToFile, False)
                        sgblSSURGODBPath = sToFile
                    Else
                        saveError = True
                    End If

                Else
                    SaveTextFile(Application.StartupPath & "\setssurgodbpath.txt", sToFile, False)
                    sgblSSURGODBPath = sToFile
                End If

            End If

        Catch Excep As Exception
            ' Errors are logged with the method name and also shown to the user with their stack
            ' trace.
            putLogFunctions.WriteToErrorLogFile(Excep.Message, Excep, Me.ToString & "+SaveDataBaseFilePaths")
            MessageBox.Show(Excep.Message & Excep.StackTrace)
        End Try
    End Sub

#End Region

#End Region

#Region "  Private Sub chkUseSSURGO_CheckedChanged"

    ''' <summary>
    ''' Switches the form between SSURGO mode and the built-in default soils, then rebuilds the
    ''' survey-area list for the chosen source.
    ''' </summary>
    Private Sub chkUseSSURGO_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUseSSURGO.CheckedChanged
        Try
            ' Focus() returns False when the checkbox cannot take focus, for example while the
            ' form or the control is hidden or disabled. In that case a change made in code leaves
            ' the mode and the list untouched.
            If Me.chkUseSSURGO.Focus() = False Then
                Exit Sub
            End If

            ' Both branches write the active database path into txtssurgopath, so the same textbox
            ' shows the soil file in SSURGO mode and the main file otherwise. Only SSURGO mode
            ' shows the loaded-count controls.
            If chkUseSSURGO.Checked = True Then
                bLoadUseSSURGODB = True
                Me.btnResetLoaded.Visible = True
                Me.btnResetLoaded.Enabled = True
                Me.lblDBNbrLoaded.Visible = True
                Me.txtDBNbrLoaded.Visible = True
                Me.txtDBNbrLoaded.Enabled = True
                grpDataFilters.Text = "Soil Survey Geographic (SSURGO) database"
                Me.txtssurgopath.Text = sLoadSSURGODBPath.ToString()
            Else
                bLoadUseSSURGODB = False
                Me.btnResetLoaded.Visible = False
                Me.btnResetLoaded.Enabled = False
                Me.lblDBNbrLoaded.Visible = False
                Me.txtDBNbrLoaded.Visible = False
                Me.txtDBNbrLoaded.Enabled = False
                txtDBNbrLoaded.Text = ""
                grpDataFilters.Text = "WinPst database ( -using default Massachusetts soils- )"
                Me.txtssurgopath.Text = sLoadMainDBPath.ToString()
            End If
            ' Clearing the selection string before the rebuild means no earlier selection carries
            ' over into the new list.
            sLoadsgblstssaid = ""
            showSoilsInListView()
        Catch Excep As Exception
            putLogFunctions.WriteToErrorLogFile(Excep.Message, Excep, Me.ToString & "+chkUseSSURGO_CheckedChanged")
        End Try
    End Sub

#End Region

#Region "  Private Sub btnBrowseMainMDB_Click"

    ''' <summary>
    ''' Picks a new main database and checks it, but does not save it. A valid, different path
    ''' updates sLoadMainDBPath and enables btnChangeMainMDB, and that button does the permanent
    ''' save.
    ''' </summary>
    Private Sub btnBrowseMainMDB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseMainMDB.Click

        Dim sMsg, sError As String
        Dim dlgResult As DialogResult

        Try
            DataBaseFileDialog.FileName = sLoadMainDBPath.ToString()
            DataBaseFileDialog.Title = " Specify Main Database Path and File:"
            DataBaseFileDialog.InitialDirectory = System.IO.Path.GetDirectoryName(sLoadMainDBPath)
            ' Cancel leaves here, before the default-database checkbox is updated.
            If DataBaseFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            sError = modScreenFunctions.TestDBMain4Valid(DataBaseFileDialog.FileName, False)
            If sError <> "OK" Then
                ' Both branches build the same message, title and help topic, so a result starting
                ' with "Not" looks the same to the user as any other failure.
                If sError.StartsWith("Not") = False Then
                    sMsg = sError & vbCr & vbLf & vbCr & vbLf & "Location: " & vbCr & vbLf & System.IO.Path.GetDirectoryName(DataBaseFileDialog.FileName) _
                            & vbCr & vbLf & "File: " & vbCr & vbLf & System.IO.Path.GetFileName(DataBaseFileDialog.FileName)
                    dlgResult = MDMsgBox(sMsg, "WinPst Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                Else
                    sMsg = sError & vbCr & vbLf & vbCr & vbLf & "Location: " & vbCr & vbLf & System.IO.Path.GetDirectoryName(DataBaseFileDialog.FileName) _
                          & vbCr & vbLf & "File: " & vbCr & vbLf & System.IO.Path.GetFileName(DataBaseFileDialog.FileName)
                    dlgResult = MDMsgBox(sMsg, "WinPst Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                End If
                ' A failed check disables the change button, so an invalid file cannot be
                ' committed by that button.
                btnChangeMainMDB.Enabled = False
            Else
                ' Picking the current path again does nothing: no reload, and the change button
                ' keeps its state.
                If sLoadMainDBPath <> DataBaseFileDialog.FileName Then
                    ' loadMainInfo gets the new file before sLoadMainDBPath is updated, and it is
                    ' called with False here, whereas the commit in btnChangeMainMDB_Click passes
                    ' True.
                    loadMainInfo(DataBaseFileDialog.FileName, False)
                    btnChangeMainMDB.Enabled = True
                    sLoadMainDBPath = DataBaseFileDialog.FileName
                End If
            End If
            ' The default checkbox follows the combo text and is updated even after a failed
            ' check.
            If cboDBMain.Text = sDatabaseMain Then
                cbxDBMainDatabaseDefault.Checked = True
            Else
                cbxDBMainDatabaseDefault.Checked = False
            End If

        Catch Excep As Exception
            putLogFunctions.WriteToErrorLogFile(Excep.Message, Excep, Me.ToString & "+btnBrowseMainMDB_Click")
        End Try

    End Sub


#End Region

#Region "  Private Sub btnChangeMainMDB_Click"

    ''' <summary>
    ''' Makes the path in cboDBMain the main database. Steps in order: record the location, set
    ''' sLoadMainDBPath (SaveDataBaseFilePaths reads it), save, rebind the combo to the updated
    ''' location table, reload the main info, then rebuild the soil list.
    ''' </summary>
    Private Sub btnChangeMainMDB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnChangeMainMDB.Click
        Dim CNT As Integer = 0
        Try
            modScreenFunctions.SaveDBMainNewLocation(Me.cboDBMain.Text.Trim.ToString())
            sLoadMainDBPath = Me.cboDBMain.Text.Trim.ToString()

            ' SaveDataBaseFilePaths can also rewrite the SSURGO path file when the global SSURGO
            ' flag is set.
            SaveDataBaseFilePaths()

            ddMDBDataTable = modScreenFunctions.dtMainDBLocations
            With cboDBMain
                .DataBindings.Clear()
                .DataSource = ddMDBDataTable
                .Refresh()
            End With
            loadMainInfo(sLoadMainDBPath.ToString(), True)

            ' The combo text is set again after rebinding, so it shows the committed path rather
            ' than whatever item the new data source selects.
            Me.cboDBMain.Text = sLoadMainDBPath.ToString()
            Me.btnChangeMainMDB.Enabled = False

            ' This flag makes getSoilLoadedCount close OleDbConnection1 and give it a connection
            ' string for the new main path before its next query.
            bDBMainChanged = True
            Me.tbxMDBLocation.Text = sLoadMainDBPath.Trim.ToString

            ' When any of the four MSFPDV dates is Nothing, the comparison is skipped and
            ' MSFPUNewer and MSFPUSoilsTabCnt keep their earlier values.
            If IsNothing(MSFPDVPestPropDate) Or IsNothing(MSFPDVHumanToxDate) Or IsNothing(MSFPDVFishToxDate) Or IsNothing(MSFPDVEPARegDate) Then

            Else
                ' Each MSFPU date later than its MSFPDV counterpart adds one. If only the
                ' fish-toxicity date is later, CNT is 1, MSFPUNewer becomes True and the warning
                ' appears in the status bar.
                CNT = 0
                If MSFPUPestPropDate > MSFPDVPestPropDate Then CNT = CNT + 1
                If MSFPUHumanToxDate > MSFPDVHumanToxDate Then CNT = CNT + 1
                If MSFPUFishToxDate > MSFPDVFishToxDate Then CNT = CNT + 1
                If MSFPUEPARegDate > MSFPDVEPARegDate Then CNT = CNT + 1
                If CNT > 0 Then
                    MSFPUNewer = True
                    MSFPUSoilsTabCnt = 0
                    StatusBarMessage(Me, Me.mnNotify, MessageTypes.TypeWarning, ("Updated Pesticide data is available from the FENNERIO WIN-PST web site.").ToString())
                Else
                    MSFPUNewer = False
                    MSFPUSoilsTabCnt = 0
                End If
            End If
            ' After a commit the list is rebuilt from the new database, the first tab is shown,
            ' and Cancel is disabled.
            sLoadsgblstssaid = ""
            showSoilsInListView()
            TabControl1.SelectedIndex = 0
            btnCancel.Enabled = False
        Catch Excep As Exception
            putLogFunctions.WriteToErrorLogFile(Excep.Message, Excep, Me.ToString & "+btnChangeMainMDB_Click")
        End Try
    End Sub

#End Region

#Region "  Private Sub btnBrowseSoilMDB_Click"

    ''' <summary>
    ''' Browses for the soil file in SSURGO mode, or for the main file otherwise. The path is
    ''' assigned on trial, checked, and put back if the check fails; nothing is written to disk
    ''' here.
    ''' </summary>
    Private Sub btnBrowseSoilMDB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseSoilMDB.Click
        Dim sMsg, sError As String
        Dim dlgResult As DialogResult

        Try

            If bLoadUseSSURGODB = True Then
                ' "C:\" counts as "no SSURGO file chosen": the dialog opens on C: with a "*.mdb"
                ' name, and Cancel is disabled.
                If sLoadSSURGODBPath.ToString() = "C:\" Then
                    DataBaseFileDialog.FileName = "*.mdb"
                    DataBaseFileDialog.InitialDirectory = "C:"
                    Me.btnCancel.Enabled = False
                Else
                    DataBaseFileDialog.FileName = sLoadSSURGODBPath.ToString()
                    DataBaseFileDialog.InitialDirectory = System.IO.Path.GetDirectoryName(sLoadSSURGODBPath)
                End If
                DataBaseFileDialog.Title = " Specify Soil Database Path and File:"
            Else
                ' In main-database mode InitialDirectory is not set here, so it keeps whatever
                ' value the dialog last had.
                DataBaseFileDialog.FileName = sLoadMainDBPath.ToString()
                DataBaseFileDialog.Title = " Specify Main Database Path and File:"
            End If

            If DataBaseFileDialog.ShowDialog() = DialogResult.OK Then
                ' The old paths are saved before the trial assignment so that a failed check can
                ' put them back.
                Dim sEarlierSSURGODBPath As String = sLoadSSURGODBPath
                Dim sEarlierMainDBPath As String = sLoadMainDBPath
                If bLoadUseSSURGODB = True Then
                    sLoadSSURGODBPath = DataBaseFileDialog.FileName
                    Me.cboSSURGOCached.Text = sLoadSSURGODBPath.ToString
                    Me.txtssurgopath.Text = sLoadSSURGODBPath.ToString()
                Else
                    sLoadMainDBPath = DataBaseFileDialog.FileName
                    Me.txtssurgopath.Text = sLoadMainDBPath.ToString()
                End If

                ' Validation runs on the path that was picked above.
                sError = If(bLoadUseSSURGODB = True, modScreenFunctions.TestDBSSURGO4Valid(sLoadSSURGODBPath), modScreenFunctions.TestDBMain4Valid(sLoadMainDBPath, False))
                If sError <> "OK" Then
                    ' A result starting with "Template" is reported under its own title. Like any
                    ' non-"OK" result, it leaves the list unrefreshed and the earlier database in
                    ' place.
                    If sError.StartsWith("Template") = True Then
                        sMsg = sError & vbCr & vbLf & vbCr & vbLf & "Location: " & vbCr & vbLf & System.IO.Path.GetDirectoryName(DataBaseFileDialog.FileName) _
                                & vbCr & vbLf & "File: " & vbCr & vbLf & System.IO.Path.GetFileName(DataBaseFileDialog.FileName)
                        dlgResult = MDMsgBox(sMsg, "SSURGO Database Template", MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", False)
                    Else
                        sMsg = sError & vbCr & vbLf & vbCr & vbLf & "Location: " & vbCr & vbLf & System.IO.Path.GetDirectoryName(DataBaseFileDialog.FileName) _
                                & vbCr & vbLf & "File: " & vbCr & vbLf & System.IO.Path.GetFileName(DataBaseFileDialog.FileName)
                        dlgResult = MDMsgBox(sMsg, "SSURGO Database Error", MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", False)
                    End If
                    ' Only the path for the current mode was changed, so only that path, and the
                    ' textboxes showing it, are restored.
                    If bLoadUseSSURGODB = True Then
                        sLoadSSURGODBPath = sEarlierSSURGODBPath
                        Me.cboSSURGOCached.Text = sEarlierSSURGODBPath
                        Me.txtssurgopath.Text = sEarlierSSURGODBPath
                    Else
                        sLoadMainDBPath = sEarlierMainDBPath
                        Me.txtssurgopath.Text = sEarlierMainDBPath
                    End If

                Else
                    ' A valid file rebuilds the list with no prior selection and enables Close.
                    sLoadsgblstssaid = ""
                    showSoilsInListView()
                    Me.btnClose.Enabled = True
                End If
            End If
            ' This runs even when the dialog was cancelled, so the checkbox always matches the
            ' current combo text.
            If cboSSURGOCached.Text = sDatabaseSSURGO Then
                cbxDBSSURGODatabaseDefault.Checked = True
            Else
                cbxDBSSURGODatabaseDefault.Checked = False
            End If

        Catch Excep As Exception
            putLogFunctions.WriteToErrorLogFile(Excep.Message, Excep, Me.ToString & "+btnBrowseSoilMDB_Click")
        End Try
    End Sub
#End Region

#Region "  Private Sub showSoilsInListView"

    ''' <summary>
    ''' Marks the survey areas already loaded into the main database. sDBFileinfo is expected as
    ''' "name~size~date~path". Each SoilLoadedDB row is matched against the SSURGO source, and every
    ''' matching list item gets its record count, "Y", version and established date. Items left
    ''' unmarked get their count from sObj instead.
    ''' </summary>
    Private Sub getSoilLoadedCount(ByVal sDBFileinfo As String, ByRef sObj As WinPstSoil)

        Dim sState, sssaId, sareasymbol As String
        Dim blnSurveyArea As Boolean
        Dim dbCmd As New OleDbCommand
        Dim dtSACatalog As DataTable
        Dim CNTLoaded As Integer = 0
        Dim sConnection As String
        Dim i As Integer
        ' This string is applied to OleDbConnection1 only when bDBMainChanged is set; otherwise
        ' the connection keeps its current string and may simply be reopened.
        sConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Password=""""" _
                & ";User ID=Admin" _
                & ";Data Source=" & sLoadMainDBPath _
                & ";Mode=Share Deny None" _
                & ";Extended Properties=""""" _
                & ";Jet OLEDB:System database=""""" _
                    & ";Jet OLEDB:Registry Path=""""" _
                    & ";Jet OLEDB:Database Password=""""" _
                    & ";Jet OLEDB:Engine Type=4" _
                    & ";Jet OLEDB:Database Locking Mode=0" _
                    & ";Jet OLEDB:Global Partial Bulk Ops=2" _
                    & ";Jet OLEDB:Global Bulk Transactions=1" _
                    & ";Jet OLEDB:New Database Password=""""" _
                    & ";Jet OLEDB:Create System Database=False" _
                    & ";Jet OLEDB:Encrypt Database=False" _
                    & ";Jet OLEDB:Don't Copy Locale on Compact=False" _
                    & ";Jet OLEDB:Compact Without Replica Repair=False" _
                    & ";Jet OLEDB:SFP=False"
        Dim sSSURGODBPath, sFileDate, sFileSize, dbVersion, dbVersionEst, dbSource, dbSourceDate, dbFilesize, dbSourcePath, sFileName As String
        Dim sausecatalog, sausecatalogversion, sausecatalogversionestablished As String
        Dim strSplit As String()
        Dim dbReader As OleDbDataReader = Nothing
        Dim dbRow As DataRow

        Try
            sFileName = String.Empty
            sFileSize = String.Empty
            sFileDate = String.Empty
            sSSURGODBPath = String.Empty
            If sDBFileinfo <> String.Empty Then
                strSplit = sDBFileinfo.Split("~"c)
                ' Exactly four fields are required. Otherwise name, size and date stay empty, and
                ' the file comparison below then matches only rows whose stored values are also
                ' empty.
                If UBound(strSplit) = 3 Then
                    sFileName = strSplit(0).ToString()
                    sFileSize = strSplit(1).ToString()
                    sFileDate = strSplit(2).ToString()
                    sSSURGODBPath = strSplit(3).ToString()
                End If
            End If

            ' A catalog from the soil database selects version matching; without one, rows are
            ' matched on the source file's name, size and date.
            dtSACatalog = sObj.getSACatalog()

            If bDBMainChanged = True Then
                If OleDbConnection1.State = ConnectionState.Open Then
                    OleDbConnection1.Close()
                End If
                OleDbConnection1.ConnectionString = sConnection
            End If
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If
            dbCmd.Connection = OleDbConnection1
            ' SCount, at ordinal 10, counts the SoilLoaded rows with the same state and ssaid as
            ' each SoilLoadedDB row.
            dbCmd.CommandText = "select state, ssaid, sausecatalog, saversion, saversionestablished, sourcename, sourcedate, sourcesize, sourcepath, adddate, " & _
                                "(select Count(*) from SoilLoaded S2 where s2.state = s1.state and s2.ssaid = s1.ssaid) as SCount from SoilLoadedDB s1"

            dbReader = dbCmd.ExecuteReader()
            While dbReader.Read()
                sState = SafeNullString(dbReader.GetValue(0))
                sssaId = SafeNullString(dbReader.GetValue(1))
                ' The area symbol joins state and ssaid, for example "MA" and "001" give "MA001",
                ' which is then compared with the catalog areasymbol without regard to case.
                sareasymbol = sState & sssaId
                blnSurveyArea = False
                sausecatalog = SafeNullString(dbReader.GetValue(2))
                dbVersion = SafeNullString(dbReader.GetValue(3))
                dbVersionEst = SafeNullString(dbReader.GetValue(4))
                dbSource = SafeNullString(dbReader.GetValue(5))
                dbSourceDate = SafeNullString(dbReader.GetValue(6))
                dbFilesize = SafeNullString(dbReader.GetValue(7))
                dbSourcePath = SafeNullString(dbReader.GetValue(8))
                ' With no catalog, a row counts as loaded only when its stored source name, date
                ' and size all equal the current SSURGO file's.
                If dtSACatalog Is Nothing Then
                    If sFileDate = dbSourceDate And sFileName = dbSource And sFileSize = dbFilesize Then
                        blnSurveyArea = True
                    End If
                Else

                    For Each dbRow In dtSACatalog.Rows
                        ' Only the first catalog row with this symbol is looked at, since the loop
                        ' exits whether or not it matches. A match also needs sausecatalog "Y" and
                        ' equal saversion and saverest values.
                        If dbRow("areasymbol").ToString.ToLower = sareasymbol.ToString.ToLower Then
                            If sausecatalog.ToString = "Y" Then
                                sausecatalogversion = Trim(dbRow("saversion").ToString())
                                sausecatalogversionestablished = Trim(dbRow("saverest").ToString())
                                If sausecatalogversion = dbVersion _
                                        And sausecatalogversionestablished = dbVersionEst Then
                                    blnSurveyArea = True
                                    Exit For
                                End If

                            End If
                            Exit For
                        End If
                    Next
                End If
                If blnSurveyArea = True Then
                    For Each dbItem As ListViewItem In Me.lvSurveyAreas.Items
                        ' Column 6 holds the symbol that showSoilsInListView cut from SSANAME;
                        ' columns 2 to 5 receive the count, "Y", the version and the established
                        ' date.
                        If sareasymbol = dbItem.SubItems(6).Text.ToString().Trim Then
                            dbItem.SubItems(2).Text = SafeIntegerValue(dbReader.GetInt32(10))
                            dbItem.SubItems(3).Text = "Y"
                            dbItem.SubItems(4).Text = SafeNullString(dbReader.GetValue(3))
                            dbItem.SubItems(5).Text = SafeNullString(dbReader.GetValue(4))

                            ' Counts one for each list item marked; this total drives the loaded
                            ' textbox and whether the reset button is enabled.
                            CNTLoaded = CNTLoaded + 1
                        End If
                    Next
                End If
            End While
            If dbReader Is Nothing = False Then
                dbReader.Close()
            End If

            txtDBNbrLoaded.Text = CNTLoaded.ToString
            If CNTLoaded > 0 Then
                btnResetLoaded.Enabled = True
            Else
                btnResetLoaded.Enabled = False
            End If

            ' Unmarked items show sObj's record count for their symbol, left blank when it is
            ' zero; marked items are checked.
            For Each dbItem As ListViewItem In Me.lvSurveyAreas.Items
                If dbItem.SubItems(3).Text.ToString() <> "Y" Then
                    sareasymbol = dbItem.SubItems(6).Text.ToString.Trim()

                    i = sObj.getSoilsSSACount(sareasymbol)
                    If Not i = 0 Then
                        dbItem.SubItems(2).Text = i
                    End If
                Else
                    dbItem.Checked = True
                End If
            Next
            txtDBNbrSelected.Text = lvSurveyAreas.CheckedItems.Count.ToString

        Catch Excep As Exception
            ' The reader is closed on failure as well, because the shared OleDbConnection1 stays
            ' open after this method.
            If dbReader IsNot Nothing AndAlso dbReader.IsClosed = False Then
                dbReader.Close()
            End If
            putLogFunctions.WriteToErrorLogFile(Excep.Message, Excep, Me.ToString & "+getSoilLoadedCount")
        End Try

    End Sub

    ''' <summary>
    ''' Shows the SSURGO file's size and date, then refills lvSurveyAreas with one seven-column item
    ''' per SSANAME row. Rows come from the soil database in SSURGO mode and from the Soil_ma table
    ''' of the main database otherwise. Items whose loaded column is "Y" end up checked.
    ''' </summary>
    Private Sub showSoilsInListView()
        Dim CNTLoaded As Integer = 0
        Dim dbTable As New DataTable("SoilTable")
        Dim findrow As Integer
        Dim dbRow As DataRow
        Dim dbItem As ListViewItem
        Dim sDBFileSize As Decimal
        Try
            Dim DBFileinfo As String = GetFileInfo(sLoadSSURGODBPath, "C", "")

            If DBFileinfo <> String.Empty Then
                Dim strSplit As String() = DBFileinfo.Split("~"c)
                If UBound(strSplit) = 3 Then
                    ' Bytes are divided by 1,000,000, so 2,500,000 bytes shows as "2.50 MB"; with
                    ' this format, 500,000 bytes shows as ".50 MB".
                    sDBFileSize = CDec(strSplit(1)) / 1000000
                    Me.txtDBSize.Text = sDBFileSize.ToString("###,###.00") & " MB"
                    Me.txtDBDate.Text = strSplit(2).ToString
                Else
                    Me.txtDBSize.Text = ""
                    Me.txtDBDate.Text = ""
                End If
            Else
                Me.txtDBSize.Text = ""
                Me.txtDBDate.Text = ""
            End If

            lvSurveyAreas.Items.Clear()
            Dim objSoil As New WinPstSoil()
            ' In SSURGO mode the list is filled only when the soil file exists; in default mode
            ' the query runs on OleDbConnection1 instead.
            If bLoadUseSSURGODB = False OrElse File.Exists(sLoadSSURGODBPath.ToString()) = True Then
                objSoil.DBPath = sLoadSSURGODBPath.ToString()

                If bLoadUseSSURGODB = True Then
                    dbTable = objSoil.getSurveyAreas()
                Else
                    ' Default-mode names are built as "SSANAME: STATE+SSAID". The adapter opens
                    ' OleDbConnection1 for the fill if it is closed, and a failed fill is logged
                    ' and shown, leaving the list empty.
                    Dim dbCmd1 As New OleDbCommand("select Distinct   SSANAME  + ': ' +  STATE + SSAID as SSANAME FROM Soil_ma ", OleDbConnection1)
                    Dim oleDA1 As New OleDbDataAdapter(dbCmd1)

                    Try
                        oleDA1.Fill(dbTable)
                    Catch ex As Exception
                        putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+showSoilsInListView")
                        MsgBox(ex.Message & ex.StackTrace)
                    End Try
                End If

                If dbTable Is Nothing = False Then
                    For Each dbRow In dbTable.Rows
                        dbItem = New ListViewItem("")
                        lvSurveyAreas.Items.Add(dbItem)
                        dbItem.SubItems.Add(dbRow("SSANAME").ToString)
                        ' LastIndexOf finds the colon just before the symbol even when the name
                        ' contains colons. "Foo Area: MA001" gives "ma001", and a name with no
                        ' colon yields the whole lowercased name.
                        findrow = dbRow("SSANAME").ToString.LastIndexOf(":")
                        dbItem.SubItems.Add("")
                        dbItem.SubItems.Add("")
                        dbItem.SubItems.Add("")
                        dbItem.SubItems.Add("")
                        dbItem.SubItems.Add(Trim(dbRow("SSANAME").ToString.ToLower.Substring(findrow + 1)))
                    Next
                End If
                ' Only SSURGO mode marks loaded areas, so in default mode column 3 stays blank and
                ' no item is checked below.
                If bLoadUseSSURGODB = True Then
                    getSoilLoadedCount(DBFileinfo, objSoil)
                End If

                AddDataManagementTableStyle(Me.lvSurveyAreas)
                Dim arrayloaded() As String
                ' Whether an item is checked depends only on its column 3 value; the number of
                ' "|"-separated entries only sets how often that same test repeats, and an empty
                ' string still gives one pass.
                arrayloaded = Split(sLoadsgblstssaid, "|")
                For Each dbItem In lvSurveyAreas.Items
                    For findrow = 0 To UBound(arrayloaded)
                        If dbItem.SubItems(3).Text.ToString.ToLower = "y" Then
                            dbItem.Checked = True
                            CNTLoaded += 1
                            Exit For
                        Else
                            dbItem.Checked = False
                        End If
                    Next
                Next
                txtDBNbrSelected.Text = CNTLoaded.ToString
            End If

        Catch Excep As Exception
            putLogFunctions.WriteToErrorLogFile(Excep.Message, Excep, Me.ToString & "+showSoilsInListView")
        End Try
    End Sub
#End Region

#Region "  Private sub lvSurveyAreas_MouseMove"

    ''' <summary>
    ''' The selected count is recomputed on every mouse move over the list, so it catches up with
    ''' checks made by clicking.
    ''' </summary>
    Private sub lvSurveyAreas_MouseMove(ByVal sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lvSurveyAreas.MouseMove
        txtDBNbrSelected.Text = lvSurveyAreas.CheckedItems.Count.ToString
    End sub
#End Region


End Class
