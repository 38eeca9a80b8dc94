' Declares the fields of a Windows Forms dialog class, split across partial parts, that holds
' database file locations, data dates and versions, a cached-data grid, and active-ingredient and
' product lists. Most controls and data components are declared WithEvents, so any method in the
' class that names one in a Handles clause is wired to it and is rewired whenever the field is
' reassigned. OleDb connections, adapters and command objects sit beside the typed dsProducts
' dataset, giving the class what it needs to fill and write back DataSet tables through OLE DB.
' The private String and Boolean fields keep path and default-choice state for the members of the
' class that read them.
#Region "Imports"
Imports WINPST.clsdatasource_credentials
Imports WINPST.clsDBHelper
Imports WINPST.clsDBHelper.tableNames_winpst
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports WINPST.LoadProductData
#End Region

Partial Public Class frmDataManagement
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"
    ''' <summary>
    ''' String fields start as Nothing and Boolean fields as False, so these four hold no path or
    ''' flag until some member assigns them.
    ''' </summary>
    Private sLoadMainDBPath As String 'the pre-load database path
    Private sLoadSSURGODBPath As String 'the pre-loaded ssurgo database path
    Private sLoadsgblstssaid As String 'the pre-load ssa used for MapUnit maintenace form
    Private bLoadUseSSURGODB As Boolean
    ''' <summary>
    ''' Being Public and WithEvents, the notifier can be assigned from outside the class, and
    ''' handlers here declared with Handles mnNotify then follow the new instance; while it is
    ''' Nothing no events arrive.
    ''' </summary>
    Public WithEvents mnNotify As MNMsgNotify
#End Region
#Region "NOTIFY SDV - Not Updated"
    ''' <summary>
    ''' These plain Booleans raise no events and start False until set.
    ''' </summary>
    Private bUseMainDefault As Boolean
    Private bUseSSURGODefault As Boolean
    Friend WithEvents cbxDBSSURGODatabaseDefault As System.Windows.Forms.CheckBox
    Friend WithEvents tabMainDB As System.Windows.Forms.TabPage
    Friend WithEvents grpMainDB As System.Windows.Forms.GroupBox
    Friend WithEvents cbxDBMainDatabaseDefault As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Syncfusion MultiColumnComboBox rather than the standard ComboBox used for cboAIPCCode, so
    ''' its drop-down list can show several columns per row.
    ''' </summary>
    Friend WithEvents cboDBMain As Syncfusion.Windows.Forms.Tools.MultiColumnComboBox
    Friend WithEvents txtMDBDate As System.Windows.Forms.TextBox
    Friend WithEvents txtMDBSize As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnBrowseMainMDB As System.Windows.Forms.Button
#End Region
#Region "NOTIFY MDB SDV - Not Updated"
    ''' <summary>
    ''' Private and not WithEvents, so changes to this DataSet or table raise no Handles-wired
    ''' events in the class.
    ''' </summary>
    Private ddDataSet As DataSet
    Private ddMDBDataTable As DataTable
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtHumanToxDate As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPestPropDate As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDataVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEPARegDate As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
#End Region
#Region "Cached Data"
    Friend WithEvents pnlCachedBottom As System.Windows.Forms.Panel
    Friend WithEvents btnDeleteCache As System.Windows.Forms.Button
    Friend WithEvents pnlCachedTop As System.Windows.Forms.Panel
    Friend WithEvents grdSelect As Syncfusion.Windows.Forms.Grid.GridDataBoundGrid
    ''' <summary>
    ''' dsCachedData is Nothing until assigned; reading its Tables before then raises a
    ''' NullReferenceException.
    ''' </summary>
    Private dsCachedData As DataSet
    Private CM As CurrencyManager
    Friend WithEvents txtFishToxDate As System.Windows.Forms.TextBox
#End Region
    Friend WithEvents lblCachedInfo As System.Windows.Forms.Label
    Friend WithEvents btnChangeMainMDB As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents lblMDB As System.Windows.Forms.Label
    Friend WithEvents tbxMDBLocation As System.Windows.Forms.TextBox
    Friend WithEvents tabSoil As System.Windows.Forms.TabPage
    Friend WithEvents grpDataFilters As System.Windows.Forms.GroupBox
    Friend WithEvents tabAI As System.Windows.Forms.TabPage
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents tabChemical As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents grpAIName As System.Windows.Forms.GroupBox
    Friend WithEvents lstAI As System.Windows.Forms.ListBox
    Friend WithEvents cboAIPCCode As System.Windows.Forms.ComboBox
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents lstAltNames As System.Windows.Forms.ListBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Private, unlike the Friend controls around it, so only code within this class's partial
    ''' parts can reach this container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnResetAIs As System.Windows.Forms.Button
    Friend WithEvents btnResetProducts As System.Windows.Forms.Button
    Friend WithEvents chkAIAppRate As System.Windows.Forms.CheckBox
    Friend WithEvents chkAIAppMethod As System.Windows.Forms.CheckBox
    Friend WithEvents chkAIAppArea As System.Windows.Forms.CheckBox
    Friend WithEvents chkProdAppRate As System.Windows.Forms.CheckBox
    Friend WithEvents chkProdAppMethod As System.Windows.Forms.CheckBox
    Friend WithEvents chkProdAppArea As System.Windows.Forms.CheckBox
    Friend WithEvents grpAIResetManagement As System.Windows.Forms.GroupBox
    Friend WithEvents grpProdResetManagement As System.Windows.Forms.GroupBox
    Friend WithEvents btnSetName As System.Windows.Forms.Button
    ''' <summary>
    ''' For an OleDbDataAdapter, Fill runs its SelectCommand, and Update sends each changed row to
    ''' the InsertCommand, UpdateCommand or DeleteCommand according to the row's RowState; the
    ''' command sets numbered 1 and 2 sit beside adpUserProducts and adpProducts.
    ''' </summary>
    Friend WithEvents adpUserProducts As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
    Friend WithEvents adpProducts As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' Holds an instance of the typed dsProducts dataset; WithEvents lets handlers in the class
    ''' receive its events.
    ''' </summary>
    Friend WithEvents DsProducts1 As dsProducts
    Friend WithEvents lstUserProducts As System.Windows.Forms.ListBox
    Friend WithEvents lstProducts As System.Windows.Forms.ListBox
    Friend WithEvents btnRemoveProduct As System.Windows.Forms.Button
    Friend WithEvents btnAddProduct As System.Windows.Forms.Button
    Friend WithEvents lblssurgo As System.Windows.Forms.Label
    Friend WithEvents txtssurgopath As System.Windows.Forms.TextBox
    Friend WithEvents lblwinpst As System.Windows.Forms.Label
    Friend WithEvents txtwinpstpath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseSoilMDB As System.Windows.Forms.Button
    Friend WithEvents btnBrowBrowseMainMDB As System.Windows.Forms.Button
    ''' <summary>
    ''' ShowDialog on an OpenFileDialog returns DialogResult.OK only when a file is chosen, and
    ''' FileName then holds its full path.
    ''' </summary>
    Friend WithEvents DataBaseFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblPcCode As System.Windows.Forms.Label
    Friend WithEvents lblAI As System.Windows.Forms.Label

End Class
