Imports Syncfusion.Windows.Forms.Grid

Partial Public Class dfrmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the cached survey areas of the main database shown on this form into dsCachedData
    ''' and returns their count, or -99 when there is no data.
    ''' </summary>
    Private Function loadCachedInfo() As Integer
        Return modCachedGrid.loadCachedInfo(sLoadMainDBPath, Me, dsCachedData, CM)
    End Function

    Private Sub SetDataGridTableStyles()
        modCachedGrid.SetDataGridTableStyles(grdSelect, dsCachedData)
    End Sub

    Private Sub grdSelect_QueryCellInfo(ByVal sender As Object, ByVal e As GridQueryCellInfoEventArgs)
        modCachedGrid.grdSelect_QueryCellInfo(grdSelect, e, bColHeaderCheckValue)
    End Sub

    Private Sub grdSelect_SaveCellInfo(ByVal sender As Object, ByVal e As GridSaveCellInfoEventArgs)
        modCachedGrid.grdSelect_SaveCellInfo(grdSelect, e, bColHeaderCheckValue)
    End Sub
End Class
