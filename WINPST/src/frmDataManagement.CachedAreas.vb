' Handles the events behind the form's cached soil survey areas and its database selections. It
' resets cached areas by deleting their rows from SoilLoaded and SoilLoadedDB, switches the Main
' or SSURGO database after validating the chosen path, and refreshes the file details and the
' cached-data grid. A combo selection passes through TestDBMain4Valid or TestDBSSURGO4Valid, is
' stored in sLoadMainDBPath or sLoadSSURGODBPath, and then reloads the dependent view. The
' handlers share the flags bDDMDBLoaded, bDDLoaded and bTabchange and the checked-area string
' sLoadsgblstssaid, while the grid events forward to modCachedGrid together with grdSelect and
' dsCachedData.
Imports System.Data.OleDb
Imports Syncfusion.Windows.Forms.Grid
Imports System.IO

Partial Public Class frmDataManagement
    Inherits System.Windows.Forms.Form

#Region "Menus"

    ''' <summary>
    ''' Only rows that are both checked and marked cached ("Y" in SubItems(3)) are counted and
    ''' reset. Nothing is deleted unless the user confirms and txtDBNbrLoaded is not empty.
    ''' </summary>
    Private Sub btnResetLoaded_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetLoaded.Click
        ' One command object serves every row; its parameters are cleared and refilled for each
        ' area.
        Dim cmdDelete As New OleDbCommand
        Try
            Dim nChkCount As Integer = 0

            Dim dvRow As ListViewItem
            For Each dvRow In lvSurveyAreas.Items
                ' And (not AndAlso) evaluates both sides, so every row must have a SubItems(3). A
                ' shorter row raises an exception that the Catch below logs.
                If dvRow.Checked And dvRow.SubItems(3).Text.ToString = "Y" Then
                    nChkCount += 1
                End If
            Next dvRow

            If nChkCount < 1 Then
                WinPstCommon.MDMsgBox("No cached Soil Survey Areas were selected." & vbCrLf & vbCrLf & _
                         "Use the checkbox to select cached Soil Survey Areas to reset.", _
                         "Reset Cached Soil Survey Areas", MDMsgBoxStyleEnum.Msg, "", "", False)
                Exit Sub
            End If
            ' When the user answers No, or txtDBNbrLoaded is empty, the handler exits with no
            ' message and no change.
            If WinPstCommon.MDMsgBox("Continue to reset the " & CStr(nChkCount) & " selected Soil Survey Areas?", _
                         "Reset Cached Soil Survey Areas", MDMsgBoxStyleEnum.MsgYesNo, "", "", False) = Windows.Forms.DialogResult.Yes _
                                         And txtDBNbrLoaded.Text <> "" Then

                If Me.OleDbConnection1.State = ConnectionState.Closed Then Me.OleDbConnection1.Open()

                cmdDelete.Connection = OleDbConnection1
                For Each dvRow In lvSurveyAreas.Items
                    If dvRow.Checked And dvRow.SubItems(3).Text.ToString = "Y" Then
                        ' SubItems(6) holds a two-character state followed by the survey area id;
                        ' for example "AB123" splits into state "AB" and SSAID "123". A value
                        ' shorter than two characters makes Substring throw, which is logged by
                        ' the Catch.
                        Dim sSSAID As String = dvRow.SubItems(6).Text.ToString.Trim
                        Dim sSAID As String = sSSAID.Substring(2)
                        Dim sState As String = sSSAID.Substring(0, 2)
                        ' OleDb matches "?" placeholders by position, not by name, so STATE must
                        ' be added before SSAID to line up with the WHERE clauses below.
                        cmdDelete.Parameters.Clear()
                        cmdDelete.Parameters.AddWithValue("@STATE", sState.ToString)
                        cmdDelete.Parameters.AddWithValue("@SSAID", sSAID.ToString)
                        cmdDelete.CommandText = "DELETE FROM SoilLoaded WHERE STATE = ? And SSAID = ?"
                        ' nChkCount is reused here to hold the number of rows each DELETE affects,
                        ' for the log lines; the selection count is no longer needed after
                        ' confirmation.
                        nChkCount = cmdDelete.ExecuteNonQuery()

                        putLogFunctions.WriteToLogFile("D> frmDataManagement btnResetLoaded_Click DELETE SoilLoaded CommandText=" & cmdDelete.CommandText.ToString, 2)
                        putLogFunctions.WriteToLogFile("D> frmDataManagement btnResetLoaded_Click DELETE SoilLoaded nDelCount=" & nChkCount.ToString, 2)

                        ' The same two parameters are still attached, so the second table is
                        ' cleared with the same state and SSAID.
                        cmdDelete.CommandText = "DELETE FROM SoilLoadedDB WHERE STATE = ? And SSAID = ?"
                        nChkCount = cmdDelete.ExecuteNonQuery()

                        putLogFunctions.WriteToLogFile("D> frmDataManagement btnResetLoaded_Click DELETE SoilLoaded CommandText=" & cmdDelete.CommandText.ToString, 2)
                        putLogFunctions.WriteToLogFile("D> frmDataManagement btnResetLoaded_Click DELETE SoilLoadedDB nDelCount=" & nChkCount.ToString, 2)

                        ' Unchecking the reset row keeps it out of the checked-area list rebuilt
                        ' below.
                        dvRow.Checked = False

                    End If
                Next dvRow

                If Me.OleDbConnection1.State = ConnectionState.Open Then Me.OleDbConnection1.Close()

                ' Rebuilds the pipe-delimited list from the rows still checked, using SubItems(1);
                ' two checked rows "A" and "B" give "|A|B", with a leading pipe. This runs before
                ' SaveSurveyAreas and the list view refresh.
                sLoadsgblstssaid = String.Empty
                For Each dvRow In lvSurveyAreas.Items
                    If dvRow.Checked Then
                        sLoadsgblstssaid &= "|" & dvRow.SubItems(1).Text.ToString.Trim
                    End If
                Next dvRow

                SaveSurveyAreas()

                showSoilsInListView()
                Me.btnCancel.Enabled = False
            End If

            Exit Sub

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnResetLoaded_Click")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Acts only once bDDMDBLoaded is set and ddMDBDataTable exists. Filling the combo before then
    ''' does not trigger validation, though the default checkbox below is still updated.
    ''' </summary>
    Private Sub cboDBMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDBMain.SelectedIndexChanged
        Dim diaResult As DialogResult
        Dim drDatarow As DataRow
        Try
            If bDDMDBLoaded Then
                If Not (ddMDBDataTable Is Nothing) Then
                    Dim nIndex As Integer = cboDBMain.SelectedIndex
                    ' An index past the table's row count is treated as a request to browse rather
                    ' than a table row.
                    If nIndex > ddMDBDataTable.Rows.Count Then
                        diaResult = WinPstCommon.MDMsgBox("Use the Browse button to locate a Main database", "Main Database Location", MDMsgBoxStyleEnum.Msg, "", "", False)
                    ElseIf nIndex >= 0 Then

                        drDatarow = ddMDBDataTable.Rows(nIndex)
                        Dim sChosenMainDBPath As String = WinPstCommon.SafeBSlashPathEndString(Trim(CStr(drDatarow("Path")))) _
                                                                         & Trim(CStr(drDatarow("File")))

                        ' A combined path that starts with "(" is not opened; the user is told to
                        ' browse instead.
                        If sChosenMainDBPath.StartsWith("(") Then
                            diaResult = WinPstCommon.MDMsgBox("Use the Browse button to locate a Main database", "Main Database Location", MDMsgBoxStyleEnum.Msg, "", "", False)
                        Else
                            Dim sValidMain As String
                            Dim sS() As String
                            ' TestDBMain4Valid returns "OK" or a message text. On failure, the
                            ' message shown is that text followed by the directory and the file
                            ' name of the rejected path.
                            sValidMain = TestDBMain4Valid(sChosenMainDBPath, False)
                            If sValidMain <> "OK" Then
                                If Not sValidMain.StartsWith("Not") Then
                                    ReDim sS(4)
                                    sS(0) = sValidMain
                                    sS(1) = vbCrLf & vbCrLf & "Location: " & vbCrLf
                                    sS(2) = Path.GetDirectoryName(sChosenMainDBPath)
                                    sS(3) = vbCrLf & "File: " & vbCrLf
                                    sS(4) = Path.GetFileName(sChosenMainDBPath)
                                    diaResult = WinPstCommon.MDMsgBox(Join(sS, ""), "WinPst Main Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                                Else
                                    ReDim sS(4)
                                    sS(0) = sValidMain
                                    sS(1) = vbCrLf & vbCrLf & "Location: " & vbCrLf
                                    sS(2) = Path.GetDirectoryName(sChosenMainDBPath)
                                    sS(3) = vbCrLf & "File: " & vbCrLf
                                    sS(4) = Path.GetFileName(sChosenMainDBPath)
                                    diaResult = WinPstCommon.MDMsgBox(Join(sS, ""), "WinPst Main Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
                                End If

                                ' After a rejected choice the combo text goes back to the
                                ' currently loaded Main path.
                                cboDBMain.Text = sLoadMainDBPath
                            Else
                                ' The Main data is reloaded only when the path actually changes.
                                ' False makes loadMainInfo rebind the grid instead of setting it
                                ' up again.
                                If Not (sLoadMainDBPath = sChosenMainDBPath) Then
                                    sLoadMainDBPath = sChosenMainDBPath
                                    loadMainInfo(sLoadMainDBPath.ToString, False)
                                    btnChangeMainMDB.Enabled = True
                                End If
                                cboDBMain.Text = sLoadMainDBPath
                            End If
                        End If
                    End If

                End If  'Dataset is set
            End If

            ' Checks the default box when the combo text equals sDatabaseMain; this runs even when
            ' the guards above skipped the selection.
            If cboDBMain.Text = sDatabaseMain Then
                cbxDBMainDatabaseDefault.Checked = True
            Else
                cbxDBMainDatabaseDefault.Checked = False
            End If

            Exit Sub
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboDBMain_SelectedIndexChanged")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same guard and validation pattern as the Main combo, but against the DBContent
    ''' table of ddDataSet and TestDBSSURGO4Valid.
    ''' </summary>
    Private Sub cboSSURGOCached_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSSURGOCached.SelectedIndexChanged
        Dim diaResult As DialogResult
        Dim drDatarow As DataRow
        Try
            If bDDLoaded Then
                If Not (ddDataSet Is Nothing) Then
                    Dim nIndex As Integer = cboSSURGOCached.SelectedIndex
                    If nIndex > ddDataSet.Tables("DBContent").Rows.Count Then
                        diaResult = WinPstCommon.MDMsgBox("Use the Browse button to locate a SSURGO database", "SSURGO Database Location", MDMsgBoxStyleEnum.Msg, "", "", False)
                    Else

                        drDatarow = ddDataSet.Tables("DBContent").Rows(nIndex)
                        Dim sPath As String = WinPstCommon.SafeBSlashPathEndString(Trim(CStr(drDatarow("Path")))) _
                                                & Trim(CStr(drDatarow("File")))

                        If sPath.StartsWith("(") Then
                            diaResult = WinPstCommon.MDMsgBox("Use the Browse button to locate a SSURGO database", "SSURGO Database Location", MDMsgBoxStyleEnum.Msg, "", "", False)
                        Else
                            Dim sValidSSURGOStmp As String
                            Dim sS() As String
                            sValidSSURGOStmp = TestDBSSURGO4Valid(sPath)
                            If sValidSSURGOStmp <> "OK" Then
                                ' A validation message beginning with "Template" gets its own
                                ' title; any other message is shown as an error.
                                If sValidSSURGOStmp.StartsWith("Template") Then
                                    ReDim sS(4)
                                    sS(0) = sValidSSURGOStmp
                                    sS(1) = vbCrLf & vbCrLf & "Location: " & vbCrLf
                                    sS(2) = Path.GetDirectoryName(sPath)
                                    sS(3) = vbCrLf & "File: " & vbCrLf
                                    sS(4) = Path.GetFileName(sPath)
                                    diaResult = WinPstCommon.MDMsgBox(Join(sS, ""), "SSURGO Database Template", MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", False)
                                Else
                                    ReDim sS(4)
                                    sS(0) = sValidSSURGOStmp
                                    sS(1) = vbCrLf & vbCrLf & "Location: " & vbCrLf
                                    sS(2) = Path.GetDirectoryName(sPath)
                                    sS(3) = vbCrLf & "File: " & vbCrLf
                                    sS(4) = Path.GetFileName(sPath)
                                    diaResult = WinPstCommon.MDMsgBox(Join(sS, ""), "SSURGO Database Error", MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", False)
                                End If

                                ' A rejected SSURGO path leaves sLoadSSURGODBPath unchanged and
                                ' restores it as the combo text.
                                cboSSURGOCached.Text = sLoadSSURGODBPath
                            Else
                                sLoadSSURGODBPath = sPath
                                cboSSURGOCached.Text = sLoadSSURGODBPath
                                ' bTabchange is set by TabControl1_SelectedIndexChanged. The first
                                ' selection change after a tab switch keeps sLoadsgblstssaid and
                                ' clears the flag; any other change empties the list before the
                                ' refresh.
                                If bTabchange Then
                                    bTabchange = False
                                Else
                                    sLoadsgblstssaid = ""
                                End If
                                showSoilsInListView()
                            End If
                        End If
                    End If

                End If  'Dataset is set
            End If

            ' Keeps the SSURGO default checkbox in step with whether the combo shows
            ' sDatabaseSSURGO.
            If cboSSURGOCached.Text = sDatabaseSSURGO Then
                cbxDBSSURGODatabaseDefault.Checked = True
            Else
                cbxDBSSURGODatabaseDefault.Checked = False
            End If
            Exit Sub
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cboSSURGOCached_SelectedIndexChanged")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when sDBType is "MAIN". GetFileInfo returns "~"-separated fields, and exactly four
    ''' are required: the second is read as a byte count and the third as the date.
    ''' </summary>
    Private Sub formatFileInfo(ByVal sDBType As String, ByVal sDBName As String)
        Dim sFile() As String
        Dim sFileDetail As String
        Dim dbLength As Decimal
        Try
            If sDBType = "MAIN" Then
                sFileDetail = WinPstCommon.GetFileInfo(sDBName, "C", "")
                If sFileDetail <> String.Empty Then
                    sFile = sFileDetail.Split("~"c)
                    If UBound(sFile) = 3 Then
                        ' The size is divided by 1,000,000 and formatted with "###,###.00". For
                        ' example, 2500000 bytes shows "2.50 MB", and 500000 bytes shows ".50 MB"
                        ' because "#" drops the leading zero.
                        dbLength = CDec(sFile(1)) / 1000000
                        txtMDBSize.Text = dbLength.ToString("###,###.00") & " MB"
                        txtMDBDate.Text = sFile(2).ToString
                    Else
                        ' When the field count is wrong or the detail string is empty, both boxes
                        ' are cleared. A non-numeric size makes CDec throw, and the boxes keep
                        ' their old text.
                        txtMDBSize.Text = ""
                        txtMDBDate.Text = ""
                    End If
                Else
                    txtMDBSize.Text = ""
                    txtMDBDate.Text = ""
                End If
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+formatFileInfo")
        End Try
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        ' Sets the flag that the next SSURGO selection change reads and clears. Close is disabled
        ' while the Main database tab is visible.
        bTabchange = True
        If Me.tabMainDB.Visible Then
            Me.btnClose.Enabled = False
        Else
            Me.btnClose.Enabled = True
        End If
    End Sub

    Private Function loadCachedInfo(ByVal sMain As String) As Integer
        ' Delegates to modCachedGrid with this form, dsCachedData and CM, and returns the count it
        ' reports.
        Return modCachedGrid.loadCachedInfo(sMain, Me, dsCachedData, CM)
    End Function

    Private Sub loadMainInfo(ByVal sMain As String, ByVal bEnableGrid As Boolean)
        Dim iLoadedCount As Integer = 0
        Try
            ' The combo text is set first, then the file size and date are shown for the same
            ' path.
            cboDBMain.Text = sMain.ToString

            formatFileInfo("MAIN", sMain)

            ' The version text and the four dates are filled only when MSFPDVDataVersion is not
            ' empty. Escaping the slash in "MM\/dd\/yyyy" makes it a literal "/" rather than the
            ' culture's date separator.
            If MSFPDVDataVersion <> String.Empty Then
                txtDataVersion.Text = MSFPDVDataVersion.ToString.Trim
                txtPestPropDate.Text = String.Format("{0:MM\/dd\/yyyy}", MSFPDVPestPropDate)
                txtHumanToxDate.Text = String.Format("{0:MM\/dd\/yyyy}", MSFPDVHumanToxDate)
                txtFishToxDate.Text = String.Format("{0:MM\/dd\/yyyy}", MSFPDVFishToxDate)
                txtEPARegDate.Text = String.Format("{0:MM\/dd\/yyyy}", MSFPDVEPARegDate)
            End If

            ' Fills dsCachedData through modCachedGrid before the grid is bound or styled from it.
            iLoadedCount = loadCachedInfo(sMain)

            ' True sets the table styles, enables the grid and attaches the QueryCellInfo and
            ' SaveCellInfo handlers. False only rebinds the grid to the first table of
            ' dsCachedData, inside BeginUpdate and EndUpdate.
            If bEnableGrid Then
                SetDataGridTableStyles()
                EnableGrid(grdSelect, True)
                AddHandler grdSelect.Model.QueryCellInfo, AddressOf grdSelect_QueryCellInfo
                AddHandler grdSelect.Model.SaveCellInfo, AddressOf grdSelect_SaveCellInfo
            Else
                With grdSelect
                    .BeginUpdate()
                    .DataBindings.Clear()
                    .DataSource = dsCachedData.Tables(0)
                    .EndUpdate()
                    .Refresh()
                End With
            End If
            ' When records exist, moves the current cell to the first data row just below the
            ' header rows. An empty grid is left as it is.
            If grdSelect.Binder.RecordCount > 0 Then
                grdSelect.CurrentCell.MoveTo(grdSelect.Model.Rows.HeaderCount + 1, grdSelect.LeftColIndex)
            End If

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+loadMainInfo")
        End Try
    End Sub

#End Region 'Menu

#Region "Tab Maintenance"

    Private Sub SetDataGridTableStyles()
        ' Styling is done in modCachedGrid against the same grid and dataset that loadMainInfo
        ' binds.
        modCachedGrid.SetDataGridTableStyles(grdSelect, dsCachedData)
    End Sub


    Private Sub grdSelect_PrepareViewStyleInfo(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridPrepareViewStyleInfoEventArgs) Handles grdSelect.PrepareViewStyleInfo
        ' Passes the even and odd row colors so modCachedGrid can shade alternating rows.
        modCachedGrid.grdSelect_PrepareViewStyleInfo(grdSelect, e, Color_RowEven, Color_RowOdd)
    End Sub

    Private Sub grdSelect_CurrentCellActivating(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridCurrentCellActivatingEventArgs) Handles grdSelect.CurrentCellActivating
        modCachedGrid.grdSelect_CurrentCellActivating(grdSelect, e)
    End Sub

    Private Sub grdSelect_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSelect.CurrentCellChanged
        ' Passes the delete button and the CheckAll and SetCheckAllCheckBox delegates, so
        ' modCachedGrid can update them when the current cell changes.
        modCachedGrid.grdSelect_CurrentCellChanged(grdSelect, dsCachedData, btnDeleteCache, AddressOf CheckAll, AddressOf SetCheckAllCheckBox)
    End Sub

    Private Sub grdSelect_CheckBoxClick(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.Grid.GridCellClickEventArgs) Handles grdSelect.CheckBoxClick
        ' Checkbox clicks in the grid are handled entirely by modCachedGrid.
        modCachedGrid.grdSelect_CheckBoxClick(grdSelect, e)
    End Sub

#End Region 'tab maintenance

End Class
