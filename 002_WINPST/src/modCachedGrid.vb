Imports Syncfusion.Windows.Forms.Grid

''' <summary>
''' The grid of cached soil survey areas, which Data Management and Options both show: its loading,
''' columns, editing and header check box, shared by the two forms.
''' </summary>
Module modCachedGrid

    ''' <summary>
    ''' Returns the number of cached SSURGO rows for the given main database.
    ''' </summary>
    Friend Function loadCachedInfo(ByVal sMain As String, ByVal frm As Form, ByRef dsCachedData As DataSet, ByRef CM As CurrencyManager) As Integer
        Dim iSoilLoadedCount As Integer
        Try
            ' -99 is returned when there is no dataset or first table, so callers can tell it
            ' apart from a count of zero.
            iSoilLoadedCount = -99
            dsCachedData = GetCachedSSURGOInfo(sMain)

            If Not (dsCachedData Is Nothing) Then

                If Not (dsCachedData.Tables(0) Is Nothing) Then

                    ' CM tracks the current position in the cached table through the form's
                    ' binding context.
                    CM = DirectCast(frm.BindingContext.Item(dsCachedData.Tables(0)), CurrencyManager)

                    iSoilLoadedCount = dsCachedData.Tables(0).Rows.Count
                End If
            End If
            Return iSoilLoadedCount
        Catch ex As Exception
            putLogFunctions.WriteToErrorLogFile(ex.Message, ex, frm.ToString & "+loadCachedInfo")
        End Try
    End Function

    Friend Sub SetDataGridTableStyles(ByVal grdSelect As GridDataBoundGrid, ByVal dsCachedData As DataSet)
        Try
            grdSelect.BeginUpdate()

            ' first make sure that when the DataSource property is set, the grid does not create any TableStyles automatically
            If Not (grdSelect.GridBoundColumns Is Nothing) Then
                grdSelect.GridBoundColumns.Clear()
            End If

            ' Grid column numbers are one above the GridBoundColumns index because column 0 is the
            ' row header. Hiding columns 0 to 1 hides the row header and the SoilLoadedDBID
            ' column, so the checkbox is grid column 2.
            grdSelect.SetColHidden(0, 1, True)  'Hide_First_Column : check and uncheck hide of First column
            grdSelect.AllowResizeToFit = False

            Dim ssgd As GridBoundColumn
            ' Now add the Columns

            '-- Index column
            ssgd = New GridBoundColumn
            grdSelect.GridBoundColumns.Add(ssgd)
            ' MappingName is set by index, so it relies on the column just added being at that
            ' position.
            grdSelect.GridBoundColumns(0).MappingName = "SoilLoadedDBID"

            ssgd = New GridBoundColumn
            grdSelect.GridBoundColumns.Add(ssgd)
            grdSelect.GridBoundColumns(1).MappingName = "Selected"
            grdSelect.GridBoundColumns(1).HeaderText = " "
            grdSelect.GridBoundColumns(1).StyleInfo.CellType = "CheckBox"

            '-- Descriptive data
            grdSelect.GridBoundColumns(1).StyleInfo.HorizontalAlignment = Syncfusion.Windows.Forms.Grid.GridHorizontalAlignment.Center
            grdSelect.GridBoundColumns(1).StyleInfo.CellValueType = Type.GetType("System.Int32")
            ' The checkbox stores 1 or 0 in an Int32 cell, not a Boolean.
            grdSelect.GridBoundColumns(1).StyleInfo.CheckBoxOptions.CheckedValue = "1"
            grdSelect.GridBoundColumns(1).StyleInfo.CheckBoxOptions.UncheckedValue = "0"

            ssgd = New GridBoundColumn
            grdSelect.GridBoundColumns.Add(ssgd)
            grdSelect.GridBoundColumns(2).HeaderText = "Area"
            grdSelect.GridBoundColumns(2).MappingName = "Area"

            ssgd = New GridBoundColumn
            grdSelect.GridBoundColumns.Add(ssgd)
            grdSelect.GridBoundColumns(3).HeaderText = "File name"
            grdSelect.GridBoundColumns(3).MappingName = "SourceName"

            ssgd = New GridBoundColumn
            grdSelect.GridBoundColumns.Add(ssgd)
            grdSelect.GridBoundColumns(4).HeaderText = "Location"
            grdSelect.GridBoundColumns(4).MappingName = "SourcePath"

            ssgd = New GridBoundColumn
            grdSelect.GridBoundColumns.Add(ssgd)
            grdSelect.GridBoundColumns(5).HeaderText = "Add Date"
            grdSelect.GridBoundColumns(5).MappingName = "AddDate"

            grdSelect.DataSource = dsCachedData.Tables(0)

            ' Widths follow the grid numbering: 2 is the checkbox, 3 Area, 4 File name, 5
            ' Location, 6 Add Date. For a grid 900 pixels wide, column 4 gets 300 and column 5
            ' gets 360.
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

    Friend Sub EnableGrid(ByRef grid As GridDataBoundGrid, ByVal booAction As Boolean)
        Dim iRow As Integer
        Dim iCol As Integer
        Try
            grid.EnableEdit = booAction
            grid.EnableAddNew = False
            grid.EnableRemove = False
            ' Rows cannot be added, removed or list-selected, and only cell editing follows
            ' booAction.
            grid.ListBoxSelectionMode = SelectionMode.None

            If grid.Binder.RecordCount > 0 Then

                If booAction Then
                    grid.Binder.BeginEdit()

                    ' Only grid column 2, the checkbox, is enabled for editing.
                    For iCol = 2 To 2
                        grid.Model.ColStyles(iCol).Enabled = True
                    Next

                Else
                    grid.TableStyle.BackColor = System.Drawing.Color.LightGray

                    ' Columns 3 to 6 are disabled at both the column and cell level. Nothing is
                    ' done for an empty grid.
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

    Friend Sub grdSelect_QueryCellInfo(ByVal grdSelect As GridDataBoundGrid, ByVal e As GridQueryCellInfoEventArgs, ByVal bColHeaderCheckValue As Boolean)
        Try
            If e.ColIndex = grdSelect.NameToColIndex("Selected") Then
                If e.RowIndex = 0 Then  ' only the first cell of each column has a checkbox
                    e.Style.CellType = "CheckBox"
                    e.Style.Enabled = True
                    e.Style.CellAppearance = GridCellAppearance.Raised
                    e.Style.CellValue = bColHeaderCheckValue
                    ' The cell stores "True" or "False" as text, which is what CBool in
                    ' SaveCellInfo parses.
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
                ' An empty value makes CBool throw. The catch then logs it and the flag keeps its
                ' old value.
                bColHeaderCheckValue = CBool(e.Style.CellValue)
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, "modCachedGrid" & "+grdSelect_SaveCellInfo")
        End Try
    End Sub  'grdSelect_SaveCellInfo

End Module
