' Handles the control events of the main query form. Tab clicks set the status bar and prepare
' each tab, loading the AI grid and the product-type combo only while their grids are empty. The
' radio buttons switch the AI, product and soil grids between a "contains" filter and a "begins
' with" locate, and store the rainfall choice in the database. Closing checks the exclusion
' percentage and writes the user options to XML. Resizing lays out the saved-job grids, and mouse
' moves set tooltips. The handlers share form-level and global state such as sgblRain,
' gblSyncProductAIs, l_size, m_frmQUE and dsOptionSettings.
Option Strict Off
Option Explicit On
Imports System.Convert
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Drawing
Imports Microsoft.Win32
Imports System.ComponentModel
Imports Syncfusion.Windows.Forms.Grid
Imports System.Windows.Forms
Imports Syncfusion.Windows.Forms.ButtonAdv
Imports Syncfusion.Windows.Forms.Tools
Imports System.Linq

Imports System.IO.IsolatedStorage
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal

Imports System.Diagnostics.FileVersionInfo

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Every tab click first calls UpdateDatabase and enables Add and Remove. It then picks a
    ''' status message and runs the preparation for the selected tab; only the Interactions case
    ''' turns the two buttons off again.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click

        Try
            Cursor.Current = Cursors.WaitCursor
            UpdateDatabase()
            btnAdd.Enabled = True
            btnRemove.Enabled = True

            ' When newer pesticide data is flagged, the Soils tab shows the update warning only on
            ' its first visit. MSFPUSoilsTabCnt goes from 0 to 1, so the second Soils visit shows
            ' "Ready ..." instead. Every other tab shows the warning on each click.
            If modScreenFunctions.MSFPUNewer Then

                ' This test trims the tab caption, while the Select Case below compares the
                ' caption exactly as written.
                If TabControl1.SelectedTab.Text.Trim = "Soils" Then
                    If modScreenFunctions.MSFPUSoilsTabCnt = 0 Then
                        WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, ("Updated Pesticide data is available from the FENNERIO WIN-PST web site.").ToString)
                        modScreenFunctions.MSFPUSoilsTabCnt = modScreenFunctions.MSFPUSoilsTabCnt + 1
                    Else
                        WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeStandard, ("Ready ..."))
                    End If
                Else
                    WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, ("Updated Pesticide data is available from the FENNERIO WIN-PST web site.").ToString)
                End If
            Else
                WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeStandard, ("Ready ..."))
            End If

            ' Cases match the tab captions literally, so renaming a tab in the designer silently
            ' skips its preparation. The "Hold" tab has no preparation.
            Select Case TabControl1.SelectedTab.Text
                Case "Soils"
                    ' Puts the find-field combo back on its first entry and gives focus to the
                    ' search box. The combo must hold at least one item, otherwise setting index 0
                    ' throws and the exception is only logged.
                    cboFindSoils.SelectedIndex = 0
                    txtSoilsContains.Focus()

                Case "AIs"
                    ' The AI grid is loaded lazily: FillAIGrid runs only while the grid shows no
                    ' rows, so later visits keep the rows already loaded. The loading message is
                    ' set before the fill, so it is visible while the fill runs.
                    If grdAIs.VisibleRowCount < 1 Then
                        If modScreenFunctions.MSFPUNewer Then
                            WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, ("Updated Pesticide data is available from the FENNERIO WIN-PST web site.").ToString)
                            'Fill grid with updated data
                        Else
                            WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, ("Loading Active Ingredients data, please wait ..."))
                        End If
                        FillAIGrid()
                    End If
                    cboFindAI.SelectedIndex = 0
                    txtAIsContains.Focus()

                    ' Replaces the loading message once the fill has finished, using the same
                    ' newer-data rule as above.
                    If modScreenFunctions.MSFPUNewer Then
                        WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeWarning, ("Updated Pesticide data is available from the FENNERIO WIN-PST web site.").ToString)
                    Else
                        WinPstCommon.StatusBarMessage(Me, mnNotify, MessageTypes.TypeStandard, ("Ready ..."))
                    End If

                Case "Products"
                    ' The product-type combo is built only while the product grid is still empty,
                    ' and then preselects the entry starting with "All". If no entry matches,
                    ' FindString returns -1 and the combo is left with no selection.
                    If grdProducts.VisibleRowCount < 1 Then
                        FillProdTypeCombo()
                        cboProdType.SelectedIndex = cboProdType.FindString("All")
                    End If
                    cboFindProducts.SelectedIndex = 0
                    txtProductsContains.Focus()
                    'Added gblSyncProductAIs in Case user remove THEN re-adds product 
                    'without using the Synch button
                    gblSyncProductAIs = True

                Case "Scenarios"
                    ' Unlike the AI and product grids, the saved-job grids are rebuilt on every
                    ' visit to this tab.
                    BuildSavedJobTab()

                Case "Interactions"
                    ' Add and Remove were enabled at the top of this handler; only this tab turns
                    ' them off.
                    btnAdd.Enabled = False
                    btnRemove.Enabled = False

                Case "Hold"
            End Select

            Cursor.Current = Cursors.Default

        Catch ex As Exception
            ' Errors are written to the log file, tagged with the form name and handler, and are
            ' not shown to the user.
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+TabControl1_Click")
        End Try

    End Sub

    ''' <summary>
    ''' Shared, so it can be called without a form reference; it always works on the single instance
    ''' held in m_frmQUE. The job, chemical and soil grids are filled first, and the combos and
    ''' selection reset run after them. ResizeControls runs last so the two lower grids are sized
    ''' from the current job grid height.
    ''' </summary>
    Public Shared Sub BuildSavedJobTab()
        Try
            ' Mono's DataGrid, filled before its tab was first shown, shows no rows even later; the
            ' tab is built on its first visit.
            If Not m_frmQUE.grdSavedJobs.IsHandleCreated Then Exit Sub
            m_frmQUE.FillSavedJob()
            m_frmQUE.FillJobChems()
            m_frmQUE.FillJobSoils()
            m_frmQUE.BuildSavedTabCombos()
            m_frmQUE.resetSavedJobSelection()
            m_frmQUE.ResizeControls()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "frmQUE+BuildSavedJobTab")
        End Try
    End Sub

    ''' <summary>
    ''' Before the form closes, the exclusion percentage is kept only if it is numeric and its CInt
    ''' value lies strictly between 0 and 100; otherwise the box is cleared. For example, "50" is
    ''' kept and "100" or "abc" becomes empty. "12.7" is kept as typed because CInt gives 13, while
    ''' "99.6" is cleared because CInt rounds it to 100.
    ''' </summary>
    Private Sub frmQUE_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim sRetMessage As String
        Dim iVal As Integer
        Dim sUserOptionsFilePath As String
        Try
            If txtExcludePCT_COMP.Text.Length > 0 Then
                If IsNumeric(txtExcludePCT_COMP.Text) Then
                    ' A numeric string too large for Integer, such as "1e10", makes CInt throw.
                    ' The catch below then logs the error, and the options file is not written.
                    iVal = CInt(txtExcludePCT_COMP.Text)
                    ' The empty Then branch leaves values in the range 1 to 99 unchanged.
                    If iVal > 0 And iVal < 100 Then
                    Else
                        txtExcludePCT_COMP.Text = ""
                    End If
                Else
                    txtExcludePCT_COMP.Text = ""
                End If
            End If

            ' Stores the trimmed text in the first row of the first options table, so that row
            ' must already exist. An empty box is stored as an empty string.
            dsOptionSettings.Tables(0).Rows(0).Item("ExcludePCTComp") = txtExcludePCT_COMP.Text.Trim.ToString

            ' The options file sits in the application startup folder and is rewritten from the
            ' whole dsOptionSettings dataset on every close.
            sUserOptionsFilePath = WinPstCommon.SafeBSlashPathEndString(Application.StartupPath.ToString) & _
                                                               "UserOptions.xml".Trim.ToString
            sRetMessage = WinPstCommon.PutXMLData(sUserOptionsFilePath, dsOptionSettings, "")

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmQUE_Closing")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the current sgblRain value to SiteOptions. The UPDATE has no WHERE clause, so every
    ''' row in the table gets the value, and any value other than "HIGH" is stored as 'LOW'. The
    ''' connection is opened when closed and is left open afterwards.
    ''' </summary>
    Private Sub SaveRainIrrValue()
        'Update the record in the database to change RAIN IRR
        Dim UpdateIrrCommand As New OleDb.OleDbCommand
        Try
            If OleDbConnection1.State = ConnectionState.Closed Then
                OleDbConnection1.Open()
            End If

            With UpdateIrrCommand
                .Connection = OleDbConnection1
                If sgblRain = "HIGH" Then
                    .CommandText = "Update SiteOptions  Set  SiteRainFall  =  'HIGH' "
                Else
                    .CommandText = "Update SiteOptions  Set  SiteRainFall  =  'LOW' "
                End If
                .ExecuteNonQuery()
            End With

            ' After the database write, the interaction window is refreshed and its XML file
            ' regenerated, so both reflect the new rainfall setting.
            Dim que As frmQUE = GetInstance()
            que.UpdateInteractionWindow()
            que.xxInteractions.CreateXMLFile()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+SaveRainIrrValue")
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both buttons of the pair when the selection moves, so the Checked
    ''' test makes only the newly checked button save. The Visible test keeps changes made while the
    ''' form is hidden, such as during setup, from writing to the database.
    ''' </summary>
    Private Sub rdoRainIsLow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoRainIsLow.CheckedChanged
        Try
            If Me.Visible = True And rdoRainIsLow.Checked = True Then
                sgblRain = "LOW"
                SaveRainIrrValue()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoRainIsLow_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the low-rainfall handler: one database write per switch, and only while the form
    ''' is visible.
    ''' </summary>
    Private Sub rdoRainIsHigh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoRainIsHigh.CheckedChanged
        Try
            If Me.Visible = True And rdoRainIsHigh.Checked = True Then
                sgblRain = "HIGH"
                SaveRainIrrValue()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoRainIsHigh_CheckedChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Switching to "contains" mode clears the filter message and filters the AI grid right away.
    ''' This handler, like the product and soil "contains" handlers, has no Visible check, so it
    ''' also runs while the form is hidden.
    ''' </summary>
    Private Sub rdoAIContains_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAIContains.CheckedChanged
        Try
            lblFilterMsg.Text = ""
            If rdoAIContains.Checked = True Then
                grpFilterAI.Text = "Locate Records Where:"
                FilterAIsGrid()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoAIContains_CheckedChanged")
        End Try

    End Sub
    Private Sub rdoProductContains_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoProductContains.CheckedChanged
        Try
            If rdoProductContains.Checked = True Then
                grpFilterProducts.Text = "Show Records Where:"
                FilterProductsGrid()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoProductContains_CheckedChanged")
        End Try
    End Sub
    Private Sub rdoSoilContains_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSoilContains.CheckedChanged
        Try

            If rdoSoilContains.Checked Then
                grpFilterSoils.Text = "Show Records Where:"
                FilterSoilsGrid()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoSoilContains_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' "Begins with" mode first puts back the base AIFilter on the grid's view, dropping any text
    ''' filter applied in "contains" mode. Then PCCode searches still filter the grid, while every
    ''' other field just moves to the first matching row. DataSource is used late-bound as a
    ''' DataView, which Option Strict Off allows.
    ''' </summary>
    Private Sub rdoAIBeginsWith_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAIBeginsWith.CheckedChanged
        Try
            If Me.Visible = True And rdoAIBeginsWith.Checked Then
                grpFilterAI.Text = "Locate Records Where:"
                grdAIs.DataSource.RowFilter = AIFilter
                grdAIs.FollowView()
                'If locating PCCode then Filter grid Else locate first matching record
                If cboFindAI.Text = "PCCode" Then FilterAIsGrid() Else LocateAIsRow()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoAIBeginsWith_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for products: the base ProductFilter is restored, then "EPA Reg No" filters and
    ''' any other field locates the first matching row.
    ''' </summary>
    Private Sub rdoProductBeginsWith_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoProductBeginsWith.CheckedChanged
        Try
            If Me.Visible = True And rdoProductBeginsWith.Checked Then
                grpFilterProducts.Text = "Locate Records Where:"
                grdProducts.DataSource.RowFilter = ProductFilter
                grdProducts.FollowView()

                'If locating EPA Reg No then Filter grid Else locate first matching record
                If cboFindProducts.Text = "EPA Reg No" Then FilterProductsGrid() Else LocateProductsRow()
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoProductBeginsWith_CheckedChanged")
        End Try
    End Sub

    ''' <summary>
    ''' For soils the base filter is SoilFilter followed by SoilPCTFilter. MUSYM searches filter,
    ''' and other fields refresh the grid before locating the first match.
    ''' </summary>
    Private Sub rdoSoilBeginsWith_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSoilBeginsWith.CheckedChanged

        Try
            If Me.Visible = True And rdoSoilBeginsWith.Checked Then
                grpFilterSoils.Text = "Locate Records Where:"
                grdQUESoil.DataSource.RowFilter = SoilFilter & SoilPCTFilter
                grdQUESoil.FollowView()
                'If locating MUSYM then Filter grid Else locate first matching record
                If cboFindSoils.Text = "MUSYM" Then
                    FilterSoilsGrid()
                Else
                    grdQUESoil.Refresh()
                    LocateSoilsRow()
                End If
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+rdoSoilBeginsWith_CheckedChanged")
        End Try
    End Sub
    ''' <summary>
    ''' Each list view's column click is handed to the shared sort helper, which receives the list
    ''' and the clicked column.
    ''' </summary>
    Private Sub lvSoils_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvSoils.ColumnClick
        Try
            modScreenFunctions.SortListViewOnClick(Me.lvSoils, e)

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+lvSoils_ColumnClick")
        End Try
    End Sub

    Private Sub lvChemicals_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvChemicals.ColumnClick
        Try
            modScreenFunctions.SortListViewOnClick(Me.lvChemicals, e)

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+lvChemicals_ColumnClick")
        End Try
    End Sub

    Private Sub lstvwInteractions_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstvwInteractions.ColumnClick
        Try
            modScreenFunctions.SortListViewOnClick(Me.lstvwInteractions, e)

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+lstvwInteractions_ColumnClick")
        End Try
    End Sub

    ''' <summary>
    ''' Skipped while minimized so the grids are not sized from a collapsed height. l_size is half
    ''' the job grid height less 5, rounded by CLng. For example, height 305 gives 150, so the soils
    ''' grid is 162 high, the chemicals grid is 166 high, and its top is 189 below the job grid's
    ''' top. CLng rounds halves to even, so a height of 202 gives 98.5, which rounds to 98.
    ''' </summary>
    Private Sub ResizeControls()
        Try

            If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
            l_size = CLng((grdSavedJobs.Height - 5) / 2)
            grdSavedSoils.Height = l_size + 12
            grdSavedChems.Height = l_size + 16
            grdSavedChems.Top = grdSavedJobs.Top + l_size + 39
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+ResizeControls")
        End Try
    End Sub
    ''' <summary>
    ''' Layout is recomputed on every resize event.
    ''' </summary>
    Private Sub frmQUE_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            Call ResizeControls()
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmQUE_Resize")
        End Try
    End Sub

    ''' <summary>
    ''' When the pointer is over a JobName cell, the tooltip shows that row's full job name; other
    ''' cells clear it, and headers or blank areas leave it unchanged. Column indexes are compared
    ''' as strings. The grid row number is used directly as an index into dvSavedJobs, so the grid
    ''' must display that view in the same order.
    ''' </summary>
    Private Sub grdSavedJobs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdSavedJobs.MouseMove
        Dim hti As DataGrid.HitTestInfo = grdSavedJobs.HitTest(e.X, e.Y)
        Dim aryHeaderNames(2) As String
        Dim ColValue As String
        Dim ColNoStr As String
        Dim RowNoLng As Long
        Dim NameOfDataColumn As String
        Dim dcRow As DataColumn
        Dim drv As DataRowView
        Dim dvSortView As DataView
        Dim sToolTip As String

        Try

            ColValue = "" : sToolTip = ""

            ColNoStr = (modScreenFunctions.GridColIndex(("JobName"), grdSavedJobs)).ToString
            NameOfDataColumn = hti.Column.ToString   'Name of Data Table Column
            RowNoLng = hti.Row                      'Row Number of the Grid

            If hti.Type = DataGrid.HitTestType.Cell Then
                If NameOfDataColumn = ColNoStr Then

                    dvSortView = Me.dvSavedJobs
                    drv = dvSortView.Item(RowNoLng)

                    For Each dcRow In dvSortView.Table.Columns
                        If dcRow.ColumnName = ("JobName") Then sToolTip = drv.Row(dcRow).ToString
                    Next

                    frmQueToolTip.SetToolTip(grdSavedJobs, sToolTip)

                Else
                    frmQueToolTip.SetToolTip(grdSavedJobs, "")
                End If
            End If

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdSavedJobs_MouseMove")
        End Try
    End Sub

    ''' <summary>
    ''' Each move of the current cell passes the soil grid and its current data row to the ratings
    ''' routine.
    ''' </summary>
    Private Sub grdQUESoil_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdQUESoil.CurrentCellChanged
        Dim dg As DataGrid
        Dim dr As DataRow
        Try
            dg = grdQUESoil
            dr = GetTableCurRow(grdQUESoil)
            Call Ratings.SoilRatings(dg, dr)

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdQUESoil_CurrentCellChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Product management is resynchronised on cell changes, on text changes, and at the end of
    ''' every mouse move over the product grid.
    ''' </summary>
    Private Sub grdProducts_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProducts.CurrentCellChanged
        Try
            Call syncProductManagement()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdProducts_CurrentCellChanged")
        End Try
    End Sub

    Private Sub grdProducts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProducts.TextChanged
        Try
            Call syncProductManagement()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdProducts_TextChanged")
        End Try
    End Sub

    ''' <summary>
    ''' Sets tooltips in two stages. Header tooltips come from the "ProductsGrid" table in dsTTips.
    ''' Cell tooltips for APP_AREA, APP_METH and APP_RATE expand the value through GetAppTT, with
    ''' type letter "A", "M" or "R". For example, an APP_AREA value "B" shows "B = " followed by
    ''' GetAppTT("b", "A"); the value is lower-cased for the lookup but shown as stored.
    ''' </summary>
    Private Sub grdProducts_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdProducts.MouseMove
        Dim hti As DataGrid.HitTestInfo
        hti = grdProducts.HitTest(e.X, e.Y)
        Dim RowNoLng As Long
        Dim NameOfDataColumn As String
        Dim dcRow As DataColumn
        Dim drv As DataRowView
        Dim dvSortView As DataView

        Dim sAppAreaToolTip As String
        Dim sAppMethToolTip As String
        Dim sAppRateToolTip As String

        Dim sAppArea As String
        Dim sAppMeth As String
        Dim sAppRate As String

        Dim colNumAppArea As String

        Dim colNumAppMeth As String

        Dim colNumAppRate As String

        Dim TargColMapName As DataGridColumnStyle
        Dim TargGridTS As DataGridTableStyle
        Dim TTipRow As System.Data.DataRow

        Try

            ' TOOLTIPS ON GRID COLUMN HEADERS
            If bShowTTipsOnGridHeaders Then
                ' The hit column indexes the column styles of the first table style, so that style
                ' must be the one the grid displays.
                If hti.Type = DataGrid.HitTestType.ColumnHeader Then
                    TargGridTS = Me.grdProducts.TableStyles(0)
                    TargColMapName = TargGridTS.GridColumnStyles(hti.Column)

                    If dsTTips.Tables.Count > 0 Then
                        For Each TTipRow In dsTTips.Tables("ProductsGrid").Rows
                            ' Mapping names match case-insensitively, and only rows whose
                            ' PGColVisible is "y" set a tooltip. If no row matches, the previous
                            ' tooltip stays in place.
                            If TargColMapName.MappingName.ToLower = TTipRow("PGColMapName").ToString.ToLower Then
                                If TTipRow("PGColVisible").ToString.ToLower = "y" Then
                                    frmQueToolTip.SetToolTip(Me.grdProducts, TTipRow("PGColTTip").ToString)
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            ' TOOLTIPS ON GRID VALUES (APP_AREA,APP_METH,APP_RATE)
            sAppArea = String.Empty
            sAppAreaToolTip = ""

            sAppMeth = String.Empty
            sAppMethToolTip = ""

            sAppRate = String.Empty
            sAppRateToolTip = ""

            colNumAppArea = (modScreenFunctions.GridColIndex(("APP_AREA"), Me.grdProducts)).ToString
            colNumAppMeth = (modScreenFunctions.GridColIndex(("APP_METH"), Me.grdProducts)).ToString
            colNumAppRate = (modScreenFunctions.GridColIndex(("APP_RATE"), Me.grdProducts)).ToString

            NameOfDataColumn = hti.Column.ToString   'Name of Data Table Column
            RowNoLng = hti.Row                      'Row Number of the Grid

            ' Only cell hits reach this stage. A cell in any other column clears the tooltip,
            ' while header hits keep the tooltip set above.
            If hti.Type = DataGrid.HitTestType.Cell Then

                If NameOfDataColumn = colNumAppArea Then

                    dvSortView = Me.dvProducts
                    drv = dvSortView.Item(RowNoLng)

                    For Each dcRow In dvSortView.Table.Columns
                        If dcRow.ColumnName.ToLower = ("app_area") Then

                            System.Windows.Forms.Application.DoEvents()
                            sAppArea = drv.Row(dcRow).ToString
                            Exit For
                        End If
                    Next

                    ' An empty value, including DBNull whose ToString is empty, clears the tooltip
                    ' instead of showing a bare "=" text.
                    If sAppArea = String.Empty Then
                        frmQueToolTip.SetToolTip(Me.grdProducts, "")
                    Else
                        sAppAreaToolTip = sAppArea & " = " & GetAppTT(sAppArea.ToString.ToLower, "A")
                        frmQueToolTip.SetToolTip(Me.grdProducts, sAppAreaToolTip)
                    End If

                ElseIf NameOfDataColumn = colNumAppMeth Then

                    dvSortView = Me.dvProducts
                    drv = dvSortView.Item(RowNoLng)

                    For Each dcRow In dvSortView.Table.Columns
                        If dcRow.ColumnName.ToLower = ("app_meth") Then

                            System.Windows.Forms.Application.DoEvents()
                            sAppMeth = drv.Row(dcRow).ToString
                            Exit For
                        End If
                    Next

                    If sAppMeth = String.Empty Then
                        frmQueToolTip.SetToolTip(Me.grdProducts, "")
                    Else
                        sAppMethToolTip = sAppMeth & " = " & GetAppTT(sAppMeth.ToString.ToLower, "M")
                        frmQueToolTip.SetToolTip(Me.grdProducts, sAppMethToolTip)
                    End If

                ElseIf NameOfDataColumn = colNumAppRate Then

                    dvSortView = Me.dvProducts
                    drv = dvSortView.Item(RowNoLng)

                    For Each dcRow In dvSortView.Table.Columns
                        If dcRow.ColumnName.ToLower = ("app_rate") Then

                            System.Windows.Forms.Application.DoEvents()
                            sAppRate = drv.Row(dcRow).ToString
                            Exit For
                        End If
                    Next

                    If sAppRate = String.Empty Then
                        frmQueToolTip.SetToolTip(Me.grdProducts, "")
                    Else
                        sAppRateToolTip = sAppRate & " = " & GetAppTT(sAppRate.ToString.ToLower, "R")
                        frmQueToolTip.SetToolTip(Me.grdProducts, sAppRateToolTip)
                    End If

                Else
                    frmQueToolTip.SetToolTip(Me.grdProducts, "")

                End If
            End If

            ' This call runs on every mouse move, even when the pointer is not over a cell.
            Call syncProductManagement()

        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+grdProducts_MouseMove")
        End Try
    End Sub


End Class
