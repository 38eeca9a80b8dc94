Option Strict Off
Option Explicit On

Namespace DataGridTextBoxCombo

    ''' <summary>
    ''' A DataGrid column whose cell is edited with a drop-down list, ColumnComboBox. The cell shows
    ''' its value as text; while the cell is edited the combo box lies over it, and the item chosen
    ''' there is written back to the row.
    ''' </summary>
    Public Class DataGridComboBoxColumn
        Inherits DataGridTextBoxColumn

        Public ColumnComboBox As ComboBox
        Private m_Source As CurrencyManager
        Private m_RowNum As Integer

        Public Sub New()
            MyBase.New()
            ColumnComboBox = New ComboBox
            ColumnComboBox.Visible = False
            AddHandler ColumnComboBox.Leave, AddressOf ColumnComboBox_Leave
        End Sub

        Protected Overloads Overrides Sub Edit(ByVal source As CurrencyManager, ByVal rowNum As Integer, ByVal bounds As Rectangle, ByVal [readOnly] As Boolean, ByVal displayText As String, ByVal cellIsVisible As Boolean)
            MyBase.Edit(source, rowNum, bounds, [readOnly], displayText, cellIsVisible)
            If [readOnly] OrElse Me.ReadOnly OrElse Not cellIsVisible Then Return
            m_Source = source
            m_RowNum = rowNum
            ColumnComboBox.Parent = Me.DataGridTableStyle.DataGrid
            ColumnComboBox.Bounds = New Rectangle(bounds.X, bounds.Y, bounds.Width, ColumnComboBox.Height)
            ColumnComboBox.SelectedIndex = ColumnComboBox.FindStringExact(Me.TextBox.Text)
            Me.TextBox.Visible = False
            ColumnComboBox.Visible = True
            ColumnComboBox.BringToFront()
            ColumnComboBox.Focus()
        End Sub

        Protected Overrides Function Commit(ByVal dataSource As CurrencyManager, ByVal rowNum As Integer) As Boolean
            If Not ColumnComboBox.Visible Then Return MyBase.Commit(dataSource, rowNum)
            SaveChoice(dataSource, rowNum)
            Return True
        End Function

        Protected Overrides Sub Abort(ByVal rowNum As Integer)
            ColumnComboBox.Visible = False
            MyBase.Abort(rowNum)
        End Sub

        Private Sub ColumnComboBox_Leave(ByVal sender As Object, ByVal e As EventArgs)
            If ColumnComboBox.Visible Then SaveChoice(m_Source, m_RowNum)
        End Sub

        ''' <summary>Writes the chosen item to the row, when one is chosen and it differs, and hides the list.</summary>
        Private Sub SaveChoice(ByVal dataSource As CurrencyManager, ByVal rowNum As Integer)
            ColumnComboBox.Visible = False
            If ColumnComboBox.SelectedIndex < 0 Then Return
            If ColumnComboBox.Text <> Convert.ToString(GetColumnValueAtRow(dataSource, rowNum)) Then
                SetColumnValueAtRow(dataSource, rowNum, ColumnComboBox.Text)
                Invalidate()
            End If
        End Sub

    End Class

End Namespace
