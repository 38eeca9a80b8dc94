' Loads the cached soil survey areas into a DataSet, binds them to a Syncfusion GridDataBoundGrid,
' and holds the bodies of the grid's event handlers, which the two forms call with their own
' state. The usual order is loadCachedInfo to fill dsCachedData and CM, then
' SetDataGridTableStyles to bind it, then EnableGrid, which acts only once the binder has records.
' The header check box's value lives in the calling form: QueryCellInfo reads it and SaveCellInfo
' writes it back through ByRef. CurrentCellChanged keeps the rows' Selected values, the header box
' and the delete button's count in step. Every routine logs its exceptions and does not rethrow
' them.
Imports Syncfusion.Windows.Forms.Grid

''' <summary>
''' The grid of cached soil survey areas, which Data Management and Options both show: its loading,
''' columns, row colours, editing, header check box and delete button, shared by the two forms.
''' </summary>
Module modCachedGrid

    ''' <summary>
    ''' Returns the row count of the first table, or -99 when the DataSet or that table is Nothing.
    ''' If an exception is caught, the function falls through and returns 0, and CM keeps whatever
    ''' value the caller passed in.
    ''' </summary>
    Friend Function loadCachedInfo(ByVal sMain As String, ByVal frm As Form, ByRef dsCachedData As DataSet, ByRef CM As CurrencyManager) As Integer
        Dim iSoilLoadedCount As Integer
        Try
            ' -99 marks "no data" so callers can tell it apart from a table with zero rows.
            iSoilLoadedCount = -99
            dsCachedData = GetCachedSSURGOInfo(sMain)

            If Not (dsCachedData Is Nothing) Then

                If Not (dsCachedData.Tables(0) Is Nothing) Then

                    ' Takes the form's own CurrencyManager for this table, so position and edits
                    ' are shared with anything else on the form bound to the same table.
                    CM = DirectCast(frm.BindingContext.Item(dsCachedData.Tables(0)), CurrencyManager)

                    iSoilLoadedCount = dsCachedData.Tables(0).Rows.Count
                End If
            End If
            Return iSoilLoadedCount
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, frm.ToString & "+loadCachedInfo")
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the six bound columns in a fixed order, binds the first table and sets widths.
    ''' Model column indexes are one higher than bound-column indexes because model column 0 is the
    ''' row header.
    ''' </summary>
    Friend Sub SetDataGridTableStyles(ByVal grdSelect As GridDataBoundGrid, ByVal dsCachedData As DataSet)
        Try
            grdSelect.BeginUpdate()

            ' first make sure that when the DataSource property is set, the grid does not create any TableStyles automatically
            If Not (grdSelect.GridBoundColumns Is Nothing) Then
                grdSelect.GridBoundColumns.Clear()
            End If

            ' Hides model columns 0 through 1, which are the row header and the SoilLoadedDBID
            ' column.
            grdSelect.SetColHidden(0, 1, True)  'Hide_First_Column : check and uncheck hide of First column
            grdSelect.AllowResizeToFit = False

            ' Now add the Columns

            '-- Index column
            grdSelect.GridBoundColumns.Add(New GridBoundColumn)
            grdSelect.GridBoundColumns(0).MappingName = "SoilLoadedDBID"

            grdSelect.GridBoundColumns.Add(New GridBoundColumn)
            grdSelect.GridBoundColumns(1).MappingName = "Selected"
            grdSelect.GridBoundColumns(1).HeaderText = " "
            grdSelect.GridBoundColumns(1).StyleInfo.CellType = "CheckBox"

            '-- Descriptive data
            grdSelect.GridBoundColumns(1).StyleInfo.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            ' Data cells store Selected as Int32 and map checked and unchecked to "1" and "0". The
            ' header check box set in QueryCellInfo uses "True" and "False" instead.
            grdSelect.GridBoundColumns(1).StyleInfo.CellValueType = Type.GetType("System.Int32")
            grdSelect.GridBoundColumns(1).StyleInfo.CheckBoxOptions.CheckedValue = "1"
            grdSelect.GridBoundColumns(1).StyleInfo.CheckBoxOptions.UncheckedValue = "0"

            grdSelect.GridBoundColumns.Add(New GridBoundColumn)
            grdSelect.GridBoundColumns(2).HeaderText = "Area"
            grdSelect.GridBoundColumns(2).MappingName = "Area"

            grdSelect.GridBoundColumns.Add(New GridBoundColumn)
            grdSelect.GridBoundColumns(3).HeaderText = "File name"
            grdSelect.GridBoundColumns(3).MappingName = "SourceName"

            grdSelect.GridBoundColumns.Add(New GridBoundColumn)
            grdSelect.GridBoundColumns(4).HeaderText = "Location"
            grdSelect.GridBoundColumns(4).MappingName = "SourcePath"

            grdSelect.GridBoundColumns.Add(New GridBoundColumn)
            grdSelect.GridBoundColumns(5).HeaderText = "Add Date"
            grdSelect.GridBoundColumns(5).MappingName = "AddDate"

            ' Binding is done after the columns are added, so the grid uses these columns rather
            ' than generating its own.
            grdSelect.DataSource = dsCachedData.Tables(0)

            ' Widths follow the model-index shift. Model column 2 is Selected, 3 is Area, 4 is
            ' SourceName, 5 is SourcePath and 6 is AddDate. With a client width of 600, column 4
            ' gets 200 and column 5 gets 240.
            grdSelect.Model.ColWidths(2) = 18
            grdSelect.Model.ColWidths(3) = 50
            grdSelect.Model.ColWidths(4) = CInt(1 * ((grdSelect.ClientRectangle).Width / 3))
            grdSelect.Model.ColWidths(5) = CInt(2 * ((grdSelect.ClientRectangle).Width / 5))
            grdSelect.Model.ColWidths(6) = 130

            grdSelect.EndUpdate()
            grdSelect.Refresh()

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+SetDataGridTableStyles")
        End Try
    End Sub

    ''' <summary>
    ''' Adding and removing rows are always turned off. With no records, only those flags and
    ''' EnableEdit change.
    ''' </summary>
    Friend Sub EnableGrid(ByRef grid As GridDataBoundGrid, ByVal booAction As Boolean)
        Dim iRow As Integer
        Dim iCol As Integer
        Try
            grid.EnableEdit = booAction
            grid.EnableAddNew = False
            grid.EnableRemove = False
            grid.ListBoxSelectionMode = SelectionMode.None

            If grid.Binder.RecordCount > 0 Then

                If booAction Then
                    grid.Binder.BeginEdit()

                    ' Enables only model column 2, the Selected check box. It is the one column a
                    ' user can change.
                    For iCol = 2 To 2
                        grid.Model.ColStyles(iCol).Enabled = True
                    Next

                Else
                    ' Greys the grid and locks Area through AddDate, both at column level and cell
                    ' by cell. Column 2 is left as it was.
                    grid.TableStyle.BackColor = System.Drawing.Color.LightGray

                    For iCol = 3 To 6
                        grid.Model.ColStyles(iCol).Enabled = False
                        grid.Model.ColStyles(iCol).ReadOnly = True
                    Next

                    For iRow = 1 To grid.Model.RowCount
                        For iCol = 3 To 6
                            If grid.Item(iRow, iCol).Enabled Then
                                grid.Item(iRow, iCol).Enabled = False
                            End If
                        Next
                    Next

                End If
            End If 'Detect an empty grid

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+EnableGrid")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the header cell of the Selected column as a raised check box. Its value comes from the
    ''' caller's flag, so the box shows whatever SaveCellInfo last stored.
    ''' </summary>
    Friend Sub grdSelect_QueryCellInfo(ByVal grdSelect As GridDataBoundGrid, ByVal e As GridQueryCellInfoEventArgs, ByVal bColHeaderCheckValue As Boolean)
        Try
            If e.ColIndex = grdSelect.NameToColIndex("Selected") Then
                If e.RowIndex = 0 Then  ' only the first cell of each column has a checkbox
                    e.Style.CellType = "CheckBox"
                    e.Style.Enabled = True
                    e.Style.CellAppearance = GridCellAppearance.Raised
                    e.Style.CellValue = bColHeaderCheckValue
                    e.Style.CheckBoxOptions = New Syncfusion.Windows.Forms.Grid.GridCheckBoxCellInfo(True.ToString(), False.ToString(), "", True)
                End If
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_QueryCellInfo")
        End Try
    End Sub  'grdSelect_QueryCellInfo

    Friend Sub grdSelect_SaveCellInfo(ByVal grdSelect As GridDataBoundGrid, ByVal e As GridSaveCellInfoEventArgs, ByRef bColHeaderCheckValue As Boolean)
        Try
            If e.ColIndex = grdSelect.NameToColIndex("Selected") AndAlso e.RowIndex = 0 Then
                ' CBool accepts the "True" and "False" strings that the header check box uses.
                bColHeaderCheckValue = CBool(e.Style.CellValue)
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_SaveCellInfo")
        End Try
    End Sub  'grdSelect_SaveCellInfo

    ''' <summary>
    ''' Row colours alternate only below the header rows. With HeaderCount 1, row 4 gets
    ''' Color_RowEven and row 5 gets Color_RowOdd.
    ''' </summary>
    Friend Sub grdSelect_PrepareViewStyleInfo(ByVal grdSelect As GridDataBoundGrid, ByVal e As Syncfusion.Windows.Forms.Grid.GridPrepareViewStyleInfoEventArgs, ByVal Color_RowEven As Color, ByVal Color_RowOdd As Color)
        Try
            If e.RowIndex > grdSelect.Model.Rows.HeaderCount Then
                ' -- Set Row color
                If e.RowIndex Mod 2 = 0 Then
                    e.Style.BackColor = Color_RowEven
                Else
                    e.Style.BackColor = Color_RowOdd
                End If
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_PrepareViewStyleInfo")
        End Try
    End Sub

    Friend Sub grdSelect_CurrentCellActivating(ByVal grdSelect As GridDataBoundGrid, ByVal e As Syncfusion.Windows.Forms.Grid.GridCurrentCellActivatingEventArgs)
        Try
            'This allows clicking on data to turn checkbox check on check off.
            If e.RowIndex > grdSelect.Model.Rows.HeaderCount And _
                e.ColIndex > 2 Then
                ' For data rows, a click on Area or any later column has its activation moved to
                ' column 0, so the text cell is not made current.
                e.ColIndex = 0
            End If
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_CurrentCellActivating")
        End Try
    End Sub

    ''' <summary>
    ''' Header click on Selected: passes the header box's value to CheckAll. Data row: commits the
    ''' edit, resyncs the header box and redraws the row. Row 1 with a single header row: only
    ''' resyncs the header box.
    ''' </summary>
    Friend Sub grdSelect_CurrentCellChanged(ByVal grdSelect As GridDataBoundGrid, ByVal dsCachedData As DataSet, ByVal btnDeleteCache As Button, ByVal CheckAll As Action(Of Boolean), ByVal SetCheckAllCheckBox As Action)
        Dim filterString As String = ""
        Dim gcCurrentCell As Syncfusion.Windows.Forms.Grid.GridCurrentCell
        Try

            gcCurrentCell = grdSelect.CurrentCell
            If gcCurrentCell.RowIndex = 0 Then 'header row selected
                If gcCurrentCell.ColIndex = grdSelect.NameToColIndex("Selected") Then
                    CheckAll(CBool(grdSelect.Item(0, grdSelect.NameToColIndex("Selected")).CellValue))
                End If

                ' AcceptChanges commits the edited values into the DataSet before they are counted
                ' below.
                dsCachedData.AcceptChanges()
            ElseIf grdSelect.Model.Rows.HeaderCount = 1 And _
                    gcCurrentCell.RowIndex = 1 Then 'filter and first row
                SetCheckAllCheckBox()
            Else
                'a data row selected
                dsCachedData.AcceptChanges()
                SetCheckAllCheckBox()
                grdSelect.RefreshRange(GridRangeInfo.Row(gcCurrentCell.RowIndex))
            End If

            ' filterString is empty, so the filter is just " Selected=true ". The result goes
            ' through SafeIntegerValue before it is compared with zero.
            Dim iCheckedCount As Integer = WinPstCommon.SafeIntegerValue(dsCachedData.Tables(0).Compute("Count(Selected)", filterString & " Selected=true "))

            If iCheckedCount > 0 Then
                ' With three rows checked, the button is 130 wide and reads "&Delete Cached (3)".
                ' With none, it shrinks to 112 and is disabled. The & makes D its access key.
                btnDeleteCache.Width = 130
                btnDeleteCache.Enabled = True
                btnDeleteCache.Text = "&Delete Cached (" & iCheckedCount.ToString & ")"
            Else
                btnDeleteCache.Width = 112
                btnDeleteCache.Enabled = False
                btnDeleteCache.Text = "&Delete Cached"
            End If

        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_CurrentCellChanged")
        End Try
    End Sub

    Friend Sub grdSelect_CheckBoxClick(ByVal grdSelect As GridDataBoundGrid, ByVal e As Syncfusion.Windows.Forms.Grid.GridCellClickEventArgs)
        Try
            ' Makes the clicked check box the current cell before CurrentCellChanged reads the
            ' current cell.
            grdSelect.CurrentCell.MoveTo(e.RowIndex, e.ColIndex)
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_CheckBoxClick")
        End Try
    End Sub

    Friend Sub grdSelect_CurrentCellKeyPress(ByVal grdSelect As GridDataBoundGrid, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try

            Dim cell As Syncfusion.Windows.Forms.Grid.GridCurrentCell = grdSelect.CurrentCell

            ' This applies only to row 1 of the Selected column when there is a single header row.
            If grdSelect.Model.Rows.HeaderCount = 1 AndAlso cell.RowIndex = 1 AndAlso cell.ColIndex = grdSelect.NameToColIndex("Selected") Then
                ' Any key is refused once the cell already holds text, which keeps input to one
                ' character.
                If ("" & cell.Renderer.ControlText).Length > 0 Then
                    e.Handled = True
                ElseIf Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
                    e.Handled = True

                ElseIf Char.IsDigit(e.KeyChar) Then
                    ' Of the digits, only 0 and 1 get through. So an empty cell accepts "1", then
                    ' refuses a following "0".
                    If "23456789".IndexOf(e.KeyChar) > -1 Then
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_CurrentCellKeyPress")
        End Try
    End Sub  'grdSelect_CurrentCellKeyPress

End Module
