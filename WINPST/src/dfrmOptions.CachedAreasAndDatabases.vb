Imports Syncfusion.Windows.Forms.Grid

Partial Public Class dfrmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the cached survey areas of the main database shown on this form into dsCachedData
    ''' and returns their count, or -99 when there is no data.
    ''' </summary>
    Private Function loadCachedInfo() As Integer
        ' The areas are read from sLoadMainDBPath, the main database path taken at Load, not from
        ' btnDBMainEdit.Text, so picking another main database on this form does not change which
        ' cached areas this call lists.
        Return modCachedGrid.loadCachedInfo(sLoadMainDBPath, Me, dsCachedData, CM)
    End Function

    Private Sub SetDataGridTableStyles()
        ' The module gets dsCachedData itself, so the column styles follow whatever tables that
        ' data set holds when this is called; after loadCachedInfo, those are the tables it
        ' filled.
        modCachedGrid.SetDataGridTableStyles(grdSelect, dsCachedData)
    End Sub

    ''' <summary>
    ''' This handler and grdSelect_SaveCellInfo have no Handles clause, so they run only where they
    ''' are attached with AddHandler. Both hand the module the same bColHeaderCheckValue field, so
    ''' the header check state that is read and the one that is saved go through one field.
    ''' </summary>
    Private Sub grdSelect_QueryCellInfo(ByVal sender As Object, ByVal e As GridQueryCellInfoEventArgs)
        modCachedGrid.grdSelect_QueryCellInfo(grdSelect, e, bColHeaderCheckValue)
    End Sub

    Private Sub grdSelect_SaveCellInfo(ByVal sender As Object, ByVal e As GridSaveCellInfoEventArgs)
        modCachedGrid.grdSelect_SaveCellInfo(grdSelect, e, bColHeaderCheckValue)
    End Sub

    Private Sub grdSelect_PrepareViewStyleInfo(ByVal sender As Object, ByVal e As GridPrepareViewStyleInfoEventArgs) Handles grdSelect.PrepareViewStyleInfo
        ' The two form-level row colours are passed on each repaint of a cell, so changing
        ' Color_RowEven or Color_RowOdd takes effect at the next repaint of the grid.
        modCachedGrid.grdSelect_PrepareViewStyleInfo(grdSelect, e, Color_RowEven, Color_RowOdd)
    End Sub

    Private Sub grdSelect_CurrentCellActivating(ByVal sender As Object, ByVal e As GridCurrentCellActivatingEventArgs) Handles grdSelect.CurrentCellActivating
        modCachedGrid.grdSelect_CurrentCellActivating(grdSelect, e)
    End Sub

    Private Sub grdSelect_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdSelect.CurrentCellChanged
        ' The module is given btnDeleteCache and delegates to CheckAll and SetCheckAllCheckBox, so
        ' it can act on this form's controls and call back into it without knowing the form type.
        modCachedGrid.grdSelect_CurrentCellChanged(grdSelect, dsCachedData, btnDeleteCache, AddressOf CheckAll, AddressOf SetCheckAllCheckBox)
    End Sub

    Private Sub grdSelect_CheckBoxClick(ByVal sender As Object, ByVal e As GridCellClickEventArgs) Handles grdSelect.CheckBoxClick
        modCachedGrid.grdSelect_CheckBoxClick(grdSelect, e)
    End Sub

    Private Sub grdSelect_CurrentCellKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles grdSelect.CurrentCellKeyPress
        modCachedGrid.grdSelect_CurrentCellKeyPress(grdSelect, e)
    End Sub

    ''' <summary>
    ''' Leaves the form. While changes are not saved the button reads Cancel, and the user is asked
    ''' before they are dropped.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            If mHasChanged Then
                ' Only mHasChanged decides whether the user is asked; mCurrentFormState, which the
                ' handlers below set, is not checked here. Any answer other than Yes, including
                ' closing the message box, leaves the form open with its changes.
                If MDMsgBox("Close without saving your changes?", "WIN-PST Options", MDMsgBoxStyleEnum.MsgYesNo, "", "", False) <> DialogResult.Yes Then Exit Sub
            End If
            Me.Close()
        Catch ex As Exception
            ' An exception thrown before Me.Close is only logged, so the form stays open.
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnClose_Click")
        End Try
    End Sub

