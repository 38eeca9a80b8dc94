' Extends the WinForms DataGrid with click-to-select-row behaviour, helpers that refresh or scroll
' the bound view, and case-insensitive prefix searches over a column or over a relation's child
' rows. Row selection runs only while SelectEntireRow is True, and a click on a column header
' clears it. The search methods read through DataSource, which must be set before they are called.
Imports System.Drawing
Imports System.Windows.Forms
Public Class WINPSTGrid
    Inherits DataGrid
    ''' <summary>
    ''' Starts True; once a header click clears it, only the property setter turns it back on.
    ''' </summary>
    Private _SelectEntireRow As Boolean = True
    Public Property SelectEntireRow() As Boolean
        Get
            Return _SelectEntireRow
        End Get
        Set(ByVal Value As Boolean)
            _SelectEntireRow = Value
        End Set
    End Property

    ''' <summary>
    ''' A cell click makes that cell current and highlights its whole row, a header click switches
    ''' row selection off, and clicks on any other part of the grid are ignored.
    ''' </summary>
    Private Sub myMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        If SelectEntireRow = True Then
            Dim hti As DataGrid.HitTestInfo
            Dim pt As Point
            pt = New Point(e.X, e.Y)
            hti = HitTest(pt)
            If hti.Type = DataGrid.HitTestType.Cell Then
                CurrentCell = New DataGridCell(hti.Row, hti.Column)
                Me.Select(hti.Row)
            Else
                If hti.Type = DataGrid.HitTestType.ColumnHeader Then
                    _SelectEntireRow = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the rows of the grid's view after its RowFilter changed. Mono's DataGrid keeps its own
    ''' row list when the view goes to no rows and back, until its list manager is refreshed.
    ''' </summary>
    Public Sub FollowView()
        If Not DataSource Is Nothing Then CType(BindingContext(DataSource), CurrencyManager).Refresh()
    End Sub

    Public Sub ScrollToRow(ByVal row As Integer)
        If Not DataSource Is Nothing Then
            ' Hands row to the grid's own vertical-scroll handler as the new scroll value.
            GridVScrolled(Me, New System.Windows.Forms.ScrollEventArgs(System.Windows.Forms.ScrollEventType.LargeIncrement, row))
        End If
    End Sub
    ''' <summary>
    ''' Returns the first row of the bound list whose text in column col starts with sFind, ignoring
    ''' case; it returns -1 for a negative col or no match, and 0 (the default return value) when
    ''' sFind is blank.
    ''' </summary>
    Public Function LocateText(ByVal sFind As String, ByVal col As Short) As Integer
        Dim input As Object
        Dim rowCt As Integer
        Dim findLen, i, pos, r As Integer
        Dim thisString As String
        Dim CM As CurrencyManager
        CM = CType(BindingContext.Item(Me.DataSource), CurrencyManager)
        rowCt = CM.Count
        findLen = Len(sFind)
        If col < 0 Then
            LocateText = -1
        Else
            If Trim(sFind) = "" Then
                Exit Function
            Else
                LocateText = -1
                For r = 0 To rowCt - 1
                    input = Me.Item(r, CInt(col))

                    ' If parameter is numeric
                    ' then strip off leading zeroes.
                    ' Used if it's the Commodity columm.
                    If IsNumeric(sFind) Then
                        thisString = System.Convert.ToString(input)
                        ' This part handles the commod code
                        If col = 1 Then
                            ' Example in column 1: sFind "42" and cell "0042A" give "42A" once the
                            ' zeros are gone, then "42" after truncation, which is a match.
                            While thisString.StartsWith("0")
                                thisString = thisString.Substring(1, Len(thisString) - 1)
                            End While
                        End If
                        ' A cell shorter than the search text can't match, so its row is skipped.
                        If findLen <= Len(thisString) Then
                            thisString = thisString.Substring(0, findLen)
                        Else
                            Continue For
                        End If
                        pos = String.Compare(thisString, 0, sFind, 0, sFind.Length, True)
                        If pos = 0 Then
                            LocateText = r
                            Exit Function
                        End If
                    Else
                        ' At most sFind.Length characters are compared, so a cell shorter than
                        ' sFind fails.
                        pos = String.Compare(input.ToString, 0, sFind, 0, sFind.Length, True)
                        If pos = 0 Then
                            LocateText = r
                            Exit Function
                        End If
                    End If
                Next
            End If
        End If
    End Function
    ''' <summary>
    ''' True when any child of parentRow under the DataSource's first relation has a column col
    ''' value starting with sFind, ignoring case; no children gives False.
    ''' </summary>
    Public Function SearchChildRows(ByVal sFind As String, ByVal col As Short, ByVal parentRow As DataRow) As Boolean
        Dim cRow As DataRow
        Dim input As Object
        Dim relName As String
        Dim children() As DataRow

        SearchChildRows = False
        relName = Me.DataSource.Relations(0).ToString
        children = parentRow.GetChildRows(relName)

        For Each cRow In children
            ' Check row for search text.
            input = cRow(CInt(col))

            If String.Compare(input.ToString, 0, sFind, 0, sFind.Length, True) = 0 Then
                SearchChildRows = True
            End If
        Next
    End Function

End Class
