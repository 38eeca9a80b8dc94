''' <summary>
''' Compares two ListView rows by the text of one fixed sub-item column, using culture-aware string
''' comparison. The operands are swapped when the owning ListView's Sorting is not Ascending, so one
''' comparer serves both directions.
''' </summary>
Public Class clsColSortOrder
	Implements IComparer
	Dim Column As Integer

	Public Sub New(ByVal aColumn As Integer)
		Column = aColumn
	End Sub

	Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
		Dim item1 As ListViewItem
		Dim item2 As ListViewItem
		item1 = CType(x, ListViewItem)
		item2 = CType(y, ListViewItem)
		If (item1.ListView.Sorting = SortOrder.Ascending) Then
			Return item1.SubItems(Column).Text.CompareTo(item2.SubItems(Column).Text)
		Else
			Return item2.SubItems(Column).Text.CompareTo(item1.SubItems(Column).Text)
		End If
	End Function
End Class