#Region "Databases"
    ''' <summary>
    ''' A path other than the one shown at Load is a new main database, which Save writes to
    ''' setmaindbpath.txt.
    ''' </summary>
    Private Sub btnDBMainEdit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDBMainEdit.TextChanged
        Try
            ' sPriorDBMainEdit holds the path shown at Load. The flag is only ever set here:
            ' typing the original path back after a change leaves bMyWinpstDatabaseChanged True.
            ' This also fires when the default checkbox or the browse button sets the text.
            If btnDBMainEdit.Text <> sPriorDBMainEdit Then
                bMyWinpstDatabaseChanged = True
                mCurrentFormState = formState.StateChanged
            End If
            ' formatFileInfo runs on every text change, including one back to the prior path.
            ' "MAIN" tells it which database the text belongs to.
            formatFileInfo("MAIN", btnDBMainEdit.Text)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnDBMainEdit_TextChanged")
        End Try
    End Sub

    Private Sub btnDBSSURGOEdit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDBSSURGOEdit.TextChanged
        Try
            ' Works as the main database handler does, against sPriorDBSSURGOEdit and
            ' bMySSURGODatabaseChanged, and with "SSURGO" passed to formatFileInfo.
            If btnDBSSURGOEdit.Text <> sPriorDBSSURGOEdit Then
                bMySSURGODatabaseChanged = True
                mCurrentFormState = formState.StateChanged
            End If
            formatFileInfo("SSURGO", btnDBSSURGOEdit.Text)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnDBSSURGOEdit_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Picks a main database. One that fails TestDBMain4Valid is reported and not taken.
    ''' </summary>
    Private Sub btnDBMainEditChild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDBMainEditChild.Click
        Dim sError As String
        Try
            Dim openFileDialog1 As New OpenFileDialog()
            openFileDialog1.Title = "Locate Main database file"
            ' The dialog opens in the folder of the global sgblMainDBPath, not in the folder of
            ' the path now shown in btnDBMainEdit.
            openFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(sgblMainDBPath)
            openFileDialog1.Filter = "Access database (*.mdb)|*.mdb"
            ' Cancelling the dialog leaves the path and all change flags as they were.
            If openFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            ' Any return other than exactly "OK" is treated as an error message and shown to the
            ' user as it stands.
            sError = TestDBMain4Valid(openFileDialog1.FileName, False)
            If sError <> "OK" Then
                ' The folder and the file name are shown on separate lines. The help topic path is
                ' passed so the message box can offer the page on the main database.
                MDMsgBox(sError & vbCrLf & vbCrLf & "Location: " & vbCrLf & System.IO.Path.GetDirectoryName(openFileDialog1.FileName) & vbCrLf & _
                         "File: " & vbCrLf & System.IO.Path.GetFileName(openFileDialog1.FileName), _
                         "WinPst Main Database Error", MDMsgBoxStyleEnum.Msg, "Databases\Main_Database.htm", "", False)
            Else
                ' Setting Text raises btnDBMainEdit_TextChanged, which marks the database changed
                ' when the file differs from the one shown at Load.
                btnDBMainEdit.Text = openFileDialog1.FileName
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnDBMainEditChild_Click")
        End Try
    End Sub

    ''' <summary>
    ''' Picks a soil database. One that fails TestDBSSURGO4Valid is reported, under its own title
    ''' when it is a template, and not taken.
    ''' </summary>
    Private Sub btnDBSSURGOEditChild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDBSSURGOEditChild.Click
        Dim sError, sTitle As String
        Try
            Dim openFileDialog1 As New OpenFileDialog()
            openFileDialog1.Title = "Locate SSURGO database file"
            ' As for the main database, the dialog starts in the folder of the global
            ' sgblSSURGODBPath rather than in the folder now shown.
            openFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(sgblSSURGODBPath)
            openFileDialog1.Filter = "Access database (*.mdb)|*.mdb"
            If openFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            sError = TestDBSSURGO4Valid(openFileDialog1.FileName)
            If sError <> "OK" Then
                sTitle = "SSURGO Database Error"
                ' StartsWith is case-sensitive here, so only a message beginning "Template" gets
                ' the template title. For example, "Template database cannot be used" is shown as
                ' "SSURGO Database Template". In either case the file is not taken.
                If sError.StartsWith("Template") Then sTitle = "SSURGO Database Template"
                MDMsgBox(sError & vbCrLf & vbCrLf & "Location: " & vbCrLf & System.IO.Path.GetDirectoryName(openFileDialog1.FileName) & vbCrLf & _
                         "File: " & vbCrLf & System.IO.Path.GetFileName(openFileDialog1.FileName), _
                         sTitle, MDMsgBoxStyleEnum.Msg, "Databases\SSURGO_Database.htm", "", False)
            Else
                ' This raises btnDBSSURGOEdit_TextChanged, which sets bMySSURGODatabaseChanged
                ' when the file differs from the one shown at Load.
                btnDBSSURGOEdit.Text = openFileDialog1.FileName
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnDBSSURGOEditChild_Click")
        End Try
    End Sub

    ''' <summary>
    ''' As in Load: the default database is shown and locked, or the one loaded is shown to browse
    ''' from.
    ''' </summary>
    Private Sub cbxDBMainDatabaseDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxDBMainDatabaseDefault.CheckedChanged
        Try
            ' Each branch sets Text, which runs btnDBMainEdit_TextChanged. Unchecking always
            ' restores sLoadMainDBPath, so a file browsed before the box was checked is not kept.
            ' For example, with A loaded and B browsed, checking shows sDatabaseMain and
            ' unchecking shows A again.
            If cbxDBMainDatabaseDefault.Checked Then
                btnDBMainEdit.Enabled = False
                btnDBMainEditChild.Enabled = False
                btnDBMainEdit.Text = sDatabaseMain
            Else
                btnDBMainEdit.Enabled = True
                btnDBMainEditChild.Enabled = True
                btnDBMainEdit.Text = sLoadMainDBPath
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxDBMainDatabaseDefault_CheckedChanged")
        End Try
    End Sub

    Private Sub cbxDBSSURGODatabaseDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxDBSSURGODatabaseDefault.CheckedChanged
        Try
            ' Mirrors the main database checkbox, restoring sLoadSSURGODBPath on uncheck, so a
            ' browsed SSURGO file is likewise lost when the default is ticked and then cleared.
            If cbxDBSSURGODatabaseDefault.Checked Then
                btnDBSSURGOEdit.Enabled = False
                btnDBSSURGOEditChild.Enabled = False
                btnDBSSURGOEdit.Text = sDatabaseSSURGO
            Else
                btnDBSSURGOEdit.Enabled = True
                btnDBSSURGOEditChild.Enabled = True
                btnDBSSURGOEdit.Text = sLoadSSURGODBPath
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxDBSSURGODatabaseDefault_CheckedChanged")
        End Try
    End Sub
#End Region

#Region "Locations"
    ''' <summary>
    ''' As in Load: the default folder locks the path. UserOptions.xml keeps "Y" or "N".
    ''' </summary>
    Private Sub cbxLocReports_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxLocReports.CheckedChanged
        Try
            ' The path box and its browse button are enabled exactly when the default folder is
            ' not used.
            btnLocReportsEdit.Enabled = Not cbxLocReports.Checked
            btnLocReportsEditChild.Enabled = Not cbxLocReports.Checked
            ' Unlike SetToolTipTime, there is no check that dsOptionsChanges has a table. If it is
            ' empty, this indexing throws after the controls were already toggled, and the catch
            ' only logs it.
            dsOptionsChanges.Tables(0).Rows(0).Item("LocUseDefReports") = If(cbxLocReports.Checked, "Y", "N")
            ' Location changes set no area flag of their own, as the tooltip and colour handlers
            ' do; they mark only the form state.
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxLocReports_CheckedChanged")
        End Try
    End Sub

    Private Sub cbxLocExports_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxLocExports.CheckedChanged
        Try
            btnLocExportsEdit.Enabled = Not cbxLocExports.Checked
            btnLocExportsEditChild.Enabled = Not cbxLocExports.Checked
            dsOptionsChanges.Tables(0).Rows(0).Item("LocUseDefExports") = If(cbxLocExports.Checked, "Y", "N")
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxLocExports_CheckedChanged")
        End Try
    End Sub

    Private Sub btnLocReportsEditChild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLocReportsEditChild.Click
        ' The current box text becomes the browser's selected folder. The handler passed here is
        ' the only way the chosen path comes back to the form.
        BrowseFolder(btnLocReportsEdit.Text, "Locate Reports Folder", AddressOf btnLocReportsEditChild_Browsed)
    End Sub

    Private Sub btnLocExportsEditChild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLocExportsEditChild.Click
        BrowseFolder(btnLocExportsEdit.Text, "Locate Exports Folder", AddressOf btnLocExportsEditChild_Browsed)
    End Sub

    Private Sub btnLocReportsEditChild_Browsed(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.FolderBrowserCallbackEventArgs)
        Try
            ' The box and the LocDefReportsPath column get the same e.Path, so the path shown and
            ' the path stored in the change set stay equal.
            btnLocReportsEdit.Text = e.Path
            dsOptionsChanges.Tables(0).Rows(0).Item("LocDefReportsPath") = e.Path
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnLocReportsEditChild_Browsed")
        End Try
    End Sub

    Private Sub btnLocExportsEditChild_Browsed(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.FolderBrowserCallbackEventArgs)
        Try
            ' Same as the Reports callback, storing the path under LocDefExportsPath.
            btnLocExportsEdit.Text = e.Path
            dsOptionsChanges.Tables(0).Rows(0).Item("LocDefExportsPath") = e.Path
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnLocExportsEditChild_Browsed")
        End Try
    End Sub

    ''' <summary>
    ''' Shows a folder browser styled as FolderBrowser1, starting at sFolder. The folder chosen
    ''' reaches the form only through browsed.
    ''' </summary>
    Private Sub BrowseFolder(ByVal sFolder As String, ByVal sDescription As String, ByVal browsed As Syncfusion.Windows.Forms.FolderBrowserCallbackEventHandler)
        Try
            ' A new browser is built on each call, so the handler added below is attached only to
            ' this instance and does not pile up across browses.
            Dim f As New Syncfusion.Windows.Forms.FolderBrowser
            AddHandler f.FolderBrowserCallback, browsed
            ' FolderBrowser1 serves only as a template here: its style and start location are
            ' copied so that every browser looks and starts alike.
            f.Style = FolderBrowser1.Style
            f.StartLocation = FolderBrowser1.StartLocation
            f.Description = sDescription
            f.SelectLocation = sFolder
            ' The dialog is modal with this form as owner, so the form cannot be edited while a
            ' folder is being chosen.
            f.ShowDialog(Me)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+BrowseFolder")
        End Try
    End Sub

    ''' <summary>
    ''' As in Load: the default page is shown and locked, or the user's own page is shown to edit.
    ''' </summary>
    Private Sub cbxLocWebpage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxLocWebpage.CheckedChanged
        Try
            If cbxLocWebpage.Checked Then
                ' The web page table keeps "Yes" or "No", unlike the "Y" or "N" of the options
                ' row.
                dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULTUSE") = "Yes"
                txtLocWebpage.Enabled = False
                ' Setting Text runs txtLocWebpage_TextChanged. Because the box is already checked
                ' by then, that handler skips writing, so the default URL never overwrites the
                ' user's PWURL.
                txtLocWebpage.Text = dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULT").ToString
            Else
                dsPstUpdChanges.Tables("PstWebPageDefault").Rows(0).Item("PWURLDEFAULTUSE") = "No"
                txtLocWebpage.Enabled = True
                ' Here the TextChanged handler does run and writes PWURL back to itself, so the
                ' user's own page is kept unchanged.
                txtLocWebpage.Text = dsPstUpdChanges.Tables("PstWebPage").Rows(0).Item("PWURL").ToString
            End If
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxLocWebpage_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' The text is the user's own page only while the default is not used.
    ''' </summary>
    Private Sub txtLocWebpage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLocWebpage.TextChanged
        Try
            ' Without this check, showing the default URL while the box is checked would be saved
            ' as the user's own page.
            If Not cbxLocWebpage.Checked Then
                dsPstUpdChanges.Tables("PstWebPage").Rows(0).Item("PWURL") = txtLocWebpage.Text
                mCurrentFormState = formState.StateChanged
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+txtLocWebpage_TextChanged")
        End Try
    End Sub
