' Declares the state and controls of an options form, which is one part of a partial class. The
' state includes status-bar message constants, pairs of public and private change flags,
' remembered path strings, and a form-state property. Assigning that property stores the value and
' then immediately passes it to SetFormState. The controls are WithEvents fields: OLE DB data
' objects, tab pages, colour pickers, Syncfusion integer boxes, button-edit path fields and a
' data-bound grid. Disposal frees the components container before handing off to the base form.
Imports System
Imports System.Configuration
Imports System.Data.OleDb
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports System.Drawing
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Partial Public Class dfrmOptions
  Inherits System.Windows.Forms.Form
#Region " Variables and Definitions "
  'For .net 2003 and higher compatibility
  Dim configurationAppSettings As NameValueCollection = System.Configuration.ConfigurationManager.AppSettings

  ''' <summary>
  ''' Fixed status texts for the ready, changed and saved states. The error text is a separate
  ''' non-constant field because its wording can vary at run time.
  ''' </summary>
  Private Const sMsgReady As String = "Ready ..."
  Private Const sMsgChanges As String = "Changes made - click Save to save your changes."
  Private Const sMsgSaved As String = "Changes saved OK."
  ''' <summary>
  ''' In Visual Basic the trailing As applies to every name in the list, so both of these are String
  ''' and start as Nothing. The same rule types every multi-name declaration below.
  ''' </summary>
  Private sLoadMainDBPath, sLoadSSURGODBPath As String
  ''' <summary>
  ''' Both flags start False until code assigns them.
  ''' </summary>
  Private bUseMainDefault, bUseSSURGODefault As Boolean
  Private sMsgError As String

  ''' <summary>
  ''' Public so that the code which opens this form can read, after it closes, which categories were
  ''' altered. Each flag defaults to False.
  ''' </summary>
  Public bWinpstDatabaseChanged, bSSURGODatabaseChanged, bSoilsColorsChanged, bDMColorsChanged, bToolTipsChanged As Boolean
  ''' <summary>
  ''' Both DataSets are created with the instance, so they are never Nothing unless they are
  ''' reassigned.
  ''' </summary>
  Dim dsOptionsChanges As New DataSet
  Dim dsPstUpdChanges As New DataSet
  ''' <summary>
  ''' Private counterparts of the public flags above, one per category, each explicitly initialised
  ''' False.
  ''' </summary>
  Private bMyWinpstDatabaseChanged As Boolean = False
  Private bMySSURGODatabaseChanged As Boolean = False
  Private bMySoilsColorsChanged As Boolean = False
  Private bMyDMColorsChanged As Boolean = False
  Private bMyToolTipsChanged As Boolean = False
  ''' <summary>
  ''' Both default to False.
  ''' </summary>
  Private bDBMainflag, bDBSSURGOflag As Boolean

  ''' <summary>
  ''' Initialised False, so a fresh form reports no rainfall change.
  ''' </summary>
  Private bRainfallChanged As Boolean = False

  ''' <summary>
  ''' Five String holders declared together, all Nothing until set.
  ''' </summary>
  Private sPriorLocReports, sPriorLocExports, sPriorLocWebpage, sPriorDBMainEdit, sPriorDBSSURGOEdit As String


#End Region

#Region " Form enable/disable "
  ''' <summary>
  ''' Backing field for mCurrentFormState. Writing this field directly skips the SetFormState call
  ''' that the property setter makes.
  ''' </summary>
  Private eCurrentFormState As formState
  ''' <summary>
  ''' Starts at the formState enum's zero value, like the field above. mHasChanged starts False.
  ''' </summary>
  Private mPreviousFormState As formState
  Private mHasChanged As Boolean

  ''' <summary>
  ''' Reading returns the backing field with no side effects. Every assignment reruns SetFormState,
  ''' even when the new value equals the old one.
  ''' </summary>
  Public Property mCurrentFormState() As dfrmOptions.formState
    Get
      Return eCurrentFormState
    End Get
    Set(ByVal Value As dfrmOptions.formState)
      ' The field is stored before SetFormState runs, so any read of mCurrentFormState during that
      ' call already returns the new value.
      eCurrentFormState = Value
      SetFormState(eCurrentFormState)
    End Set
  End Property

#End Region
#Region "Form Components"
  ''' <summary>
  ''' Nothing until assigned. Any member that reads it first must be able to handle a missing
  ''' DataSet.
  ''' </summary>
  Private dsCachedData As DataSet
  ''' <summary>
  ''' Explicitly starts unchecked (False).
  ''' </summary>
  Private bColHeaderCheckValue As Boolean = False
  ''' <summary>
  ''' Nothing until code obtains a CurrencyManager for a binding source.
  ''' </summary>
  Dim CM As CurrencyManager


  ''' <summary>
  ''' Paired colours named for even and odd rows, AliceBlue and White, ready for banded row shading.
  ''' </summary>
  Dim Color_RowEven As Drawing.Color = System.Drawing.Color.AliceBlue
  Dim Color_RowOdd As Drawing.Color = System.Drawing.Color.White

  ''' <summary>
  ''' WithEvents lets methods attach to these controls' events through Handles clauses. Reassigning
  ''' a field moves those handlers to the new object.
  ''' </summary>
  Friend WithEvents cbxLocWebpage As System.Windows.Forms.CheckBox
  Friend WithEvents tabLogging As System.Windows.Forms.TabPage
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents rbtnLogEOff As System.Windows.Forms.RadioButton
  Friend WithEvents rbtnLogEOn As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents rbtnLogDTwo As System.Windows.Forms.RadioButton
  Friend WithEvents rbtnLogDOne As System.Windows.Forms.RadioButton
  Friend WithEvents rbtnLogDOff As System.Windows.Forms.RadioButton
  Friend WithEvents rbtnLogDThree As System.Windows.Forms.RadioButton
  Friend WithEvents txtLocWebpage As System.Windows.Forms.TextBox
  Friend WithEvents wbWPstPage As System.Windows.Forms.WebBrowser
  ''' <summary>
  ''' Public, so code outside the form can replace this MNMsgNotify object. Any Handles-bound
  ''' handlers then follow the replacement.
  ''' </summary>
  Public WithEvents mnNotify As MNMsgNotify
