' Stands in for Syncfusion XlsIO's ExcelEngine, IApplication, IWorkbook, IWorksheet and the range,
' style and font members the exports use; it is not Syncfusion. Written from what WINPST's code
' uses: cell texts and bold cells are kept, and SaveAs writes them with NPOI, as .xls for a name
' ending in .xls and as .xlsx otherwise. These are classes, not interfaces: the callers only hold
' and call them.

Imports System.IO
Imports System.Linq
Imports NPOI.SS.Util
Imports Poi = NPOI.SS.UserModel

Namespace Syncfusion.XlsIO

    Public Class ExcelEngine
        Public ReadOnly Property Excel As New IApplication

        ''' <summary>Holds nothing to release; the workbooks are written by SaveAs.</summary>
        Public Sub Dispose()
        End Sub
    End Class

    Public Class IApplication
        Public ReadOnly Property Workbooks As New IWorkbooks
    End Class

    Public Class IWorkbooks
        ''' <summary>A new workbook with that many empty worksheets.</summary>
        Public Function Create(ByVal sheetCount As Integer) As IWorkbook
            Dim book As New IWorkbook
            For i As Integer = 1 To sheetCount
                book.Worksheets.Add(New IWorksheet("Sheet" & i))
            Next
            Return book
        End Function
    End Class

    Public Class IWorkbook
        Public ReadOnly Property Worksheets As New IWorksheets

        Public Sub SaveAs(ByVal fileName As String)
            Dim book As Poi.IWorkbook
            If Path.GetExtension(fileName).Equals(".xls", StringComparison.OrdinalIgnoreCase) Then
                book = New NPOI.HSSF.UserModel.HSSFWorkbook
            Else
                book = New NPOI.XSSF.UserModel.XSSFWorkbook
            End If
            Dim boldFont As Poi.IFont = book.CreateFont()
            boldFont.IsBold = True
            Dim boldStyle As Poi.ICellStyle = book.CreateCellStyle()
            boldStyle.SetFont(boldFont)

            For Each sheet As IWorksheet In Worksheets
                Dim target As Poi.ISheet = book.CreateSheet(sheet.Name)
                For Each p As Point In sheet.Texts.Keys.Union(sheet.BoldCells)
                    Dim row As Poi.IRow = If(target.GetRow(p.Y), target.CreateRow(p.Y))
                    Dim cell As Poi.ICell = If(row.GetCell(p.X), row.CreateCell(p.X))
                    If sheet.Texts.ContainsKey(p) AndAlso sheet.Texts(p) IsNot Nothing Then cell.SetCellValue(sheet.Texts(p))
                    If sheet.BoldCells.Contains(p) Then cell.CellStyle = boldStyle
                Next
            Next
            Using stream As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                book.Write(stream)
            End Using
            book.Close()
        End Sub

        ''' <summary>Drops the worksheets; the workbook is not used after this.</summary>
        Public Sub Close()
            Worksheets.Clear()
        End Sub
    End Class

    Public Class IWorksheets
        Inherits List(Of IWorksheet)
    End Class

    Public Class IWorksheet
        Friend ReadOnly Name As String
        ''' <summary>Cell texts by Point(column, row), both from 0.</summary>
        Friend ReadOnly Texts As New Dictionary(Of Point, String)
        Friend ReadOnly BoldCells As New HashSet(Of Point)

        Friend Sub New(ByVal sheetName As String)
            Name = sheetName
        End Sub

        ''' <summary>The cell or cells at an address such as "A1" or "A1:W1".</summary>
        Public ReadOnly Property Range(ByVal address As String) As IRange
            Get
                Return New IRange(Me, CellRangeAddress.ValueOf(address))
            End Get
        End Property
    End Class

    Public Class IRange
        Friend ReadOnly Sheet As IWorksheet
        Private ReadOnly area As CellRangeAddress

        Friend Sub New(ByVal owner As IWorksheet, ByVal cells As CellRangeAddress)
            sheet = owner
            area = cells
        End Sub

        Friend Iterator Function Cells() As IEnumerable(Of Point)
            For r As Integer = area.FirstRow To area.LastRow
                For c As Integer = area.FirstColumn To area.LastColumn
                    Yield New Point(c, r)
                Next
            Next
        End Function

        ''' <summary>The first cell's text; setting it sets every cell's.</summary>
        Public Property Text As String
            Get
                Dim s As String = Nothing
                sheet.Texts.TryGetValue(New Point(area.FirstColumn, area.FirstRow), s)
                Return s
            End Get
            Set(ByVal value As String)
                For Each p As Point In Cells()
                    sheet.Texts(p) = value
                Next
            End Set
        End Property

        Public ReadOnly Property CellStyle As IStyle
            Get
                Return New IStyle(Me)
            End Get
        End Property
    End Class

    Public Class IStyle
        Private ReadOnly range As IRange

        Friend Sub New(ByVal owner As IRange)
            range = owner
        End Sub

        Public ReadOnly Property Font As IFont
            Get
                Return New IFont(range)
            End Get
        End Property
    End Class

    Public Class IFont
        Private ReadOnly range As IRange

        Friend Sub New(ByVal owner As IRange)
            range = owner
        End Sub

        ''' <summary>True when the range's first cell is bold; setting it sets every cell.</summary>
        Public Property Bold As Boolean
            Get
                Return range.Sheet.BoldCells.Contains(range.Cells().First())
            End Get
            Set(ByVal value As Boolean)
                For Each p As Point In range.Cells()
                    If value Then range.Sheet.BoldCells.Add(p) Else range.Sheet.BoldCells.Remove(p)
                Next
            End Set
        End Property
    End Class

End Namespace