#End Region

#Region "ToolTips"
    ''' <summary>
    ''' As in Load: the timings are open only while the tooltips are shown.
    ''' </summary>
    Private Sub cbxGridColumnHeaders_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxGridColumnHeaders.CheckedChanged
        Try
            ' The two timing boxes are enabled exactly when tooltips of that kind are shown.
            txtGridColumnHeadersPopup.Enabled = cbxGridColumnHeaders.Checked
            txtGridColumnHeadersRVisible.Enabled = cbxGridColumnHeaders.Checked
            dsOptionsChanges.Tables(0).Rows(0).Item("TTGridColumnHeadersShow") = If(cbxGridColumnHeaders.Checked, "Y", "N")
            ' All four tooltip settings share bMyToolTipsChanged, so any one of them marks the
            ' tooltips as changed.
            bMyToolTipsChanged = True
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxGridColumnHeaders_CheckedChanged")
        End Try
    End Sub

    Private Sub cbxOtherControls_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxOtherControls.CheckedChanged
        Try
            txtOtherControlsPopup.Enabled = cbxOtherControls.Checked
            txtOtherControlsRVisible.Enabled = cbxOtherControls.Checked
            dsOptionsChanges.Tables(0).Rows(0).Item("TTOtherControlsShow") = If(cbxOtherControls.Checked, "Y", "N")
            bMyToolTipsChanged = True
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+cbxOtherControls_CheckedChanged")
        End Try
    End Sub

    Private Sub txtGridColumnHeadersPopup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridColumnHeadersPopup.TextChanged
        ' All four timing boxes go through SetToolTipTime with the column that matches them, so
        ' the boxes and the options row follow one rule.
        SetToolTipTime(txtGridColumnHeadersPopup, "TTGridColumnHeadersPopup")
    End Sub

    Private Sub txtGridColumnHeadersRVisible_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGridColumnHeadersRVisible.TextChanged
        SetToolTipTime(txtGridColumnHeadersRVisible, "TTGridColumnHeadersRVisible")
    End Sub

    Private Sub txtOtherControlsPopup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherControlsPopup.TextChanged
        SetToolTipTime(txtOtherControlsPopup, "TTOtherControlsPopup")
    End Sub

    Private Sub txtOtherControlsRVisible_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOtherControlsRVisible.TextChanged
        SetToolTipTime(txtOtherControlsRVisible, "TTOtherControlsRVisible")
    End Sub

    ''' <summary>
    ''' Keeps a timing in whole seconds under sColumn, as UserOptions.xml holds it. The designer
    ''' fills the boxes before Load seeds the change set, and those values are not changes.
    ''' </summary>
    Private Sub SetToolTipTime(ByVal txtTime As Syncfusion.Windows.Forms.Tools.IntegerTextBox, ByVal sColumn As String)
        Try
            ' Once a table exists, row 0 is assumed to exist as well. IntegerValue stores a whole
            ' number, so no parsing of the box text is needed.
            If dsOptionsChanges.Tables.Count > 0 Then
                dsOptionsChanges.Tables(0).Rows(0).Item(sColumn) = txtTime.IntegerValue
                bMyToolTipsChanged = True
                mCurrentFormState = formState.StateChanged
            End If
        Catch ex As Exception
            ' The log source is built from the control name, so it reads like the handler's own
            ' name. For example, txtGridColumnHeadersPopup is logged as
            ' "+txtGridColumnHeadersPopup_TextChanged".
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+" & txtTime.Name & "_TextChanged")
        End Try
    End Sub
#End Region

#Region "Colors"
    Private Sub btnSoilsColor1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSoilsColor1.Click
        ' The flag is passed ByRef, so the helper sets the form's own field. The three soil colour
        ' buttons share bMySoilsColorsChanged, and the three DM buttons share bMyDMColorsChanged.
        ChooseCustomColor(txtSoilsColor1, cboSoilsColorName1, "ColorsSoilsColor1", bMySoilsColorsChanged)
    End Sub

    Private Sub btnSoilsColor2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSoilsColor2.Click
        ChooseCustomColor(txtSoilsColor2, cboSoilsColorName2, "ColorsSoilsColor2", bMySoilsColorsChanged)
    End Sub

    Private Sub btnSoilsColorText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSoilsColorText.Click
        ChooseCustomColor(txtSoilsColorText, cboSoilsColorText, "ColorsSoilsColorText", bMySoilsColorsChanged)
    End Sub

    Private Sub btnDMColor1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDMColor1.Click
        ChooseCustomColor(txtDMColor1, cboDMColorName1, "ColorsDMColor1", bMyDMColorsChanged)
    End Sub

    Private Sub btnDMColor2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDMColor2.Click
        ChooseCustomColor(txtDMColor2, cboDMColorName2, "ColorsDMColor2", bMyDMColorsChanged)
    End Sub

    Private Sub btnDMColorText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDMColorText.Click
        ChooseCustomColor(txtDMColorText, cboDMColorText, "ColorsDMColorText", bMyDMColorsChanged)
    End Sub

    Private Sub cboSoilsColorName1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSoilsColorName1.SelectedIndexChanged
        ' Changing the name in a combo goes through ChooseNamedColor with the same text box,
        ' column and flag as the matching Color button, so the two paths update the same setting.
        ChooseNamedColor(txtSoilsColor1, cboSoilsColorName1, "ColorsSoilsColor1", bMySoilsColorsChanged)
    End Sub

    Private Sub cboSoilsColorName2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSoilsColorName2.SelectedIndexChanged
        ChooseNamedColor(txtSoilsColor2, cboSoilsColorName2, "ColorsSoilsColor2", bMySoilsColorsChanged)
    End Sub

    Private Sub cboSoilsColorText_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSoilsColorText.SelectedIndexChanged
        ChooseNamedColor(txtSoilsColorText, cboSoilsColorText, "ColorsSoilsColorText", bMySoilsColorsChanged)
    End Sub

    Private Sub cboDMColorName1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDMColorName1.SelectedIndexChanged
        ChooseNamedColor(txtDMColor1, cboDMColorName1, "ColorsDMColor1", bMyDMColorsChanged)
    End Sub

    Private Sub cboDMColorName2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDMColorName2.SelectedIndexChanged
        ChooseNamedColor(txtDMColor2, cboDMColorName2, "ColorsDMColor2", bMyDMColorsChanged)
    End Sub

    Private Sub cboDMColorText_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDMColorText.SelectedIndexChanged
        ChooseNamedColor(txtDMColorText, cboDMColorText, "ColorsDMColorText", bMyDMColorsChanged)
    End Sub

    ''' <summary>
    ''' A colour chosen in ColorDialog1 is shown in txtColor, named "Custom" in cboName and kept
    ''' under sColumn as its ARGB number, which Load reads back for "Custom".
    ''' </summary>
    Private Sub ChooseCustomColor(ByVal txtColor As TextBox, ByVal cboName As ComboBox, ByVal sColumn As String, ByRef bChanged As Boolean)
        Try
            ' The dialog opens on the colour the text box is showing now.
            ColorDialog1.Color = txtColor.BackColor
            If ColorDialog1.ShowDialog() = DialogResult.OK Then
                ' If "Custom" was not already selected, this raises the combo's
                ' SelectedIndexChanged. ChooseNamedColor then leaves the colour and the column
                ' alone for "Custom" and only marks the change, before the lines below store the
                ' chosen colour.
                cboName.SelectedItem = "Custom"
                txtColor.BackColor = ColorDialog1.Color
                ' ToArgb gives a signed 32-bit number; for example, opaque pure red (alpha 255,
                ' red 255) is stored as "-65536".
                dsOptionsChanges.Tables(0).Rows(0).Item(sColumn) = ColorDialog1.Color.ToArgb.ToString
                bChanged = True
                mCurrentFormState = formState.StateChanged
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+ChooseCustomColor")
        End Try
    End Sub

    ''' <summary>
    ''' As in Load: a named colour is shown by FromName and kept under sColumn by name. "Custom"
    ''' keeps the colour the Color button chose.
    ''' </summary>
    Private Sub ChooseNamedColor(ByVal txtColor As TextBox, ByVal cboName As ComboBox, ByVal sColumn As String, ByRef bChanged As Boolean)
        Try
            ' Only a real colour name is shown and stored. For example, choosing "Blue" paints the
            ' box blue and stores "Blue". "Custom" keeps whatever ARGB number is already stored.
            If CStr(cboName.SelectedItem) <> "Custom" Then
                txtColor.BackColor = System.Drawing.Color.FromName(CStr(cboName.SelectedItem))
                dsOptionsChanges.Tables(0).Rows(0).Item(sColumn) = CStr(cboName.SelectedItem)
            End If
            ' The change is marked for every selection, including "Custom" and the selection that
            ' ChooseCustomColor makes, even though nothing is stored in those cases.
            bChanged = True
            mCurrentFormState = formState.StateChanged
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+ChooseNamedColor")
        End Try
    End Sub
#End Region
End Class
