' Builds an OLE DB connection string for the main Jet database from the path in sgblMainDBPath and
' gives it to both form connections when the form is constructed. Dispose releases the components
' container before the base form cleans up. The remaining fields hold a typed dataset, two named
' working tables, loading and change flags, and two row colours for grids.
Imports System.IO
Imports System
Imports System.Windows.Forms
Imports Syncfusion.Shared
Imports Syncfusion.Windows.Forms.Grid
Imports Syncfusion.Windows.Forms
Imports Syncfusion.Drawing
Imports Syncfusion.Windows.Forms.ScreenTip
Imports Syncfusion.Windows.Forms.Tools
Imports System.Data
Imports System.Data.OleDb
Imports WINPST.FieldDataDsTableAdapters


Partial Public Class frmDataManagement
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Form Events"
    ''' <summary>
    ''' The connection strings are set after InitializeComponent. Both connections get the same
    ''' string, so they open the same database file.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        '-----READ IN MAIN DB PATH
        'read mainowledge database location
        _sconnect = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=" & sgblMainDBPath & ";Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System database="""";" & _
        "Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine Type=4;" & _
        "Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;" & _
        "Jet OLEDB:New Database Password="""";Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;" & _
        "Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False"

        'set the main db connection
        OleDbConnection1.ConnectionString = (_sconnect)
        OleDbConnection2.ConnectionString = (_sconnect)


    End Sub
    'Dispose method
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, only the base class runs, and the managed components container
        ' is left alone.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region


#Region "Working DataSet Declarations"
    ''' <summary>
    ''' WithEvents lets methods handle this dataset's events through Handles clauses.
    ''' </summary>
    Friend WithEvents DsUserProducts1 As New dsUserProducts
    Dim dtProducts As New DataTable("ProductsTable")
    Dim dtUserProducts As New DataTable("UserProductsTable")
#End Region


#Region "User Database Creation"

#Region "Main Pest database location"

    Dim bDDLoaded As Boolean = False
    Dim bDDMDBLoaded As Boolean = False
    Dim bTabchange As Boolean = False
    Dim bDBMainChanged As Boolean = False
#End Region

#Region " GENERIC Database functions "



#End Region

#End Region

#Region "Data grid stuff"

    Dim bColHeaderCheckValue As Boolean = False
    Dim Color_RowEven As Color = Color.AliceBlue
    Dim Color_RowOdd As Color = Color.White
  
#End Region

#Region "Windows Form Designer generated code "

    'Required by the Windows Form Designer

#End Region

End Class
