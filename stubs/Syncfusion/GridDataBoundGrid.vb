' Stands in for Syncfusion's GridDataBoundGrid and the grid types reached through it (model,
' binder, current cell, bound columns, range, event arguments, delegates and enums); it is not
' Syncfusion. Written from what WINPST's code uses, on Windows Forms' DataGridView.
'
' Grid numbering: row 0 is the header row, so data row r (from 0) is grid row r + 1; column 0 is
' the row header, so GridBoundColumns(i) is grid column i + 1.

Namespace Syncfusion.Windows.Forms.Grid

    ''' <summary>
    ''' Shows DataSource through GridBoundColumns. Cells whose style has CellType "CheckBox" show a
    ''' check box that a click toggles (the header row's too): the new value goes through
    ''' SaveCellInfo and into the data, then CheckBoxClick is raised.
    ''' </summary>
    Public Class GridDataBoundGrid
        Inherits Panel
        Implements ISupportInitialize

        Private WithEvents dgv As New DataGridView
        Private ReadOnly hiddenCols As New HashSet(Of Integer)
        Private ReadOnly colWidthsSet As New Dictionary(Of Integer, Integer)
        ''' <summary>Styles set on single cells through Item, keyed by Point(column, row).</summary>
        Private ReadOnly cellStyles As New Dictionary(Of Point, GridStyleInfo)

        ''' <summary>
        ''' An empty list gives a grid with no data columns here, because DataSource builds columns
        ''' only from its entries; Syncfusion's grid shows every field of the list when no bound
        ''' columns are given.
        ''' </summary>
        Public ReadOnly Property GridBoundColumns As New List(Of GridBoundColumn)
        Public ReadOnly Property TableStyle As New GridStyleInfo
        Public ReadOnly Property Model As GridModel
        Public ReadOnly Property Binder As GridModelDataBinder
        Public ReadOnly Property CurrentCell As GridCurrentCell
        Public ReadOnly Property Properties As GridProperties

        Public Event PrepareViewStyleInfo As EventHandler(Of GridPrepareViewStyleInfoEventArgs)
        Public Event CurrentCellActivating As EventHandler(Of GridCurrentCellActivatingEventArgs)
        Public Event CurrentCellChanged As EventHandler
        Public Event CheckBoxClick As EventHandler(Of GridCellClickEventArgs)
        Public Event CurrentCellKeyPress As KeyPressEventHandler

        Public Sub New()
            Model = New GridModel(Me)
            Binder = New GridModelDataBinder(Me)
            CurrentCell = New GridCurrentCell(Me)
            Properties = New GridProperties(dgv)
            dgv.Dock = DockStyle.Fill
            dgv.BorderStyle = BorderStyle.None
            dgv.AutoGenerateColumns = False
            dgv.AllowUserToAddRows = False
            dgv.AllowUserToDeleteRows = False
            ' No cell is typed into; the grid changes check box cells itself.
            dgv.ReadOnly = True
            Controls.Add(dgv)
        End Sub

        ''' <summary>Lets a click toggle the check boxes of data rows.</summary>
        Public Property EnableEdit As Boolean

        Public Property EnableAddNew As Boolean
            Get
                Return dgv.AllowUserToAddRows
            End Get
            Set(ByVal value As Boolean)
                dgv.AllowUserToAddRows = value
            End Set
        End Property

        Public Property EnableRemove As Boolean
            Get
                Return dgv.AllowUserToDeleteRows
            End Get
            Set(ByVal value As Boolean)
                dgv.AllowUserToDeleteRows = value
            End Set
        End Property

        ''' <summary>
        ''' From this line on, these properties are only stored, and nothing in this stub reads
        ''' them; Syncfusion's grid acts on them, for example drawing with visual styles when
        ''' ThemesEnabled is set and sorting on a header double-click under
        ''' SortBehavior.DoubleClick.
        ''' </summary>
        Public Property ActivateCurrentCellBehavior As GridCellActivateAction
        Public Property AllowDragSelectedCols As Boolean
        Public Property AllowResizeToFit As Boolean
        Public Property AllowSelection As GridSelectionFlags
        Public Property HighlightCurrentColumnHeader As Boolean
        Public Property HorizontalThumbTrack As Boolean
        Public Property ListBoxSelectionMode As SelectionMode
        Public Property ShowCurrentCellBorderBehavior As GridShowCurrentCellBorder
        Public Property SmartSizeBox As Boolean
        Public Property SortBehavior As GridSortBehavior
        Public Property ThemesEnabled As Boolean
        Public Property VerticalThumbTrack As Boolean

        ''' <summary>Setting it builds one column per GridBoundColumns entry, then binds.</summary>
        Public Property DataSource As Object
            Get
                Return dgv.DataSource
            End Get
            Set(ByVal value As Object)
                dgv.DataSource = Nothing
                dgv.Columns.Clear()
                cellStyles.Clear()
                For i As Integer = 0 To GridBoundColumns.Count - 1
                    Dim bound As GridBoundColumn = GridBoundColumns(i)
                    Dim col As New DataGridViewTextBoxColumn
                    col.DataPropertyName = bound.MappingName
                    col.HeaderText = If(bound.HeaderText, bound.MappingName)
                    ' Columns never sort here, whatever SortBehavior holds, unlike Syncfusion's
                    ' grid.
                    col.SortMode = DataGridViewColumnSortMode.NotSortable
                    col.Visible = Not hiddenCols.Contains(i + 1)
                    If colWidthsSet.ContainsKey(i + 1) Then col.Width = colWidthsSet(i + 1)
                    dgv.Columns.Add(col)
                Next
                dgv.DataSource = value
            End Set
        End Property

        ''' <summary>
        ''' Only layout is suspended here, so the grid still repaints between the two calls;
        ''' Syncfusion's BeginUpdate holds back painting until EndUpdate.
        ''' </summary>
        Public Sub BeginUpdate()
            SuspendLayout()
        End Sub

        Public Sub EndUpdate()
            ResumeLayout()
            dgv.Invalidate()
        End Sub

        Public Sub SetColHidden(ByVal fromCol As Integer, ByVal toCol As Integer, ByVal hide As Boolean)
            For c As Integer = fromCol To toCol
                If hide Then hiddenCols.Add(c) Else hiddenCols.Remove(c)
                If c = 0 Then dgv.RowHeadersVisible = Not hide
                If c >= 1 AndAlso c <= dgv.Columns.Count Then dgv.Columns(c - 1).Visible = Not hide
            Next
        End Sub

        ''' <summary>The grid column bound to the field, or -1.</summary>
        Public Function NameToColIndex(ByVal name As String) As Integer
            For i As Integer = 0 To GridBoundColumns.Count - 1
                If String.Equals(GridBoundColumns(i).MappingName, name, StringComparison.OrdinalIgnoreCase) Then Return i + 1
            Next
            Return -1
        End Function

        ''' <summary>The first column shown, left to right (0, the row header, when none is).</summary>
        Public ReadOnly Property LeftColIndex As Integer
            Get
                For Each col As DataGridViewColumn In dgv.Columns
                    If col.Visible Then Return col.Index + 1
                Next
                Return 0
            End Get
        End Property

        ''' <summary>The cell's style after QueryCellInfo; values set on it stay with the cell.</summary>
        Public ReadOnly Property Item(ByVal rowIndex As Integer, ByVal colIndex As Integer) As GridStyleInfo
            Get
                Dim style As GridStyleInfo = GetCellStyle(rowIndex, colIndex)
                Dim key As New Point(colIndex, rowIndex)
                If Not cellStyles.ContainsKey(key) Then cellStyles(key) = New GridStyleInfo
                style.Store = cellStyles(key)
                Return style
            End Get
        End Property

        Public Sub RefreshRange(ByVal range As GridRangeInfo)
            For r As Integer = range.Top To range.Bottom
                If r >= 1 AndAlso r <= dgv.Rows.Count Then dgv.InvalidateRow(r - 1) Else dgv.Invalidate()
            Next
        End Sub

        ''' <summary>
        ''' The table, column, bound column and cell styles in that order (a header cell has only its
        ''' own), the value, then what QueryCellInfo sets.
        ''' </summary>
        Friend Function GetCellStyle(ByVal rowIndex As Integer, ByVal colIndex As Integer) As GridStyleInfo
            Dim style As New GridStyleInfo
            If rowIndex > 0 Then
                style.Merge(TableStyle)
                style.Merge(Model.ColStyles(colIndex))
                If colIndex >= 1 AndAlso colIndex <= GridBoundColumns.Count Then style.Merge(GridBoundColumns(colIndex - 1).StyleInfo)
            End If
            Dim cellStyle As GridStyleInfo = Nothing
            If cellStyles.TryGetValue(New Point(colIndex, rowIndex), cellStyle) Then style.Merge(cellStyle)
            If colIndex >= 1 AndAlso colIndex <= dgv.Columns.Count Then
                If rowIndex = 0 Then
                    style.CellValue = dgv.Columns(colIndex - 1).HeaderText
                ElseIf rowIndex <= dgv.Rows.Count Then
                    style.CellValue = dgv.Rows(rowIndex - 1).Cells(colIndex - 1).Value
                End If
            End If
            Model.OnQueryCellInfo(New GridQueryCellInfoEventArgs(rowIndex, colIndex, style))
            Return style
        End Function

        Friend Property ColWidth(ByVal colIndex As Integer) As Integer
            Get
                If colIndex = 0 Then Return dgv.RowHeadersWidth
                If colIndex <= dgv.Columns.Count Then Return dgv.Columns(colIndex - 1).Width
                Return If(colWidthsSet.ContainsKey(colIndex), colWidthsSet(colIndex), 0)
            End Get
            Set(ByVal value As Integer)
                colWidthsSet(colIndex) = value
                If colIndex = 0 Then dgv.RowHeadersWidth = value
                If colIndex >= 1 AndAlso colIndex <= dgv.Columns.Count Then dgv.Columns(colIndex - 1).Width = value
            End Set
        End Property

        ''' <summary>The list the grid is bound to, or Nothing before it is bound and placed on a form.</summary>
        Friend Function Manager() As CurrencyManager
            If dgv.DataSource Is Nothing OrElse dgv.BindingContext Is Nothing Then Return Nothing
            Return CType(dgv.BindingContext(dgv.DataSource), CurrencyManager)
        End Function

        ''' <summary>Shows the cell as the DataGridView's current cell, when it is a data cell shown.</summary>
        Friend Sub ShowCurrentCell(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            If rowIndex < 1 OrElse rowIndex > dgv.Rows.Count OrElse colIndex < 1 OrElse colIndex > dgv.Columns.Count Then Return
            If Not dgv.Columns(colIndex - 1).Visible OrElse dgv.CurrentCellAddress = New Point(colIndex - 1, rowIndex - 1) Then Return
            dgv.CurrentCell = dgv.Rows(rowIndex - 1).Cells(colIndex - 1)
        End Sub

        Friend Sub OnCurrentCellChanged()
            RaiseEvent CurrentCellChanged(Me, EventArgs.Empty)
        End Sub

        ' A data cell the user clicks is activated: the handler may send it elsewhere (ColIndex).
        Private Sub dgv_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv.CellMouseDown
            If e.Button <> MouseButtons.Left OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim args As New GridCurrentCellActivatingEventArgs(e.RowIndex + 1, e.ColumnIndex + 1)
            RaiseEvent CurrentCellActivating(Me, args)
            CurrentCell.MoveTo(args.RowIndex, args.ColIndex)
        End Sub

        ' Header clicks come as ColumnHeaderMouseClick only, data cell clicks as CellMouseClick.
        Private Sub dgv_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv.ColumnHeaderMouseClick
            If e.Button = MouseButtons.Left AndAlso e.ColumnIndex >= 0 Then ToggleCheckBox(0, e.ColumnIndex + 1)
        End Sub

        Private Sub dgv_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv.CellMouseClick
            If e.Button = MouseButtons.Left AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then ToggleCheckBox(e.RowIndex + 1, e.ColumnIndex + 1)
        End Sub

        Private Sub ToggleCheckBox(ByVal rowIndex As Integer, ByVal colIndex As Integer)
            Dim style As GridStyleInfo = GetCellStyle(rowIndex, colIndex)
            If style.CellType <> "CheckBox" OrElse Not style.Enabled OrElse style.ReadOnly Then Return
            If rowIndex > 0 AndAlso Not EnableEdit Then Return

            ' The new value is the check box's other value, in the cell's value type when it has one.
            Dim newValue As Object = If(IsChecked(style), style.CheckBoxOptions.UncheckedValue, style.CheckBoxOptions.CheckedValue)
            If style.CellValueType IsNot Nothing Then newValue = Convert.ChangeType(newValue, style.CellValueType)
            style.CellValue = newValue
            Model.OnSaveCellInfo(New GridSaveCellInfoEventArgs(rowIndex, colIndex, style))
            Dim list As CurrencyManager = Manager()
            If rowIndex > 0 AndAlso list IsNot Nothing AndAlso rowIndex <= list.Count Then
                Dim field As PropertyDescriptor = list.GetItemProperties().Find(GridBoundColumns(colIndex - 1).MappingName, True)
                If field IsNot Nothing Then field.SetValue(list.List(rowIndex - 1), newValue)
            End If
            dgv.Invalidate()
            RaiseEvent CheckBoxClick(Me, New GridCellClickEventArgs(rowIndex, colIndex))
        End Sub

        Private Sub dgv_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles dgv.CellPainting
            If e.ColumnIndex < 0 Then Return
            Dim style As GridStyleInfo = GetCellStyle(e.RowIndex + 1, e.ColumnIndex + 1)
            RaiseEvent PrepareViewStyleInfo(Me, New GridPrepareViewStyleInfoEventArgs(e.RowIndex + 1, e.ColumnIndex + 1, style))
            If e.RowIndex >= 0 AndAlso Not style.BackColor.IsEmpty Then e.CellStyle.BackColor = style.BackColor
            If style.CellType <> "CheckBox" Then Return

            e.PaintBackground(e.ClipBounds, True)
            Dim box As New Rectangle(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2, 13, 13)
            Dim state As ButtonState = If(IsChecked(style), ButtonState.Checked, ButtonState.Normal)
            If style.CheckBoxOptions.FlatLook Then state = state Or ButtonState.Flat
            If Not style.Enabled Then state = state Or ButtonState.Inactive
            ControlPaint.DrawCheckBox(e.Graphics, box, state)
            e.Handled = True
        End Sub

        Private Sub dgv_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles dgv.KeyPress
            RaiseEvent CurrentCellKeyPress(Me, e)
        End Sub

        Private Shared Function IsChecked(ByVal style As GridStyleInfo) As Boolean
            Return String.Equals(Convert.ToString(style.CellValue), style.CheckBoxOptions.CheckedValue, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The grid's column styles and widths, row count, and cell value events.</summary>
    Public Class GridModel
        Private ReadOnly grid As GridDataBoundGrid
        Private ReadOnly colStylesSet As New Dictionary(Of Integer, GridStyleInfo)

        Public Event QueryCellInfo As GridQueryCellInfoEventHandler
        Public Event SaveCellInfo As GridSaveCellInfoEventHandler

        Friend Sub New(ByVal owner As GridDataBoundGrid)
            grid = owner
        End Sub

        Public ReadOnly Property Rows As New GridModelRows

        Public ReadOnly Property ColStyles(ByVal colIndex As Integer) As GridStyleInfo
            Get
                If Not colStylesSet.ContainsKey(colIndex) Then colStylesSet(colIndex) = New GridStyleInfo
                Return colStylesSet(colIndex)
            End Get
        End Property

        Public Property ColWidths(ByVal colIndex As Integer) As Integer
            Get
                Return grid.ColWidth(colIndex)
            End Get
            Set(ByVal value As Integer)
                grid.ColWidth(colIndex) = value
            End Set
        End Property

        ''' <summary>The last data row's grid row, which is the number of records.</summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return grid.Binder.RecordCount
            End Get
        End Property

        Friend Sub OnQueryCellInfo(ByVal e As GridQueryCellInfoEventArgs)
            RaiseEvent QueryCellInfo(grid, e)
        End Sub

        Friend Sub OnSaveCellInfo(ByVal e As GridSaveCellInfoEventArgs)
            RaiseEvent SaveCellInfo(grid, e)
        End Sub
    End Class

    Public Class GridModelRows
        ''' <summary>The last header row: row 0, the column headers, is the only one.</summary>
        Public ReadOnly Property HeaderCount As Integer = 0
    End Class

    ''' <summary>The grid's link to the list it shows.</summary>
    Public Class GridModelDataBinder
        Private ReadOnly grid As GridDataBoundGrid

        Friend Sub New(ByVal owner As GridDataBoundGrid)
            grid = owner
        End Sub

        Public ReadOnly Property RecordCount As Integer
            Get
                Dim list As CurrencyManager = grid.Manager()
                Return If(list Is Nothing, 0, list.Count)
            End Get
        End Property

        ''' <summary>Nothing to begin: check box cells are written straight to the list.</summary>
        Public Sub BeginEdit()
        End Sub

        Public Sub SuspendBinding()
            Dim list As CurrencyManager = grid.Manager()
            If list IsNot Nothing Then list.SuspendBinding()
        End Sub

        Public Sub ResumeBinding()
            Dim list As CurrencyManager = grid.Manager()
            If list IsNot Nothing Then list.ResumeBinding()
        End Sub
    End Class

    ''' <summary>The grid's current cell; MoveTo raises the grid's CurrentCellChanged.</summary>
    Public Class GridCurrentCell
        Private ReadOnly grid As GridDataBoundGrid

        Friend Sub New(ByVal owner As GridDataBoundGrid)
            grid = owner
            Renderer = New GridCellRenderer(Me)
        End Sub

        Public Property RowIndex As Integer = -1
        Public Property ColIndex As Integer = -1
        Public ReadOnly Property Renderer As GridCellRenderer

        Public Sub MoveTo(ByVal newRowIndex As Integer, ByVal newColIndex As Integer)
            RowIndex = newRowIndex
            ColIndex = newColIndex
            grid.ShowCurrentCell(newRowIndex, newColIndex)
            grid.OnCurrentCellChanged()
        End Sub

        Friend ReadOnly Property Text As String
            Get
                Return Convert.ToString(grid.GetCellStyle(RowIndex, ColIndex).CellValue)
            End Get
        End Property
    End Class

    Public Class GridCellRenderer
        Private ReadOnly cell As GridCurrentCell

        Friend Sub New(ByVal owner As GridCurrentCell)
            cell = owner
        End Sub

        ''' <summary>The text of the current cell.</summary>
        Public ReadOnly Property ControlText As String
            Get
                ' Here this is the cell's value as text after QueryCellInfo, since no cell is
                ' typed into; Syncfusion's ControlText is the text in the cell's editing control,
                ' which can differ from the stored value while the cell is being edited.
                Return cell.Text
            End Get
        End Property
    End Class

    Public Class GridProperties
        Private ReadOnly dgv As DataGridView

        Friend Sub New(ByVal view As DataGridView)
            dgv = view
        End Sub

        Public Property BackgroundColor As Color
            Get
                Return dgv.BackgroundColor
            End Get
            Set(ByVal value As Color)
                dgv.BackgroundColor = value
            End Set
        End Property
    End Class

    Public Class GridBoundColumn
        Public Property MappingName As String
        Public Property HeaderText As String
        Public ReadOnly Property StyleInfo As New GridStyleInfo
    End Class

    Public Class GridRangeInfo
        Friend ReadOnly Top As Integer
        Friend ReadOnly Bottom As Integer

        Private Sub New(ByVal fromRow As Integer, ByVal toRow As Integer)
            Top = fromRow
            Bottom = toRow
        End Sub

        Public Shared Function Row(ByVal rowIndex As Integer) As GridRangeInfo
            Return New GridRangeInfo(rowIndex, rowIndex)
        End Function
    End Class

    Public Delegate Sub GridQueryCellInfoEventHandler(ByVal sender As Object, ByVal e As GridQueryCellInfoEventArgs)
    Public Delegate Sub GridSaveCellInfoEventHandler(ByVal sender As Object, ByVal e As GridSaveCellInfoEventArgs)

    ''' <summary>A cell (RowIndex, ColIndex) and its style.</summary>
    Public MustInherit Class GridCellStyleEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal row As Integer, ByVal col As Integer, ByVal cellStyle As GridStyleInfo)
            RowIndex = row
            ColIndex = col
            Style = cellStyle
        End Sub

        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property ColIndex As Integer
        Public ReadOnly Property Style As GridStyleInfo
    End Class

    ''' <summary>Asks for a cell's style: values the handler sets on Style are the ones used.</summary>
    Public Class GridQueryCellInfoEventArgs
        Inherits GridCellStyleEventArgs

        Friend Sub New(ByVal row As Integer, ByVal col As Integer, ByVal cellStyle As GridStyleInfo)
            MyBase.New(row, col, cellStyle)
        End Sub
    End Class

    ''' <summary>Tells of a cell's new value, in Style.CellValue.</summary>
    Public Class GridSaveCellInfoEventArgs
        Inherits GridCellStyleEventArgs

        Friend Sub New(ByVal row As Integer, ByVal col As Integer, ByVal cellStyle As GridStyleInfo)
            MyBase.New(row, col, cellStyle)
        End Sub
    End Class

    ''' <summary>Asks how to draw a cell: colours the handler sets on Style are drawn.</summary>
    Public Class GridPrepareViewStyleInfoEventArgs
        Inherits GridCellStyleEventArgs

        Friend Sub New(ByVal row As Integer, ByVal col As Integer, ByVal cellStyle As GridStyleInfo)
            MyBase.New(row, col, cellStyle)
        End Sub
    End Class

    ''' <summary>A cell is about to become current; the handler may name another (RowIndex, ColIndex).</summary>
    Public Class GridCurrentCellActivatingEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal row As Integer, ByVal col As Integer)
            RowIndex = row
            ColIndex = col
        End Sub

        Public Property RowIndex As Integer
        Public Property ColIndex As Integer
    End Class

    Public Class GridCellClickEventArgs
        Inherits EventArgs

        Friend Sub New(ByVal row As Integer, ByVal col As Integer)
            RowIndex = row
            ColIndex = col
        End Sub

        Public ReadOnly Property RowIndex As Integer
        Public ReadOnly Property ColIndex As Integer
    End Class

    ''' <summary>
    ''' Each enum from here down holds only the member WINPST's code uses; Syncfusion's have more,
    ''' such as None and SingleClick in GridSortBehavior.
    ''' </summary>
    Public Enum GridCellActivateAction
        DblClickOnCell
    End Enum

    <Flags>
    Public Enum GridSelectionFlags
        Row = 1
        AlphaBlend = 2
    End Enum

    Public Enum GridShowCurrentCellBorder
        GrayWhenLostFocus
    End Enum

    Public Enum GridSortBehavior
        DoubleClick
    End Enum

    Public Enum GridHorizontalAlignment
        Center
    End Enum

    Public Enum GridCellAppearance
        Raised
    End Enum

End Namespace