#End Region
#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' Every control field declared here is Nothing until InitializeComponent runs, so no code should
  ''' touch a control before this call returns.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Managed components are released only when disposing is True, meaning an explicit Dispose call
  ''' rather than finalisation. The base form is disposed in both cases.
  ''' </summary>
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      ' The container can be Nothing if no designer component was added to it, and this check
      ' prevents a null reference in that case.
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    ' Runs last, so the base form is torn down only after this form's own components have been
    ' released.
    MyBase.Dispose(disposing)
  End Sub

#End Region

  ''' <summary>
  ''' Holds designer-created components that are not controls, so they can be disposed together in
  ''' Dispose.
  ''' </summary>
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' A typed DataSet plus an OLE DB connection and a data adapter. The adapter's select, insert,
  ''' update and delete commands are declared separately below.
  ''' </summary>
  Friend WithEvents objdsOptions As dsOptions
  Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
  Friend WithEvents OleDbDataAdapter1 As System.Data.OleDb.OleDbDataAdapter
  Friend WithEvents btnUpdate As System.Windows.Forms.Button
  ''' <summary>
  ''' The four adapter commands. During an adapter Update, the insert, update and delete commands
  ''' apply added, modified and deleted rows respectively.
  ''' </summary>
  Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
  Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
  Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
  Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
  Friend WithEvents cboStartScreen As System.Windows.Forms.ComboBox
  Friend WithEvents pnlBottom As System.Windows.Forms.Panel
  Friend WithEvents pnlTop As System.Windows.Forms.Panel
  Friend WithEvents tabOptions As System.Windows.Forms.TabControl
  Friend WithEvents tabDatabases As System.Windows.Forms.TabPage
  Friend WithEvents tabLocations As System.Windows.Forms.TabPage
  Friend WithEvents tabToolTips As System.Windows.Forms.TabPage
  Friend WithEvents tabSiteConditions As System.Windows.Forms.TabPage
  Friend WithEvents tabColors As System.Windows.Forms.TabPage
  Friend WithEvents lblWinPstDatabaseDate As System.Windows.Forms.Label
  Friend WithEvents lblWinPstDatabaseSize As System.Windows.Forms.Label
  Friend WithEvents lblSSURGODatabaseSize As System.Windows.Forms.Label
  Friend WithEvents lblSSURGODatabaseDate As System.Windows.Forms.Label
  Friend WithEvents grpGridColumnHeaders As System.Windows.Forms.GroupBox
  Friend WithEvents cbxGridColumnHeaders As System.Windows.Forms.CheckBox
  Friend WithEvents lblGridColumnHeadersPopup As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents lblGridColumnHeadersRVisible As System.Windows.Forms.Label
  Friend WithEvents grpOtherControls As System.Windows.Forms.GroupBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents lblOtherControlsRVisible As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents lblOtherControlsPopup As System.Windows.Forms.Label
  Friend WithEvents cbxOtherControls As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents cbxLocReports As System.Windows.Forms.CheckBox
  Friend WithEvents cbxLocExports As System.Windows.Forms.CheckBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents rbtnSCondLow As System.Windows.Forms.RadioButton
  Friend WithEvents rbtnSCondHigh As System.Windows.Forms.RadioButton
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
  Friend WithEvents btnSoilsColor2 As System.Windows.Forms.Button
  Friend WithEvents txtSoilsColor2 As System.Windows.Forms.TextBox
  Friend WithEvents btnSoilsColor1 As System.Windows.Forms.Button
  Friend WithEvents txtSoilsColor1 As System.Windows.Forms.TextBox
  Friend WithEvents grpColorsSoils As System.Windows.Forms.GroupBox
  Friend WithEvents grpColorsDManagement As System.Windows.Forms.GroupBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents cboSoilsColorName1 As System.Windows.Forms.ComboBox
  Friend WithEvents cboSoilsColorName2 As System.Windows.Forms.ComboBox
  Friend WithEvents cboSoilsColorText As System.Windows.Forms.ComboBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents btnSoilsColorText As System.Windows.Forms.Button
  Friend WithEvents txtSoilsColorText As System.Windows.Forms.TextBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents cboDMColorText As System.Windows.Forms.ComboBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents btnDMColorText As System.Windows.Forms.Button
  Friend WithEvents txtDMColorText As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents cboDMColorName2 As System.Windows.Forms.ComboBox
  Friend WithEvents cboDMColorName1 As System.Windows.Forms.ComboBox
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents btnDMColor2 As System.Windows.Forms.Button
  Friend WithEvents txtDMColor2 As System.Windows.Forms.TextBox
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents btnDMColor1 As System.Windows.Forms.Button
  Friend WithEvents txtDMColor1 As System.Windows.Forms.TextBox
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents btnClose As System.Windows.Forms.Button
  Friend WithEvents cbxDBMainDatabaseDefault As System.Windows.Forms.CheckBox
  Friend WithEvents cbxDBSSURGODatabaseDefault As System.Windows.Forms.CheckBox
  Friend WithEvents grpDBMainDatabase As System.Windows.Forms.GroupBox
  Friend WithEvents txtDBMainDatabaseDate As System.Windows.Forms.TextBox
  Friend WithEvents txtDBMainDatabaseSize As System.Windows.Forms.TextBox
  Friend WithEvents grpDBSSURGODatabase As System.Windows.Forms.GroupBox
  Friend WithEvents txtDBSSURGODatabaseDate As System.Windows.Forms.TextBox
  Friend WithEvents txtDBSSURGODatabaseSize As System.Windows.Forms.TextBox
  ''' <summary>
  ''' Syncfusion integer-only text boxes, which accept whole numbers rather than free text.
  ''' </summary>
  Friend WithEvents txtGridColumnHeadersPopup As Syncfusion.Windows.Forms.Tools.IntegerTextBox
  Friend WithEvents txtGridColumnHeadersRVisible As Syncfusion.Windows.Forms.Tools.IntegerTextBox
  Friend WithEvents txtOtherControlsPopup As Syncfusion.Windows.Forms.Tools.IntegerTextBox
  Friend WithEvents txtOtherControlsRVisible As Syncfusion.Windows.Forms.Tools.IntegerTextBox
  ''' <summary>
  ''' Syncfusion status bar with two panels. stbLblStatus and stbPnlStatus are separate panel
  ''' objects.
  ''' </summary>
  Friend WithEvents StatusBarAdv1 As Syncfusion.Windows.Forms.Tools.StatusBarAdv
  Friend WithEvents stbPnlStatus As Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
  Friend WithEvents stbLblStatus As Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  ''' <summary>
  ''' Syncfusion folder picker, available to the location fields for choosing a directory.
  ''' </summary>
  Friend WithEvents FolderBrowser1 As Syncfusion.Windows.Forms.FolderBrowser
  ''' <summary>
  ''' Each ButtonEdit is paired with a child button field, so the button's click can be handled
  ''' apart from the edit text.
  ''' </summary>
  Friend WithEvents btnLocReportsEdit As Syncfusion.Windows.Forms.Tools.ButtonEdit
  Friend WithEvents btnLocReportsEditChild As Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
  Friend WithEvents btnLocExportsEdit As Syncfusion.Windows.Forms.Tools.ButtonEdit
  Friend WithEvents btnLocExportsEditChild As Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
  Friend WithEvents TabCached As System.Windows.Forms.TabPage
  ''' <summary>
  ''' Syncfusion grid that takes its rows from a data source rather than holding cell values itself.
  ''' </summary>
  Friend WithEvents grdSelect As Syncfusion.Windows.Forms.Grid.GridDataBoundGrid
  Friend WithEvents pnlCachedTop As System.Windows.Forms.Panel
  Friend WithEvents pnlCachedBottom As System.Windows.Forms.Panel
  ''' <summary>
  ''' Button placed with the bottom panel of the cached-data tab.
  ''' </summary>
  Friend WithEvents btnDeleteCache As System.Windows.Forms.Button
End Class
