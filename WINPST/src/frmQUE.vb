' Declares the fields and controls of a Windows Forms query window, with its constructor and its
' Dispose override. The constructor runs the base form constructor, then the field initializers,
' then InitializeComponent, so the collections, tables and datasets created with New exist before
' any control is built. Dispose releases the components container only on an explicit dispose,
' then always hands off to the base form. Each control, adapter, command and dataset declared
' WithEvents can have Handles-based event handlers attached to whatever instance is assigned to
' it.
#Region " Imports "

Imports System.Data.OleDb

#End Region  'Imports

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

# Region " Variables "

    ''' <summary>
    ''' Starts False, so no syncing happens until something sets it to True.
    ''' </summary>
    Public gblSyncProductAIs As Boolean = False 'toggles autopopulation of Product AIs with QUE AIs
    ' Used in Load Sub and QUE_ACTIVATE
    Private l_size As Long
    ''' <summary>
    ''' Both tooltip fields are declared without New, so they hold Nothing until an instance is
    ''' assigned.
    ''' </summary>
    Public frmQueToolTip As System.Windows.Forms.ToolTip
    Public frmQueToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Shared means one slot serves every frmQUE instance. It starts as Nothing and is never set by
    ''' the code shown here.
    ''' </summary>
    Private Shared m_frmQUE As frmQUE
    ''' <summary>
    ''' Declared without New, so it is Nothing until a ListView is assigned to it.
    ''' </summary>
    Public xxlv As ListView
    ''' <summary>
    ''' These three collections are created by field initializers. Those run right after MyBase.New
    ''' and before InitializeComponent, so each instance has them before the constructor body
    ''' continues.
    ''' </summary>
    Public xxSoils As New clsSoilsCollection ' a collection to hold all soils in a query
    Public xxAIs As New clsAIsCollection ' a collection to hold all AIs in a query
    Public xxInteractions As New clsInteractionsCollection ' a collection to hold all interactions on screen
    ''' <summary>
    ''' The constructor argument sets the DataTable's TableName to "ProdType". A DataSet that later
    ''' holds this table finds it by that name.
    ''' </summary>
    Private dtProdType As New DataTable("ProdType")
    ''' <summary>
    ''' These filter and search strings start as empty strings rather than Nothing. Concatenating
    ''' them into filter expressions therefore never meets a null reference.
    ''' </summary>
    Public SoilFilter As String = "" ' String applied to Soil ListView Filter
    Public SoilPCTFilter As String = "" ' Filter applied to  part of Soil ListView that contains Percentage Value that can be TEXT/LIKE
    Public SoilSearch As String = "" 'String used to find Soils in the Grid
    Public AIFilter As String = "" ' String applied to AI ListView Filter
    Public AISearch As String = "" ' String used to find AIs in the Grid
    Public ProductFilter As String = "" ' String applied to Product ListView Filter
    Public ProductSearch As String = "" ' String applied to Product ListView Search
    ''' <summary>
    ''' No size is given, so the array is Nothing until it is assigned or ReDim'd.
    ''' </summary>
    Private parameterarray() As String
    ''' <summary>
    ''' These three have no initializer and start as Nothing. VB's = operator treats a Nothing
    ''' string as equal to "", so a test like SavedJobTypeFilter = "" is True either way.
    ''' </summary>
    Public SavedJobTypeFilter As String 'used when filtering saved jobs by Type
    Public SavedJobCategoryFilter As String 'used when filtering saved jobs by Category
    Public SavedJobGroupFilter As String 'used when filtering saved jobs by Group
    ''' <summary>
    ''' Starts False on each new form instance.
    ''' </summary>
    Private DirtyAIFlag As Boolean = False
    ''' <summary>
    ''' Typed as the general Array class, so it can hold an array of any element type or rank. It is
    ''' Nothing until assigned.
    ''' </summary>
    Friend aSymbol As Array
    Friend sObj As WinPstSoil
    Private sLastTextureCode As String
    ''' <summary>
    ''' Nothing until a DataSet is assigned.
    ''' </summary>
    Private dsTTips As DataSet
    Private sPCTCOMPSearch As String

    ''' <summary>
    ''' With WithEvents, assigning a new instance detaches Handles-based handlers from the old
    ''' object and attaches them to the new one.
    ''' </summary>
    Friend WithEvents pnlSavedJobs As System.Windows.Forms.Panel
    Friend WithEvents btnScenarioDelete As System.Windows.Forms.Button
    Friend WithEvents btnScenarioEdit As System.Windows.Forms.Button
    Friend WithEvents grdSavedJobs As WINPSTGrid
    Friend WithEvents pnlButtonSaveJob As System.Windows.Forms.Panel
    Friend WithEvents btnSaveJob As System.Windows.Forms.Button
    Friend WithEvents grdSavedChems As WINPSTGrid
    Friend WithEvents btnClearQueue As System.Windows.Forms.Button
    Friend WithEvents lblExcludePCT_Comp As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents wbWINPSTPage As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' Public and WithEvents, so code outside the form can replace the instance while the form's
    ''' Handles clauses keep following it.
    ''' </summary>
    Public WithEvents mnNotify As MNMsgNotify

