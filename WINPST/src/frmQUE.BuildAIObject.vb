' Copies one DataGrid row into an active-ingredient object for the report code, locating each
' source column by its header name. Each lookup goes through modScreenFunctions.GridColIndex, and
' a column it cannot find is skipped rather than treated as an error. Rating values and their
' symbols are copied only when the caller asks for them. Any exception is logged and swallowed, so
' the caller always gets control back, possibly with a partly filled object.
Imports PstDataModel
Imports PstPanel
Imports pcrisk
Imports System.Math
Imports System.Data.SqlClient
Imports Syncfusion.Shared.Base
Imports Syncfusion.XlsIO.Base
Imports System
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports Syncfusion.Xls
Imports Syncfusion.XlsIO
Imports System.Windows.Forms

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

#Region "Methods: Reports"
    ''' <summary>
    ''' Fills AI in place from row i of mygrid; nothing is returned. A field whose column is missing
    ''' keeps whatever value AI already held, so the caller should pass a fresh object if stale
    ''' values must not leak between rows.
    ''' </summary>
    Private Sub BuildAIObject(ByRef AI As clsActiveIngredient, ByRef mygrid As DataGrid, ByVal i As Short, ByVal bIncludeRatings As Boolean)
        Try
            Dim x As Short = modScreenFunctions.GridColIndex("Product", mygrid)
            ' This placeholder survives only when the grid has no Product column. If the column
            ' exists, its value replaces it, and a DBNull cell becomes an empty string.
            AI.product = "*ACTIVE INGREDIENTS*"
            ' Each assignment repeats one pattern. GridColIndex returns -1 when the header is
            ' absent, and the assignment is then skipped. Otherwise a DBNull cell is stored as ""
            ' and any other cell value is stored as it is.
            If x <> -1 Then AI.product = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("NAME", mygrid)
            If x <> -1 Then AI.Name = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("PCCODE", mygrid)
            If x <> -1 Then AI.PC_CODE = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("PH", mygrid)
            If x <> -1 Then AI.PH = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("HL", mygrid)
            If x <> -1 Then AI.HL = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("KOC", mygrid)
            If x <> -1 Then AI.KOC = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("PC_pct", mygrid)
            If x <> -1 Then AI.PC_Pct = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("SOL", mygrid)
            If x <> -1 Then AI.SOL = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("HUMANTOX", mygrid)
            If x <> -1 Then AI.HUMANTOX = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("HUMANTOXTYPE", mygrid)
            If x <> -1 Then AI.HUMANTOXTYPE = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("MATC", mygrid)
            If x <> -1 Then AI.MATC = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("STV", mygrid)
            If x <> -1 Then AI.STV = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("APP_AREA", mygrid)
            If x <> -1 Then AI.APPAREA = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("APP_METH", mygrid)
            If x <> -1 Then AI.APPMETH = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("APP_RATE", mygrid)
            If x <> -1 Then AI.APPRATE = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            x = modScreenFunctions.GridColIndex("RegNum", mygrid)
            If x <> -1 Then AI.RegNum = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
            ' The rating columns are read only when bIncludeRatings is set. The symbol conversions
            ' that follow run inside this block even when some rating columns were absent, so they
            ' convert whatever value those fields already held.
            If bIncludeRatings = True Then
                x = modScreenFunctions.GridColIndex("PLP", mygrid)
                If x <> -1 Then AI.PLP = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
                x = modScreenFunctions.GridColIndex("PARP", mygrid)
                If x <> -1 Then AI.PARP = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
                x = modScreenFunctions.GridColIndex("PSRP", mygrid)
                If x <> -1 Then AI.PSRP = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
                x = modScreenFunctions.GridColIndex("EATHuman", mygrid)
                If x <> -1 Then AI.EATHuman = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
                x = modScreenFunctions.GridColIndex("EATMATC", mygrid)
                If x <> -1 Then AI.EATMATC = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
                x = modScreenFunctions.GridColIndex("EATSTV", mygrid)
                If x <> -1 Then AI.EATSTV = IIf(IsDBNull(mygrid.Item(i, x)), "", mygrid.Item(i, x))
                'rating symbols
                AI.symbolEATHuman = Ratings.symbolic_rating(AI.EATHuman)
                ' Each symbol is derived only from the rating field just filled above. A symbol
                ' can therefore be no more current than the value it was built from.
                AI.symbolEATMATC = Ratings.symbolic_rating(AI.EATMATC)
                AI.symbolEATSTV = Ratings.symbolic_rating(AI.EATSTV)
                AI.symbolPARP = Ratings.symbolic_rating(AI.PARP)
                AI.symbolPLP = Ratings.symbolic_rating(AI.PLP)
                AI.symbolPSRP = Ratings.symbolic_rating(AI.PSRP)
            End If
        Catch exSavePathApp As Exception
            ' The log entry is tagged with the form's ToString plus "+BuildAIObject". Fields
            ' assigned before the failure stay set, and later fields are left unchanged.
            putLogFunctions.WriteToErrorLogFile(exSavePathApp.Message, exSavePathApp, Me.ToString & "+BuildAIObject")
        End Try

    End Sub
#End Region

End Class