#End Region  'Variables

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New must come first. VB then runs the field initializers before InitializeComponent
    ''' builds the controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ' Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed members are released only when disposing is True. On the finalizer path (False),
        ' those objects may already have been finalized.
        If disposing Then
            ' The container can be Nothing when no designer component needed one. This check
            ' avoids a NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether disposing is True or False, so the base Form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

#End Region

#Region " Declarations "

    Friend WithEvents lvSoils As System.Windows.Forms.ListView
    Friend WithEvents lvChemicals As System.Windows.Forms.ListView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label

    ''' <summary>
    ''' A connection object does nothing until it is opened, or until an adapter opens it itself
    ''' during Fill or Update.
    ''' </summary>
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents adpProducts As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents grdProducts As WINPSTGrid
    Friend WithEvents cboProdType As System.Windows.Forms.ComboBox
    Friend WithEvents cboJobType As System.Windows.Forms.ComboBox
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents grdQUESoil As WINPSTGrid
    Friend WithEvents grdAIs As WINPSTGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboChgSurveyArea As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These tables and datasets are built when the form is constructed. Their names set TableName:
    ''' "Soil_ma", "AITable" and "AlternateNames".
    ''' </summary>
    Friend dtSoil As New DataTable("Soil_ma")
    Friend dtAI As New DataTable("AITable")
    Friend dtAIAltName As New DataTable("AlternateNames")
    ''' <summary>
    ''' "Table" is the name DbDataAdapter.Fill gives a result table when no table name is passed. A
    ''' plain Fill into a DataSet holding this table would therefore match it by name.
    ''' </summary>
    Friend dtProducts As New DataTable("Table")
    Friend dsAIs As New DataSet
    Friend dsProducts As New DataSet
    Friend dsSurveyArea As New DataSet
    ''' <summary>
    ''' Typed DataSet instance created with the form, so its schema exists before any data is
    ''' loaded.
    ''' </summary>
    Friend dsQUESoils As New dsSoils
    ''' <summary>
    ''' Created empty, with no SelectCommand, and cmdAIupdate has no Connection or CommandText. Both
    ''' must be configured before they can run.
    ''' </summary>
    Friend daAIs As New OleDbDataAdapter
    Friend cmdAIupdate As New OleDbCommand
    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    ''' <summary>
    ''' Numbered command sets pair with the numbered adapters and connections. Each adapter reads
    ''' and writes only through the command objects assigned to it.
    ''' </summary>
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
    Friend WithEvents txtSoilsContains As System.Windows.Forms.TextBox
    Friend WithEvents cboFindProducts As System.Windows.Forms.ComboBox

    Friend WithEvents txtProductsContains As System.Windows.Forms.TextBox
    Friend WithEvents cboFindSoils As System.Windows.Forms.ComboBox
    Friend WithEvents grpFilterSoils As System.Windows.Forms.GroupBox
    Friend WithEvents grpFilterProducts As System.Windows.Forms.GroupBox
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents grpFilterAI As System.Windows.Forms.GroupBox
    Friend WithEvents cboFindAI As System.Windows.Forms.ComboBox
    Friend WithEvents txtAIsContains As System.Windows.Forms.TextBox
    Friend WithEvents chkSearchAltNames As System.Windows.Forms.CheckBox
    Friend WithEvents OleDbSelectCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand2 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection3 As System.Data.OleDb.OleDbConnection
    Friend WithEvents tabSoils As System.Windows.Forms.TabPage
    Friend WithEvents tabAIs As System.Windows.Forms.TabPage
    Friend WithEvents tabProducts As System.Windows.Forms.TabPage
    ''' <summary>
    ''' DsSavedJob1 and DsSavedJob2 are separate instances of the same typed DataSet. Rows filled
    ''' into one are not seen in the other.
    ''' </summary>
    Friend WithEvents DsSavedJob1 As DsSavedJob
    Friend WithEvents adpSavedJob As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents adpJobChems As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents DsJobChems As dsJobChems
    Friend WithEvents OleDbSelectCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand3 As System.Data.OleDb.OleDbCommand
    Friend WithEvents grdSavedSoils As WINPSTGrid
    ''' <summary>
    ''' A DataView filters and sorts its table without copying rows. Changes made through the view
    ''' edit the underlying DataTable.
    ''' </summary>
    Friend WithEvents dvSavedChems As System.Data.DataView
    Friend WithEvents adpJobSoils As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand4 As System.Data.OleDb.OleDbCommand
    Friend WithEvents DsJobSoils As dsJobSoils
    Friend WithEvents dvSavedSoils As System.Data.DataView
    Friend WithEvents dvSavedJobs As System.Data.DataView
    Friend WithEvents cboJobCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboJobGroup As System.Windows.Forms.ComboBox
    Friend WithEvents adpProdTypeCBO As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand5 As System.Data.OleDb.OleDbCommand
    ''' <summary>
    ''' The field has the same name as its typed DataSet class. VB resolves DsProdType by context,
    ''' as the field when used in an expression and as the type in declarations.
    ''' </summary>
    Friend WithEvents DsProdType As DsProdType
    Friend WithEvents adpSoils As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents tabScenario As System.Windows.Forms.TabPage
    Friend WithEvents btnListProducts As System.Windows.Forms.Button
    Friend WithEvents btnAltNames As System.Windows.Forms.Button
    Friend WithEvents btnListAIs As System.Windows.Forms.Button
    Friend WithEvents chkSoilManage As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoilProps As System.Windows.Forms.CheckBox
    Friend WithEvents chkSoilRatings As System.Windows.Forms.CheckBox
    Friend WithEvents chkProdManage As System.Windows.Forms.CheckBox
    Friend WithEvents chkAIManage As System.Windows.Forms.CheckBox
    Friend WithEvents chkAIProps As System.Windows.Forms.CheckBox
    Friend WithEvents chkAIRatings As System.Windows.Forms.CheckBox
    Friend WithEvents adpUserProducts As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand6 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection4 As System.Data.OleDb.OleDbConnection
    Friend WithEvents DsSavedJob2 As DsSavedJob
    Friend WithEvents OleDbSelectCommand7 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand5 As System.Data.OleDb.OleDbCommand
    Friend WithEvents tabInteractions As System.Windows.Forms.TabPage
    Friend WithEvents lstvwInteractions As System.Windows.Forms.ListView
    Friend WithEvents grpRainfall As System.Windows.Forms.GroupBox
    Friend WithEvents rdoRainIsHigh As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRainIsLow As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSoilBeginsWith As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSoilContains As System.Windows.Forms.RadioButton
    Friend WithEvents rdoProductBeginsWith As System.Windows.Forms.RadioButton
    Friend WithEvents rdoProductContains As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAIBeginsWith As System.Windows.Forms.RadioButton
    Friend WithEvents rdoAIContains As System.Windows.Forms.RadioButton
    Friend WithEvents lblSoils As System.Windows.Forms.Label
    Friend WithEvents lblPesticides As System.Windows.Forms.Label
    Friend WithEvents lblFoundNumRecs As System.Windows.Forms.Label
    Friend WithEvents lblAIsFound As System.Windows.Forms.Label
    Friend WithEvents lblFilterMsg As System.Windows.Forms.Label
    Friend WithEvents txtExcludePCT_COMP As System.Windows.Forms.TextBox
    Friend WithEvents grpExcludePComp As System.Windows.Forms.GroupBox
    Friend WithEvents lblViewDatasources As System.Windows.Forms.Label
    ''' <summary>
    ''' ContextMenu is the older WinForms menu class. It is not the same type as ContextMenuStrip,
    ''' and the two are not interchangeable.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel

#End Region 'Declarations

End Class
