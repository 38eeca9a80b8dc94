Partial Public Class dfrmOptions
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmOptions))
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.objdsOptions = New WINPST.dsOptions()
        Me.OleDbDataAdapter1 = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.cboStartScreen = New System.Windows.Forms.ComboBox()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.tabOptions = New System.Windows.Forms.TabControl()
        Me.tabDatabases = New System.Windows.Forms.TabPage()
        Me.grpDBMainDatabase = New System.Windows.Forms.GroupBox()
        Me.btnDBMainEdit = New Syncfusion.Windows.Forms.Tools.ButtonEdit()
        Me.btnDBMainEditChild = New Syncfusion.Windows.Forms.Tools.ButtonEditChildButton()
        Me.cbxDBMainDatabaseDefault = New System.Windows.Forms.CheckBox()
        Me.txtDBMainDatabaseDate = New System.Windows.Forms.TextBox()
        Me.txtDBMainDatabaseSize = New System.Windows.Forms.TextBox()
        Me.lblWinPstDatabaseDate = New System.Windows.Forms.Label()
        Me.lblWinPstDatabaseSize = New System.Windows.Forms.Label()
        Me.grpDBSSURGODatabase = New System.Windows.Forms.GroupBox()
        Me.btnDBSSURGOEdit = New Syncfusion.Windows.Forms.Tools.ButtonEdit()
        Me.btnDBSSURGOEditChild = New Syncfusion.Windows.Forms.Tools.ButtonEditChildButton()
        Me.cbxDBSSURGODatabaseDefault = New System.Windows.Forms.CheckBox()
        Me.txtDBSSURGODatabaseDate = New System.Windows.Forms.TextBox()
        Me.txtDBSSURGODatabaseSize = New System.Windows.Forms.TextBox()
        Me.lblSSURGODatabaseDate = New System.Windows.Forms.Label()
        Me.lblSSURGODatabaseSize = New System.Windows.Forms.Label()
        Me.tabLocations = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtLocWebpage = New System.Windows.Forms.TextBox()
        Me.cbxLocWebpage = New System.Windows.Forms.CheckBox()
        Me.btnLocExportsEdit = New Syncfusion.Windows.Forms.Tools.ButtonEdit()
        Me.btnLocExportsEditChild = New Syncfusion.Windows.Forms.Tools.ButtonEditChildButton()
        Me.btnLocReportsEdit = New Syncfusion.Windows.Forms.Tools.ButtonEdit()
        Me.btnLocReportsEditChild = New Syncfusion.Windows.Forms.Tools.ButtonEditChildButton()
        Me.cbxLocExports = New System.Windows.Forms.CheckBox()
        Me.cbxLocReports = New System.Windows.Forms.CheckBox()
        Me.tabToolTips = New System.Windows.Forms.TabPage()
        Me.grpOtherControls = New System.Windows.Forms.GroupBox()
        Me.txtOtherControlsRVisible = New Syncfusion.Windows.Forms.Tools.IntegerTextBox()
        Me.txtOtherControlsPopup = New Syncfusion.Windows.Forms.Tools.IntegerTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblOtherControlsRVisible = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblOtherControlsPopup = New System.Windows.Forms.Label()
        Me.cbxOtherControls = New System.Windows.Forms.CheckBox()
        Me.grpGridColumnHeaders = New System.Windows.Forms.GroupBox()
        Me.txtGridColumnHeadersRVisible = New Syncfusion.Windows.Forms.Tools.IntegerTextBox()
        Me.txtGridColumnHeadersPopup = New Syncfusion.Windows.Forms.Tools.IntegerTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblGridColumnHeadersRVisible = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblGridColumnHeadersPopup = New System.Windows.Forms.Label()
        Me.cbxGridColumnHeaders = New System.Windows.Forms.CheckBox()
        Me.tabSiteConditions = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtnSCondHigh = New System.Windows.Forms.RadioButton()
        Me.rbtnSCondLow = New System.Windows.Forms.RadioButton()
        Me.tabColors = New System.Windows.Forms.TabPage()
        Me.grpColorsDManagement = New System.Windows.Forms.GroupBox()
        Me.cboDMColorText = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnDMColorText = New System.Windows.Forms.Button()
        Me.txtDMColorText = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboDMColorName2 = New System.Windows.Forms.ComboBox()
        Me.cboDMColorName1 = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnDMColor2 = New System.Windows.Forms.Button()
        Me.txtDMColor2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.btnDMColor1 = New System.Windows.Forms.Button()
        Me.txtDMColor1 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.grpColorsSoils = New System.Windows.Forms.GroupBox()
        Me.cboSoilsColorText = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnSoilsColorText = New System.Windows.Forms.Button()
        Me.txtSoilsColorText = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboSoilsColorName2 = New System.Windows.Forms.ComboBox()
        Me.cboSoilsColorName1 = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnSoilsColor2 = New System.Windows.Forms.Button()
        Me.txtSoilsColor2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSoilsColor1 = New System.Windows.Forms.Button()
        Me.txtSoilsColor1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabCached = New System.Windows.Forms.TabPage()
        Me.pnlCachedBottom = New System.Windows.Forms.Panel()
        Me.btnDeleteCache = New System.Windows.Forms.Button()
        Me.pnlCachedTop = New System.Windows.Forms.Panel()
        Me.grdSelect = New Syncfusion.Windows.Forms.Grid.GridDataBoundGrid()
        Me.tabLogging = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbtnLogDOff = New System.Windows.Forms.RadioButton()
        Me.rbtnLogDThree = New System.Windows.Forms.RadioButton()
        Me.rbtnLogDTwo = New System.Windows.Forms.RadioButton()
        Me.rbtnLogDOne = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbtnLogEOff = New System.Windows.Forms.RadioButton()
        Me.rbtnLogEOn = New System.Windows.Forms.RadioButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.StatusBarAdv1 = New Syncfusion.Windows.Forms.Tools.StatusBarAdv()
        Me.stbLblStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel()
        Me.stbPnlStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowser1 = New Syncfusion.Windows.Forms.FolderBrowser(Me.components)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.wbWPstPage = New System.Windows.Forms.WebBrowser()
        CType(Me.objdsOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.tabOptions.SuspendLayout()
        Me.tabDatabases.SuspendLayout()
        Me.grpDBMainDatabase.SuspendLayout()
        CType(Me.btnDBMainEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnDBMainEdit.SuspendLayout()
        Me.grpDBSSURGODatabase.SuspendLayout()
        CType(Me.btnDBSSURGOEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnDBSSURGOEdit.SuspendLayout()
        Me.tabLocations.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.btnLocExportsEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnLocExportsEdit.SuspendLayout()
        CType(Me.btnLocReportsEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnLocReportsEdit.SuspendLayout()
        Me.tabToolTips.SuspendLayout()
        Me.grpOtherControls.SuspendLayout()
        CType(Me.txtOtherControlsRVisible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherControlsPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGridColumnHeaders.SuspendLayout()
        CType(Me.txtGridColumnHeadersRVisible, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGridColumnHeadersPopup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSiteConditions.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabColors.SuspendLayout()
        Me.grpColorsDManagement.SuspendLayout()
        Me.grpColorsSoils.SuspendLayout()
        Me.TabCached.SuspendLayout()
        Me.pnlCachedBottom.SuspendLayout()
        Me.pnlCachedTop.SuspendLayout()
        CType(Me.grdSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLogging.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBarAdv1.SuspendLayout()
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'objdsOptions
        '
        Me.objdsOptions.DataSetName = "dsOptions"
        Me.objdsOptions.Locale = New System.Globalization.CultureInfo("en-US")
        Me.objdsOptions.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OleDbDataAdapter1
        '
        Me.OleDbDataAdapter1.DeleteCommand = Me.OleDbDeleteCommand1
        Me.OleDbDataAdapter1.InsertCommand = Me.OleDbInsertCommand1
        Me.OleDbDataAdapter1.SelectCommand = Me.OleDbSelectCommand1
        Me.OleDbDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "SiteOptions", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("SiteName", "SiteName"), New System.Data.Common.DataColumnMapping("SiteShowStatusBar", "SiteShowStatusBar"), New System.Data.Common.DataColumnMapping("SiteShowToolBar", "SiteShowToolBar"), New System.Data.Common.DataColumnMapping("SiteShowDynamicRatings", "SiteShowDynamicRatings"), New System.Data.Common.DataColumnMapping("SiteRainFall", "SiteRainFall"), New System.Data.Common.DataColumnMapping("SiteStartScreen", "SiteStartScreen"), New System.Data.Common.DataColumnMapping("SiteUseSSURGODB", "SiteUseSSURGODB"), New System.Data.Common.DataColumnMapping("SiteSlopeGT15", "SiteSlopeGT15"), New System.Data.Common.DataColumnMapping("SiteHighWaterTable", "SiteHighWaterTable"), New System.Data.Common.DataColumnMapping("SiteMacropores", "SiteMacropores"), New System.Data.Common.DataColumnMapping("SitePassWord", "SitePassWord"), New System.Data.Common.DataColumnMapping("SoilSORTORDER", "SoilSORTORDER"), New System.Data.Common.DataColumnMapping("SoilFILTER", "SoilFILTER"), New System.Data.Common.DataColumnMapping("SoilSHOWMAN", "SoilSHOWMAN"), New System.Data.Common.DataColumnMapping("SoilSHOWPROP", "SoilSHOWPROP"), New System.Data.Common.DataColumnMapping("SoilSHOWRATE", "SoilSHOWRATE"), New System.Data.Common.DataColumnMapping("SoilEXPLAINTXT", "SoilEXPLAINTXT"), New System.Data.Common.DataColumnMapping("SoilREPORT", "SoilREPORT"), New System.Data.Common.DataColumnMapping("SoilREC", "SoilREC"), New System.Data.Common.DataColumnMapping("SoilSHOWTIP", "SoilSHOWTIP"), New System.Data.Common.DataColumnMapping("SoilRESET", "SoilRESET"), New System.Data.Common.DataColumnMapping("ChemDB", "ChemDB"), New System.Data.Common.DataColumnMapping("ChemSHOWPROP", "ChemSHOWPROP"), New System.Data.Common.DataColumnMapping("ChemSHOWRATE", "ChemSHOWRATE"), New System.Data.Common.DataColumnMapping("ChemREPORT", "ChemREPORT"), New System.Data.Common.DataColumnMapping("ChemAIREC", "ChemAIREC"), New System.Data.Common.DataColumnMapping("ChemAIFILTER", "ChemAIFILTER"), New System.Data.Common.DataColumnMapping("ChemAISORT", "ChemAISORT"), New System.Data.Common.DataColumnMapping("ChemAIMAN", "ChemAIMAN"), New System.Data.Common.DataColumnMapping("ChemPRODREC", "ChemPRODREC"), New System.Data.Common.DataColumnMapping("ChemPRODFILTER", "ChemPRODFILTER"), New System.Data.Common.DataColumnMapping("ChemPRODSORT", "ChemPRODSORT"), New System.Data.Common.DataColumnMapping("ChemPRODMAN", "ChemPRODMAN"), New System.Data.Common.DataColumnMapping("ChemIRPTPDB", "ChemIRPTPDB"), New System.Data.Common.DataColumnMapping("ChemSHOWTIP", "ChemSHOWTIP"), New System.Data.Common.DataColumnMapping("ChemREGPRODBTN", "ChemREGPRODBTN")})})
        Me.OleDbDataAdapter1.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM SiteOptions WHERE (SiteName = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_SiteName", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = resources.GetString("OleDbInsertCommand1.CommandText")
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ChemAIFILTER", System.Data.OleDb.OleDbType.VarWChar, 30, "ChemAIFILTER"), New System.Data.OleDb.OleDbParameter("ChemAIMAN", System.Data.OleDb.OleDbType.Boolean, 2, "ChemAIMAN"), New System.Data.OleDb.OleDbParameter("ChemAIREC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ChemAIREC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ChemAISORT", System.Data.OleDb.OleDbType.VarWChar, 4, "ChemAISORT"), New System.Data.OleDb.OleDbParameter("ChemDB", System.Data.OleDb.OleDbType.VarWChar, 8, "ChemDB"), New System.Data.OleDb.OleDbParameter("ChemIRPTPDB", System.Data.OleDb.OleDbType.VarWChar, 8, "ChemIRPTPDB"), New System.Data.OleDb.OleDbParameter("ChemPRODFILTER", System.Data.OleDb.OleDbType.VarWChar, 30, "ChemPRODFILTER"), New System.Data.OleDb.OleDbParameter("ChemPRODMAN", System.Data.OleDb.OleDbType.Boolean, 2, "ChemPRODMAN"), New System.Data.OleDb.OleDbParameter("ChemPRODREC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ChemPRODREC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ChemPRODSORT", System.Data.OleDb.OleDbType.VarWChar, 4, "ChemPRODSORT"), New System.Data.OleDb.OleDbParameter("ChemREGPRODBTN", System.Data.OleDb.OleDbType.Boolean, 2, "ChemREGPRODBTN"), New System.Data.OleDb.OleDbParameter("ChemREPORT", System.Data.OleDb.OleDbType.Boolean, 2, "ChemREPORT"), New System.Data.OleDb.OleDbParameter("ChemSHOWPROP", System.Data.OleDb.OleDbType.Boolean, 2, "ChemSHOWPROP"), New System.Data.OleDb.OleDbParameter("ChemSHOWRATE", System.Data.OleDb.OleDbType.Boolean, 2, "ChemSHOWRATE"), New System.Data.OleDb.OleDbParameter("ChemSHOWTIP", System.Data.OleDb.OleDbType.Boolean, 2, "ChemSHOWTIP"), New System.Data.OleDb.OleDbParameter("SiteHighWaterTable", System.Data.OleDb.OleDbType.Boolean, 2, "SiteHighWaterTable"), New System.Data.OleDb.OleDbParameter("SiteMacropores", System.Data.OleDb.OleDbType.Boolean, 2, "SiteMacropores"), New System.Data.OleDb.OleDbParameter("SiteName", System.Data.OleDb.OleDbType.VarWChar, 15, "SiteName"), New System.Data.OleDb.OleDbParameter("SitePassWord", System.Data.OleDb.OleDbType.VarWChar, 50, "SitePassWord"), New System.Data.OleDb.OleDbParameter("SiteRainFall", System.Data.OleDb.OleDbType.VarWChar, 4, "SiteRainFall"), New System.Data.OleDb.OleDbParameter("SiteShowDynamicRatings", System.Data.OleDb.OleDbType.Boolean, 2, "SiteShowDynamicRatings"), New System.Data.OleDb.OleDbParameter("SiteShowStatusBar", System.Data.OleDb.OleDbType.Boolean, 2, "SiteShowStatusBar"), New System.Data.OleDb.OleDbParameter("SiteShowToolBar", System.Data.OleDb.OleDbType.Boolean, 2, "SiteShowToolBar"), New System.Data.OleDb.OleDbParameter("SiteSlopeGT15", System.Data.OleDb.OleDbType.Boolean, 2, "SiteSlopeGT15"), New System.Data.OleDb.OleDbParameter("SiteStartScreen", System.Data.OleDb.OleDbType.VarWChar, 50, "SiteStartScreen"), New System.Data.OleDb.OleDbParameter("SiteUseSSURGODB", System.Data.OleDb.OleDbType.Boolean, 2, "SiteUseSSURGODB"), New System.Data.OleDb.OleDbParameter("SoilEXPLAINTXT", System.Data.OleDb.OleDbType.Boolean, 2, "SoilEXPLAINTXT"), New System.Data.OleDb.OleDbParameter("SoilFILTER", System.Data.OleDb.OleDbType.VarWChar, 30, "SoilFILTER"), New System.Data.OleDb.OleDbParameter("SoilREC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SoilREC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SoilREPORT", System.Data.OleDb.OleDbType.Boolean, 2, "SoilREPORT"), New System.Data.OleDb.OleDbParameter("SoilRESET", System.Data.OleDb.OleDbType.Boolean, 2, "SoilRESET"), New System.Data.OleDb.OleDbParameter("SoilSHOWMAN", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWMAN"), New System.Data.OleDb.OleDbParameter("SoilSHOWPROP", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWPROP"), New System.Data.OleDb.OleDbParameter("SoilSHOWRATE", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWRATE"), New System.Data.OleDb.OleDbParameter("SoilSHOWTIP", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWTIP"), New System.Data.OleDb.OleDbParameter("SoilSORTORDER", System.Data.OleDb.OleDbType.VarWChar, 10, "SoilSORTORDER")})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = resources.GetString("OleDbSelectCommand1.CommandText")
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = resources.GetString("OleDbUpdateCommand1.CommandText")
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ChemAIFILTER", System.Data.OleDb.OleDbType.VarWChar, 30, "ChemAIFILTER"), New System.Data.OleDb.OleDbParameter("ChemAIMAN", System.Data.OleDb.OleDbType.Boolean, 2, "ChemAIMAN"), New System.Data.OleDb.OleDbParameter("ChemAIREC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ChemAIREC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ChemAISORT", System.Data.OleDb.OleDbType.VarWChar, 4, "ChemAISORT"), New System.Data.OleDb.OleDbParameter("ChemDB", System.Data.OleDb.OleDbType.VarWChar, 8, "ChemDB"), New System.Data.OleDb.OleDbParameter("ChemIRPTPDB", System.Data.OleDb.OleDbType.VarWChar, 8, "ChemIRPTPDB"), New System.Data.OleDb.OleDbParameter("ChemPRODFILTER", System.Data.OleDb.OleDbType.VarWChar, 30, "ChemPRODFILTER"), New System.Data.OleDb.OleDbParameter("ChemPRODMAN", System.Data.OleDb.OleDbType.Boolean, 2, "ChemPRODMAN"), New System.Data.OleDb.OleDbParameter("ChemPRODREC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ChemPRODREC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ChemPRODSORT", System.Data.OleDb.OleDbType.VarWChar, 4, "ChemPRODSORT"), New System.Data.OleDb.OleDbParameter("ChemREGPRODBTN", System.Data.OleDb.OleDbType.Boolean, 2, "ChemREGPRODBTN"), New System.Data.OleDb.OleDbParameter("ChemREPORT", System.Data.OleDb.OleDbType.Boolean, 2, "ChemREPORT"), New System.Data.OleDb.OleDbParameter("ChemSHOWPROP", System.Data.OleDb.OleDbType.Boolean, 2, "ChemSHOWPROP"), New System.Data.OleDb.OleDbParameter("ChemSHOWRATE", System.Data.OleDb.OleDbType.Boolean, 2, "ChemSHOWRATE"), New System.Data.OleDb.OleDbParameter("ChemSHOWTIP", System.Data.OleDb.OleDbType.Boolean, 2, "ChemSHOWTIP"), New System.Data.OleDb.OleDbParameter("SiteHighWaterTable", System.Data.OleDb.OleDbType.Boolean, 2, "SiteHighWaterTable"), New System.Data.OleDb.OleDbParameter("SiteMacropores", System.Data.OleDb.OleDbType.Boolean, 2, "SiteMacropores"), New System.Data.OleDb.OleDbParameter("SiteName", System.Data.OleDb.OleDbType.VarWChar, 15, "SiteName"), New System.Data.OleDb.OleDbParameter("SitePassWord", System.Data.OleDb.OleDbType.VarWChar, 50, "SitePassWord"), New System.Data.OleDb.OleDbParameter("SiteRainFall", System.Data.OleDb.OleDbType.VarWChar, 4, "SiteRainFall"), New System.Data.OleDb.OleDbParameter("SiteShowDynamicRatings", System.Data.OleDb.OleDbType.Boolean, 2, "SiteShowDynamicRatings"), New System.Data.OleDb.OleDbParameter("SiteShowStatusBar", System.Data.OleDb.OleDbType.Boolean, 2, "SiteShowStatusBar"), New System.Data.OleDb.OleDbParameter("SiteShowToolBar", System.Data.OleDb.OleDbType.Boolean, 2, "SiteShowToolBar"), New System.Data.OleDb.OleDbParameter("SiteSlopeGT15", System.Data.OleDb.OleDbType.Boolean, 2, "SiteSlopeGT15"), New System.Data.OleDb.OleDbParameter("SiteStartScreen", System.Data.OleDb.OleDbType.VarWChar, 50, "SiteStartScreen"), New System.Data.OleDb.OleDbParameter("SiteUseSSURGODB", System.Data.OleDb.OleDbType.Boolean, 2, "SiteUseSSURGODB"), New System.Data.OleDb.OleDbParameter("SoilEXPLAINTXT", System.Data.OleDb.OleDbType.Boolean, 2, "SoilEXPLAINTXT"), New System.Data.OleDb.OleDbParameter("SoilFILTER", System.Data.OleDb.OleDbType.VarWChar, 30, "SoilFILTER"), New System.Data.OleDb.OleDbParameter("SoilREC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SoilREC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SoilREPORT", System.Data.OleDb.OleDbType.Boolean, 2, "SoilREPORT"), New System.Data.OleDb.OleDbParameter("SoilRESET", System.Data.OleDb.OleDbType.Boolean, 2, "SoilRESET"), New System.Data.OleDb.OleDbParameter("SoilSHOWMAN", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWMAN"), New System.Data.OleDb.OleDbParameter("SoilSHOWPROP", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWPROP"), New System.Data.OleDb.OleDbParameter("SoilSHOWRATE", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWRATE"), New System.Data.OleDb.OleDbParameter("SoilSHOWTIP", System.Data.OleDb.OleDbType.Boolean, 2, "SoilSHOWTIP"), New System.Data.OleDb.OleDbParameter("SoilSORTORDER", System.Data.OleDb.OleDbType.VarWChar, 10, "SoilSORTORDER"), New System.Data.OleDb.OleDbParameter("Original_SiteName", System.Data.OleDb.OleDbType.VarWChar, 15, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(375, 6)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(56, 23)
        Me.btnUpdate.TabIndex = 1
        Me.btnUpdate.Text = "Save"
        '
        'cboStartScreen
        '
        Me.cboStartScreen.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objdsOptions, "SiteOptions.SiteStartScreen", True))
        Me.cboStartScreen.Enabled = False
        Me.cboStartScreen.ItemHeight = 13
        Me.cboStartScreen.Location = New System.Drawing.Point(0, 8)
        Me.cboStartScreen.Name = "cboStartScreen"
        Me.cboStartScreen.Size = New System.Drawing.Size(1, 21)
        Me.cboStartScreen.TabIndex = 20
        Me.cboStartScreen.Visible = False
        '
        'pnlBottom
        '
        Me.pnlBottom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.Controls.Add(Me.btnClose)
        Me.pnlBottom.Controls.Add(Me.cboStartScreen)
        Me.pnlBottom.Controls.Add(Me.btnUpdate)
        Me.pnlBottom.Location = New System.Drawing.Point(0, 328)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(496, 30)
        Me.pnlBottom.TabIndex = 21
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(433, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnClose.Size = New System.Drawing.Size(56, 23)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Close"
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.Controls.Add(Me.tabOptions)
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(492, 330)
        Me.pnlTop.TabIndex = 22
        '
        'tabOptions
        '
        Me.tabOptions.Controls.Add(Me.tabDatabases)
        Me.tabOptions.Controls.Add(Me.tabLocations)
        Me.tabOptions.Controls.Add(Me.tabToolTips)
        Me.tabOptions.Controls.Add(Me.tabSiteConditions)
        Me.tabOptions.Controls.Add(Me.tabColors)
        Me.tabOptions.Controls.Add(Me.TabCached)
        Me.tabOptions.Controls.Add(Me.tabLogging)
        Me.tabOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabOptions.Location = New System.Drawing.Point(0, 0)
        Me.tabOptions.Name = "tabOptions"
        Me.tabOptions.SelectedIndex = 0
        Me.tabOptions.Size = New System.Drawing.Size(492, 330)
        Me.tabOptions.TabIndex = 0
        '
        'tabDatabases
        '
        Me.tabDatabases.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabDatabases.Controls.Add(Me.wbWPstPage)
        Me.tabDatabases.Controls.Add(Me.grpDBMainDatabase)
        Me.tabDatabases.Controls.Add(Me.grpDBSSURGODatabase)
        Me.tabDatabases.Location = New System.Drawing.Point(4, 22)
        Me.tabDatabases.Name = "tabDatabases"
        Me.tabDatabases.Size = New System.Drawing.Size(484, 304)
        Me.tabDatabases.TabIndex = 0
        Me.tabDatabases.Text = "Databases"
        Me.tabDatabases.UseVisualStyleBackColor = True
        '
        'grpDBMainDatabase
        '
        Me.grpDBMainDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.grpDBMainDatabase.Controls.Add(Me.btnDBMainEdit)
        Me.grpDBMainDatabase.Controls.Add(Me.cbxDBMainDatabaseDefault)
        Me.grpDBMainDatabase.Controls.Add(Me.txtDBMainDatabaseDate)
        Me.grpDBMainDatabase.Controls.Add(Me.txtDBMainDatabaseSize)
        Me.grpDBMainDatabase.Controls.Add(Me.lblWinPstDatabaseDate)
        Me.grpDBMainDatabase.Controls.Add(Me.lblWinPstDatabaseSize)
        Me.grpDBMainDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpDBMainDatabase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDBMainDatabase.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpDBMainDatabase.Location = New System.Drawing.Point(8, 8)
        Me.grpDBMainDatabase.Name = "grpDBMainDatabase"
        Me.grpDBMainDatabase.Size = New System.Drawing.Size(472, 96)
        Me.grpDBMainDatabase.TabIndex = 0
        Me.grpDBMainDatabase.TabStop = False
        Me.grpDBMainDatabase.Text = "Main database location"
        '
        'btnDBMainEdit
        '
        Me.btnDBMainEdit.Buttons.Add(Me.btnDBMainEditChild)
        Me.btnDBMainEdit.ButtonStyle = CType(4, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.btnDBMainEdit.Controls.Add(Me.btnDBMainEditChild)
        Me.btnDBMainEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDBMainEdit.Location = New System.Drawing.Point(8, 38)
        Me.btnDBMainEdit.Name = "btnDBMainEdit"
        Me.btnDBMainEdit.SelectionLength = 0
        Me.btnDBMainEdit.SelectionStart = 0
        Me.btnDBMainEdit.Size = New System.Drawing.Size(440, 21)
        Me.btnDBMainEdit.TabIndex = 20
        Me.btnDBMainEdit.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.btnDBMainEdit.TextBox.Location = New System.Drawing.Point(2, 4)
        Me.btnDBMainEdit.TextBox.Name = ""
        Me.btnDBMainEdit.TextBox.Size = New System.Drawing.Size(420, 13)
        Me.btnDBMainEdit.TextBox.TabIndex = 0
        Me.btnDBMainEdit.TextBoxBindings = Me.btnDBMainEdit.TextBox.DataBindings
        Me.ToolTip1.SetToolTip(Me.btnDBMainEdit, "Main database location.")
        Me.btnDBMainEdit.UseVisualStyle = True
        '
        'btnDBMainEditChild
        '
        Me.btnDBMainEditChild.BackColor = System.Drawing.SystemColors.Control
        Me.btnDBMainEditChild.ButtonType = CType(11, Syncfusion.Windows.Forms.Tools.ButtonTypes)
        Me.btnDBMainEditChild.ComboEditBackColor = System.Drawing.SystemColors.Window
        Me.btnDBMainEditChild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDBMainEditChild.Image = CType(resources.GetObject("btnDBMainEditChild.Image"), System.Drawing.Image)
        Me.btnDBMainEditChild.IsMouseDown = False
        Me.btnDBMainEditChild.Name = "btnDBMainEditChild"
        Me.btnDBMainEditChild.PreferredWidth = 16
        Me.btnDBMainEditChild.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnDBMainEditChild, "Browse for the Main database location.")
        Me.btnDBMainEditChild.UseVisualStyleBackColor = False
        '
        'cbxDBMainDatabaseDefault
        '
        Me.cbxDBMainDatabaseDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDBMainDatabaseDefault.ForeColor = System.Drawing.Color.Black
        Me.cbxDBMainDatabaseDefault.Location = New System.Drawing.Point(8, 16)
        Me.cbxDBMainDatabaseDefault.Name = "cbxDBMainDatabaseDefault"
        Me.cbxDBMainDatabaseDefault.Size = New System.Drawing.Size(192, 24)
        Me.cbxDBMainDatabaseDefault.TabIndex = 0
        Me.cbxDBMainDatabaseDefault.Text = "Use default Main database"
        '
        'txtDBMainDatabaseDate
        '
        Me.txtDBMainDatabaseDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBMainDatabaseDate.Location = New System.Drawing.Point(216, 64)
        Me.txtDBMainDatabaseDate.Name = "txtDBMainDatabaseDate"
        Me.txtDBMainDatabaseDate.ReadOnly = True
        Me.txtDBMainDatabaseDate.Size = New System.Drawing.Size(144, 20)
        Me.txtDBMainDatabaseDate.TabIndex = 19
        Me.txtDBMainDatabaseDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDBMainDatabaseSize
        '
        Me.txtDBMainDatabaseSize.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBMainDatabaseSize.Location = New System.Drawing.Point(40, 64)
        Me.txtDBMainDatabaseSize.Name = "txtDBMainDatabaseSize"
        Me.txtDBMainDatabaseSize.ReadOnly = True
        Me.txtDBMainDatabaseSize.Size = New System.Drawing.Size(80, 20)
        Me.txtDBMainDatabaseSize.TabIndex = 18
        Me.txtDBMainDatabaseSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblWinPstDatabaseDate
        '
        Me.lblWinPstDatabaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lblWinPstDatabaseDate.ForeColor = System.Drawing.Color.Black
        Me.lblWinPstDatabaseDate.Location = New System.Drawing.Point(136, 64)
        Me.lblWinPstDatabaseDate.Name = "lblWinPstDatabaseDate"
        Me.lblWinPstDatabaseDate.Size = New System.Drawing.Size(80, 16)
        Me.lblWinPstDatabaseDate.TabIndex = 17
        Me.lblWinPstDatabaseDate.Text = "Last updated"
        Me.lblWinPstDatabaseDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWinPstDatabaseSize
        '
        Me.lblWinPstDatabaseSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWinPstDatabaseSize.ForeColor = System.Drawing.Color.Black
        Me.lblWinPstDatabaseSize.Location = New System.Drawing.Point(8, 64)
        Me.lblWinPstDatabaseSize.Name = "lblWinPstDatabaseSize"
        Me.lblWinPstDatabaseSize.Size = New System.Drawing.Size(32, 16)
        Me.lblWinPstDatabaseSize.TabIndex = 16
        Me.lblWinPstDatabaseSize.Text = "Size"
        Me.lblWinPstDatabaseSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDBSSURGODatabase
        '
        Me.grpDBSSURGODatabase.BackColor = System.Drawing.SystemColors.Control
        Me.grpDBSSURGODatabase.Controls.Add(Me.btnDBSSURGOEdit)
        Me.grpDBSSURGODatabase.Controls.Add(Me.cbxDBSSURGODatabaseDefault)
        Me.grpDBSSURGODatabase.Controls.Add(Me.txtDBSSURGODatabaseDate)
        Me.grpDBSSURGODatabase.Controls.Add(Me.txtDBSSURGODatabaseSize)
        Me.grpDBSSURGODatabase.Controls.Add(Me.lblSSURGODatabaseDate)
        Me.grpDBSSURGODatabase.Controls.Add(Me.lblSSURGODatabaseSize)
        Me.grpDBSSURGODatabase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDBSSURGODatabase.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpDBSSURGODatabase.Location = New System.Drawing.Point(8, 112)
        Me.grpDBSSURGODatabase.Name = "grpDBSSURGODatabase"
        Me.grpDBSSURGODatabase.Size = New System.Drawing.Size(472, 96)
        Me.grpDBSSURGODatabase.TabIndex = 1
        Me.grpDBSSURGODatabase.TabStop = False
        Me.grpDBSSURGODatabase.Text = "Soil Survey Geographic (SSURGO) database location"
        '
        'btnDBSSURGOEdit
        '
        Me.btnDBSSURGOEdit.Buttons.Add(Me.btnDBSSURGOEditChild)
        Me.btnDBSSURGOEdit.ButtonStyle = CType(4, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.btnDBSSURGOEdit.Controls.Add(Me.btnDBSSURGOEditChild)
        Me.btnDBSSURGOEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDBSSURGOEdit.Location = New System.Drawing.Point(8, 38)
        Me.btnDBSSURGOEdit.Name = "btnDBSSURGOEdit"
        Me.btnDBSSURGOEdit.SelectionLength = 0
        Me.btnDBSSURGOEdit.SelectionStart = 0
        Me.btnDBSSURGOEdit.Size = New System.Drawing.Size(440, 21)
        Me.btnDBSSURGOEdit.TabIndex = 24
        Me.btnDBSSURGOEdit.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.btnDBSSURGOEdit.TextBox.Location = New System.Drawing.Point(2, 4)
        Me.btnDBSSURGOEdit.TextBox.Name = ""
        Me.btnDBSSURGOEdit.TextBox.Size = New System.Drawing.Size(420, 13)
        Me.btnDBSSURGOEdit.TextBox.TabIndex = 0
        Me.btnDBSSURGOEdit.TextBoxBindings = Me.btnDBSSURGOEdit.TextBox.DataBindings
        Me.ToolTip1.SetToolTip(Me.btnDBSSURGOEdit, "SSURGO database location.")
        Me.btnDBSSURGOEdit.UseVisualStyle = True
        '
        'btnDBSSURGOEditChild
        '
        Me.btnDBSSURGOEditChild.BackColor = System.Drawing.SystemColors.Control
        Me.btnDBSSURGOEditChild.ButtonType = CType(11, Syncfusion.Windows.Forms.Tools.ButtonTypes)
        Me.btnDBSSURGOEditChild.ComboEditBackColor = System.Drawing.SystemColors.Window
        Me.btnDBSSURGOEditChild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDBSSURGOEditChild.Image = CType(resources.GetObject("btnDBSSURGOEditChild.Image"), System.Drawing.Image)
        Me.btnDBSSURGOEditChild.IsMouseDown = False
        Me.btnDBSSURGOEditChild.Name = "btnDBSSURGOEditChild"
        Me.btnDBSSURGOEditChild.PreferredWidth = 16
        Me.btnDBSSURGOEditChild.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnDBSSURGOEditChild, "Browse for the Main database location.")
        Me.btnDBSSURGOEditChild.UseVisualStyleBackColor = False
        '
        'cbxDBSSURGODatabaseDefault
        '
        Me.cbxDBSSURGODatabaseDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDBSSURGODatabaseDefault.ForeColor = System.Drawing.Color.Black
        Me.cbxDBSSURGODatabaseDefault.Location = New System.Drawing.Point(8, 16)
        Me.cbxDBSSURGODatabaseDefault.Name = "cbxDBSSURGODatabaseDefault"
        Me.cbxDBSSURGODatabaseDefault.Size = New System.Drawing.Size(192, 24)
        Me.cbxDBSSURGODatabaseDefault.TabIndex = 2
        Me.cbxDBSSURGODatabaseDefault.Text = "Use Sample SSURGO database"
        '
        'txtDBSSURGODatabaseDate
        '
        Me.txtDBSSURGODatabaseDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBSSURGODatabaseDate.Location = New System.Drawing.Point(216, 64)
        Me.txtDBSSURGODatabaseDate.Name = "txtDBSSURGODatabaseDate"
        Me.txtDBSSURGODatabaseDate.ReadOnly = True
        Me.txtDBSSURGODatabaseDate.Size = New System.Drawing.Size(144, 20)
        Me.txtDBSSURGODatabaseDate.TabIndex = 23
        Me.txtDBSSURGODatabaseDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDBSSURGODatabaseSize
        '
        Me.txtDBSSURGODatabaseSize.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBSSURGODatabaseSize.Location = New System.Drawing.Point(40, 64)
        Me.txtDBSSURGODatabaseSize.Name = "txtDBSSURGODatabaseSize"
        Me.txtDBSSURGODatabaseSize.ReadOnly = True
        Me.txtDBSSURGODatabaseSize.Size = New System.Drawing.Size(80, 20)
        Me.txtDBSSURGODatabaseSize.TabIndex = 22
        Me.txtDBSSURGODatabaseSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSSURGODatabaseDate
        '
        Me.lblSSURGODatabaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lblSSURGODatabaseDate.ForeColor = System.Drawing.Color.Black
        Me.lblSSURGODatabaseDate.Location = New System.Drawing.Point(136, 64)
        Me.lblSSURGODatabaseDate.Name = "lblSSURGODatabaseDate"
        Me.lblSSURGODatabaseDate.Size = New System.Drawing.Size(80, 16)
        Me.lblSSURGODatabaseDate.TabIndex = 21
        Me.lblSSURGODatabaseDate.Text = "Created"
        Me.lblSSURGODatabaseDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSSURGODatabaseSize
        '
        Me.lblSSURGODatabaseSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lblSSURGODatabaseSize.ForeColor = System.Drawing.Color.Black
        Me.lblSSURGODatabaseSize.Location = New System.Drawing.Point(8, 64)
        Me.lblSSURGODatabaseSize.Name = "lblSSURGODatabaseSize"
        Me.lblSSURGODatabaseSize.Size = New System.Drawing.Size(32, 16)
        Me.lblSSURGODatabaseSize.TabIndex = 20
        Me.lblSSURGODatabaseSize.Text = "Size"
        Me.lblSSURGODatabaseSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabLocations
        '
        Me.tabLocations.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabLocations.Controls.Add(Me.GroupBox1)
        Me.tabLocations.Location = New System.Drawing.Point(4, 22)
        Me.tabLocations.Name = "tabLocations"
        Me.tabLocations.Size = New System.Drawing.Size(484, 304)
        Me.tabLocations.TabIndex = 1
        Me.tabLocations.Text = "Locations"
        Me.tabLocations.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.txtLocWebpage)
        Me.GroupBox1.Controls.Add(Me.cbxLocWebpage)
        Me.GroupBox1.Controls.Add(Me.btnLocExportsEdit)
        Me.GroupBox1.Controls.Add(Me.btnLocReportsEdit)
        Me.GroupBox1.Controls.Add(Me.cbxLocExports)
        Me.GroupBox1.Controls.Add(Me.cbxLocReports)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox1.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 216)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Default Reports/Exports folders and web site location"
        '
        'txtLocWebpage
        '
        Me.txtLocWebpage.BackColor = System.Drawing.Color.White
        Me.txtLocWebpage.Location = New System.Drawing.Point(16, 160)
        Me.txtLocWebpage.Name = "txtLocWebpage"
        Me.txtLocWebpage.Size = New System.Drawing.Size(440, 20)
        Me.txtLocWebpage.TabIndex = 19
        '
        'cbxLocWebpage
        '
        Me.cbxLocWebpage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxLocWebpage.ForeColor = System.Drawing.Color.Black
        Me.cbxLocWebpage.Location = New System.Drawing.Point(16, 136)
        Me.cbxLocWebpage.Name = "cbxLocWebpage"
        Me.cbxLocWebpage.Size = New System.Drawing.Size(201, 24)
        Me.cbxLocWebpage.TabIndex = 18
        Me.cbxLocWebpage.Text = "Use default web site location"
        '
        'btnLocExportsEdit
        '
        Me.btnLocExportsEdit.Buttons.Add(Me.btnLocExportsEditChild)
        Me.btnLocExportsEdit.Controls.Add(Me.btnLocExportsEditChild)
        Me.btnLocExportsEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLocExportsEdit.Location = New System.Drawing.Point(16, 104)
        Me.btnLocExportsEdit.Name = "btnLocExportsEdit"
        Me.btnLocExportsEdit.SelectionLength = 0
        Me.btnLocExportsEdit.SelectionStart = 0
        Me.btnLocExportsEdit.Size = New System.Drawing.Size(440, 21)
        Me.btnLocExportsEdit.TabIndex = 17
        Me.btnLocExportsEdit.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.btnLocExportsEdit.TextBox.Location = New System.Drawing.Point(2, 4)
        Me.btnLocExportsEdit.TextBox.Name = ""
        Me.btnLocExportsEdit.TextBox.Size = New System.Drawing.Size(412, 13)
        Me.btnLocExportsEdit.TextBox.TabIndex = 0
        Me.btnLocExportsEdit.TextBoxBindings = Me.btnLocExportsEdit.TextBox.DataBindings
        '
        'btnLocExportsEditChild
        '
        Me.btnLocExportsEditChild.BackColor = System.Drawing.SystemColors.Control
        Me.btnLocExportsEditChild.ComboEditBackColor = System.Drawing.Color.Empty
        Me.btnLocExportsEditChild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLocExportsEditChild.Image = CType(resources.GetObject("btnLocExportsEditChild.Image"), System.Drawing.Image)
        Me.btnLocExportsEditChild.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLocExportsEditChild.IsMouseDown = False
        Me.btnLocExportsEditChild.Name = "btnLocExportsEditChild"
        Me.btnLocExportsEditChild.PreferredWidth = 22
        Me.btnLocExportsEditChild.TabIndex = 1
        Me.btnLocExportsEditChild.UseVisualStyleBackColor = False
        '
        'btnLocReportsEdit
        '
        Me.btnLocReportsEdit.Buttons.Add(Me.btnLocReportsEditChild)
        Me.btnLocReportsEdit.Controls.Add(Me.btnLocReportsEditChild)
        Me.btnLocReportsEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLocReportsEdit.Location = New System.Drawing.Point(16, 48)
        Me.btnLocReportsEdit.Name = "btnLocReportsEdit"
        Me.btnLocReportsEdit.SelectionLength = 0
        Me.btnLocReportsEdit.SelectionStart = 0
        Me.btnLocReportsEdit.Size = New System.Drawing.Size(440, 21)
        Me.btnLocReportsEdit.TabIndex = 16
        Me.btnLocReportsEdit.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.btnLocReportsEdit.TextBox.Location = New System.Drawing.Point(2, 4)
        Me.btnLocReportsEdit.TextBox.Name = ""
        Me.btnLocReportsEdit.TextBox.Size = New System.Drawing.Size(412, 13)
        Me.btnLocReportsEdit.TextBox.TabIndex = 0
        Me.btnLocReportsEdit.TextBoxBindings = Me.btnLocReportsEdit.TextBox.DataBindings
        '
        'btnLocReportsEditChild
        '
        Me.btnLocReportsEditChild.BackColor = System.Drawing.SystemColors.Control
        Me.btnLocReportsEditChild.ComboEditBackColor = System.Drawing.Color.Empty
        Me.btnLocReportsEditChild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLocReportsEditChild.Image = CType(resources.GetObject("btnLocReportsEditChild.Image"), System.Drawing.Image)
        Me.btnLocReportsEditChild.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLocReportsEditChild.IsMouseDown = False
        Me.btnLocReportsEditChild.Name = "btnLocReportsEditChild"
        Me.btnLocReportsEditChild.PreferredWidth = 22
        Me.btnLocReportsEditChild.TabIndex = 1
        Me.btnLocReportsEditChild.UseVisualStyleBackColor = False
        '
        'cbxLocExports
        '
        Me.cbxLocExports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxLocExports.ForeColor = System.Drawing.Color.Black
        Me.cbxLocExports.Location = New System.Drawing.Point(16, 80)
        Me.cbxLocExports.Name = "cbxLocExports"
        Me.cbxLocExports.Size = New System.Drawing.Size(160, 24)
        Me.cbxLocExports.TabIndex = 15
        Me.cbxLocExports.Text = "Use default Exports folder"
        '
        'cbxLocReports
        '
        Me.cbxLocReports.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxLocReports.ForeColor = System.Drawing.Color.Black
        Me.cbxLocReports.Location = New System.Drawing.Point(16, 24)
        Me.cbxLocReports.Name = "cbxLocReports"
        Me.cbxLocReports.Size = New System.Drawing.Size(160, 24)
        Me.cbxLocReports.TabIndex = 12
        Me.cbxLocReports.Text = "Use default Reports folder"
        '
        'tabToolTips
        '
        Me.tabToolTips.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabToolTips.Controls.Add(Me.grpOtherControls)
        Me.tabToolTips.Controls.Add(Me.grpGridColumnHeaders)
        Me.tabToolTips.Location = New System.Drawing.Point(4, 22)
        Me.tabToolTips.Name = "tabToolTips"
        Me.tabToolTips.Size = New System.Drawing.Size(484, 304)
        Me.tabToolTips.TabIndex = 2
        Me.tabToolTips.Text = "ToolTips"
        Me.tabToolTips.UseVisualStyleBackColor = True
        '
        'grpOtherControls
        '
        Me.grpOtherControls.BackColor = System.Drawing.SystemColors.Control
        Me.grpOtherControls.Controls.Add(Me.txtOtherControlsRVisible)
        Me.grpOtherControls.Controls.Add(Me.txtOtherControlsPopup)
        Me.grpOtherControls.Controls.Add(Me.Label3)
        Me.grpOtherControls.Controls.Add(Me.lblOtherControlsRVisible)
        Me.grpOtherControls.Controls.Add(Me.Label5)
        Me.grpOtherControls.Controls.Add(Me.lblOtherControlsPopup)
        Me.grpOtherControls.Controls.Add(Me.cbxOtherControls)
        Me.grpOtherControls.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpOtherControls.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOtherControls.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpOtherControls.Location = New System.Drawing.Point(6, 88)
        Me.grpOtherControls.Name = "grpOtherControls"
        Me.grpOtherControls.Size = New System.Drawing.Size(472, 72)
        Me.grpOtherControls.TabIndex = 2
        Me.grpOtherControls.TabStop = False
        Me.grpOtherControls.Text = "Other Controls (buttons, checkboxes, labels, etc.)"
        '
        'txtOtherControlsRVisible
        '
        Me.txtOtherControlsRVisible.Border3DStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.txtOtherControlsRVisible.IntegerValue = 1
        Me.txtOtherControlsRVisible.Location = New System.Drawing.Point(296, 40)
        Me.txtOtherControlsRVisible.MaxValue = 10
        Me.txtOtherControlsRVisible.MinValue = 1
        Me.txtOtherControlsRVisible.Name = "txtOtherControlsRVisible"
        Me.txtOtherControlsRVisible.NegativeInputPendingOnSelectAll = False
        Me.txtOtherControlsRVisible.NullString = "0"
        Me.txtOtherControlsRVisible.Size = New System.Drawing.Size(32, 20)
        Me.txtOtherControlsRVisible.TabIndex = 5
        Me.txtOtherControlsRVisible.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtOtherControlsPopup
        '
        Me.txtOtherControlsPopup.Border3DStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.txtOtherControlsPopup.IntegerValue = 1
        Me.txtOtherControlsPopup.Location = New System.Drawing.Point(104, 40)
        Me.txtOtherControlsPopup.MaxValue = 10
        Me.txtOtherControlsPopup.MinValue = 1
        Me.txtOtherControlsPopup.Name = "txtOtherControlsPopup"
        Me.txtOtherControlsPopup.NegativeInputPendingOnSelectAll = False
        Me.txtOtherControlsPopup.NullString = "0"
        Me.txtOtherControlsPopup.Size = New System.Drawing.Size(32, 20)
        Me.txtOtherControlsPopup.TabIndex = 4
        Me.txtOtherControlsPopup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(328, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "(seconds)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOtherControlsRVisible
        '
        Me.lblOtherControlsRVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherControlsRVisible.ForeColor = System.Drawing.Color.Black
        Me.lblOtherControlsRVisible.Location = New System.Drawing.Point(208, 40)
        Me.lblOtherControlsRVisible.Name = "lblOtherControlsRVisible"
        Me.lblOtherControlsRVisible.Size = New System.Drawing.Size(84, 16)
        Me.lblOtherControlsRVisible.TabIndex = 22
        Me.lblOtherControlsRVisible.Text = "Remains visible"
        Me.lblOtherControlsRVisible.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(136, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "(seconds)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOtherControlsPopup
        '
        Me.lblOtherControlsPopup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOtherControlsPopup.ForeColor = System.Drawing.Color.Black
        Me.lblOtherControlsPopup.Location = New System.Drawing.Point(24, 40)
        Me.lblOtherControlsPopup.Name = "lblOtherControlsPopup"
        Me.lblOtherControlsPopup.Size = New System.Drawing.Size(72, 16)
        Me.lblOtherControlsPopup.TabIndex = 19
        Me.lblOtherControlsPopup.Text = "Popup delay"
        Me.lblOtherControlsPopup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxOtherControls
        '
        Me.cbxOtherControls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxOtherControls.ForeColor = System.Drawing.Color.Black
        Me.cbxOtherControls.Location = New System.Drawing.Point(16, 16)
        Me.cbxOtherControls.Name = "cbxOtherControls"
        Me.cbxOtherControls.Size = New System.Drawing.Size(96, 24)
        Me.cbxOtherControls.TabIndex = 3
        Me.cbxOtherControls.Text = "Show tooltips"
        '
        'grpGridColumnHeaders
        '
        Me.grpGridColumnHeaders.BackColor = System.Drawing.SystemColors.Control
        Me.grpGridColumnHeaders.Controls.Add(Me.txtGridColumnHeadersRVisible)
        Me.grpGridColumnHeaders.Controls.Add(Me.txtGridColumnHeadersPopup)
        Me.grpGridColumnHeaders.Controls.Add(Me.Label2)
        Me.grpGridColumnHeaders.Controls.Add(Me.lblGridColumnHeadersRVisible)
        Me.grpGridColumnHeaders.Controls.Add(Me.Label1)
        Me.grpGridColumnHeaders.Controls.Add(Me.lblGridColumnHeadersPopup)
        Me.grpGridColumnHeaders.Controls.Add(Me.cbxGridColumnHeaders)
        Me.grpGridColumnHeaders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpGridColumnHeaders.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpGridColumnHeaders.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpGridColumnHeaders.Location = New System.Drawing.Point(6, 8)
        Me.grpGridColumnHeaders.Name = "grpGridColumnHeaders"
        Me.grpGridColumnHeaders.Size = New System.Drawing.Size(472, 72)
        Me.grpGridColumnHeaders.TabIndex = 1
        Me.grpGridColumnHeaders.TabStop = False
        Me.grpGridColumnHeaders.Text = "Grid Column Headers"
        '
        'txtGridColumnHeadersRVisible
        '
        Me.txtGridColumnHeadersRVisible.Border3DStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.txtGridColumnHeadersRVisible.IntegerValue = 1
        Me.txtGridColumnHeadersRVisible.Location = New System.Drawing.Point(296, 40)
        Me.txtGridColumnHeadersRVisible.MaxValue = 10
        Me.txtGridColumnHeadersRVisible.MinValue = 1
        Me.txtGridColumnHeadersRVisible.Name = "txtGridColumnHeadersRVisible"
        Me.txtGridColumnHeadersRVisible.NegativeInputPendingOnSelectAll = False
        Me.txtGridColumnHeadersRVisible.NullString = "0"
        Me.txtGridColumnHeadersRVisible.Size = New System.Drawing.Size(32, 20)
        Me.txtGridColumnHeadersRVisible.TabIndex = 2
        Me.txtGridColumnHeadersRVisible.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGridColumnHeadersPopup
        '
        Me.txtGridColumnHeadersPopup.Border3DStyle = System.Windows.Forms.Border3DStyle.Adjust
        Me.txtGridColumnHeadersPopup.IntegerValue = 1
        Me.txtGridColumnHeadersPopup.Location = New System.Drawing.Point(104, 40)
        Me.txtGridColumnHeadersPopup.MaxValue = 10
        Me.txtGridColumnHeadersPopup.MinValue = 1
        Me.txtGridColumnHeadersPopup.Name = "txtGridColumnHeadersPopup"
        Me.txtGridColumnHeadersPopup.NegativeInputPendingOnSelectAll = False
        Me.txtGridColumnHeadersPopup.NullString = "1"
        Me.txtGridColumnHeadersPopup.Size = New System.Drawing.Size(32, 20)
        Me.txtGridColumnHeadersPopup.TabIndex = 1
        Me.txtGridColumnHeadersPopup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(328, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "(seconds)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGridColumnHeadersRVisible
        '
        Me.lblGridColumnHeadersRVisible.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridColumnHeadersRVisible.ForeColor = System.Drawing.Color.Black
        Me.lblGridColumnHeadersRVisible.Location = New System.Drawing.Point(208, 40)
        Me.lblGridColumnHeadersRVisible.Name = "lblGridColumnHeadersRVisible"
        Me.lblGridColumnHeadersRVisible.Size = New System.Drawing.Size(84, 16)
        Me.lblGridColumnHeadersRVisible.TabIndex = 22
        Me.lblGridColumnHeadersRVisible.Text = "Remains visible"
        Me.lblGridColumnHeadersRVisible.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(136, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "(seconds)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGridColumnHeadersPopup
        '
        Me.lblGridColumnHeadersPopup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridColumnHeadersPopup.ForeColor = System.Drawing.Color.Black
        Me.lblGridColumnHeadersPopup.Location = New System.Drawing.Point(24, 40)
        Me.lblGridColumnHeadersPopup.Name = "lblGridColumnHeadersPopup"
        Me.lblGridColumnHeadersPopup.Size = New System.Drawing.Size(72, 16)
        Me.lblGridColumnHeadersPopup.TabIndex = 19
        Me.lblGridColumnHeadersPopup.Text = "Popup delay"
        Me.lblGridColumnHeadersPopup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxGridColumnHeaders
        '
        Me.cbxGridColumnHeaders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxGridColumnHeaders.ForeColor = System.Drawing.Color.Black
        Me.cbxGridColumnHeaders.Location = New System.Drawing.Point(16, 16)
        Me.cbxGridColumnHeaders.Name = "cbxGridColumnHeaders"
        Me.cbxGridColumnHeaders.Size = New System.Drawing.Size(96, 24)
        Me.cbxGridColumnHeaders.TabIndex = 0
        Me.cbxGridColumnHeaders.Text = "Show tooltips"
        '
        'tabSiteConditions
        '
        Me.tabSiteConditions.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabSiteConditions.Controls.Add(Me.GroupBox2)
        Me.tabSiteConditions.Location = New System.Drawing.Point(4, 22)
        Me.tabSiteConditions.Name = "tabSiteConditions"
        Me.tabSiteConditions.Size = New System.Drawing.Size(484, 304)
        Me.tabSiteConditions.TabIndex = 3
        Me.tabSiteConditions.Text = "Site Conditions"
        Me.tabSiteConditions.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.rbtnSCondHigh)
        Me.GroupBox2.Controls.Add(Me.rbtnSCondLow)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(6, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 64)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rainfall"
        '
        'rbtnSCondHigh
        '
        Me.rbtnSCondHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnSCondHigh.ForeColor = System.Drawing.Color.Black
        Me.rbtnSCondHigh.Location = New System.Drawing.Point(80, 24)
        Me.rbtnSCondHigh.Name = "rbtnSCondHigh"
        Me.rbtnSCondHigh.Size = New System.Drawing.Size(56, 24)
        Me.rbtnSCondHigh.TabIndex = 1
        Me.rbtnSCondHigh.Text = "High"
        '
        'rbtnSCondLow
        '
        Me.rbtnSCondLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnSCondLow.ForeColor = System.Drawing.Color.Black
        Me.rbtnSCondLow.Location = New System.Drawing.Point(16, 24)
        Me.rbtnSCondLow.Name = "rbtnSCondLow"
        Me.rbtnSCondLow.Size = New System.Drawing.Size(56, 24)
        Me.rbtnSCondLow.TabIndex = 0
        Me.rbtnSCondLow.Text = "Low"
        '
        'tabColors
        '
        Me.tabColors.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabColors.Controls.Add(Me.grpColorsDManagement)
        Me.tabColors.Controls.Add(Me.grpColorsSoils)
        Me.tabColors.Location = New System.Drawing.Point(4, 22)
        Me.tabColors.Name = "tabColors"
        Me.tabColors.Size = New System.Drawing.Size(484, 304)
        Me.tabColors.TabIndex = 4
        Me.tabColors.Text = "Colors"
        Me.tabColors.UseVisualStyleBackColor = True
        '
        'grpColorsDManagement
        '
        Me.grpColorsDManagement.BackColor = System.Drawing.SystemColors.Control
        Me.grpColorsDManagement.Controls.Add(Me.cboDMColorText)
        Me.grpColorsDManagement.Controls.Add(Me.Label7)
        Me.grpColorsDManagement.Controls.Add(Me.btnDMColorText)
        Me.grpColorsDManagement.Controls.Add(Me.txtDMColorText)
        Me.grpColorsDManagement.Controls.Add(Me.Label8)
        Me.grpColorsDManagement.Controls.Add(Me.cboDMColorName2)
        Me.grpColorsDManagement.Controls.Add(Me.cboDMColorName1)
        Me.grpColorsDManagement.Controls.Add(Me.Label13)
        Me.grpColorsDManagement.Controls.Add(Me.Label14)
        Me.grpColorsDManagement.Controls.Add(Me.btnDMColor2)
        Me.grpColorsDManagement.Controls.Add(Me.txtDMColor2)
        Me.grpColorsDManagement.Controls.Add(Me.Label15)
        Me.grpColorsDManagement.Controls.Add(Me.btnDMColor1)
        Me.grpColorsDManagement.Controls.Add(Me.txtDMColor1)
        Me.grpColorsDManagement.Controls.Add(Me.Label16)
        Me.grpColorsDManagement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpColorsDManagement.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpColorsDManagement.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpColorsDManagement.Location = New System.Drawing.Point(6, 144)
        Me.grpColorsDManagement.Name = "grpColorsDManagement"
        Me.grpColorsDManagement.Size = New System.Drawing.Size(472, 128)
        Me.grpColorsDManagement.TabIndex = 2
        Me.grpColorsDManagement.TabStop = False
        Me.grpColorsDManagement.Text = "Data Management Grid"
        '
        'cboDMColorText
        '
        Me.cboDMColorText.Location = New System.Drawing.Point(70, 94)
        Me.cboDMColorText.Name = "cboDMColorText"
        Me.cboDMColorText.Size = New System.Drawing.Size(150, 22)
        Me.cboDMColorText.TabIndex = 52
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(14, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 16)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDMColorText
        '
        Me.btnDMColorText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDMColorText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDMColorText.ForeColor = System.Drawing.Color.Black
        Me.btnDMColorText.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDMColorText.Location = New System.Drawing.Point(162, 70)
        Me.btnDMColorText.Name = "btnDMColorText"
        Me.btnDMColorText.Size = New System.Drawing.Size(56, 22)
        Me.btnDMColorText.TabIndex = 50
        Me.btnDMColorText.Text = "Color ..."
        '
        'txtDMColorText
        '
        Me.txtDMColorText.BackColor = System.Drawing.Color.White
        Me.txtDMColorText.Location = New System.Drawing.Point(70, 70)
        Me.txtDMColorText.Name = "txtDMColorText"
        Me.txtDMColorText.ReadOnly = True
        Me.txtDMColorText.Size = New System.Drawing.Size(88, 20)
        Me.txtDMColorText.TabIndex = 49
        Me.txtDMColorText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(14, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Text"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboDMColorName2
        '
        Me.cboDMColorName2.Location = New System.Drawing.Point(310, 38)
        Me.cboDMColorName2.Name = "cboDMColorName2"
        Me.cboDMColorName2.Size = New System.Drawing.Size(150, 22)
        Me.cboDMColorName2.TabIndex = 47
        '
        'cboDMColorName1
        '
        Me.cboDMColorName1.Location = New System.Drawing.Point(70, 38)
        Me.cboDMColorName1.Name = "cboDMColorName1"
        Me.cboDMColorName1.Size = New System.Drawing.Size(150, 22)
        Me.cboDMColorName1.TabIndex = 46
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(262, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 16)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "Name"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(14, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 16)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Name"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDMColor2
        '
        Me.btnDMColor2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDMColor2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDMColor2.ForeColor = System.Drawing.Color.Black
        Me.btnDMColor2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDMColor2.Location = New System.Drawing.Point(403, 13)
        Me.btnDMColor2.Name = "btnDMColor2"
        Me.btnDMColor2.Size = New System.Drawing.Size(56, 22)
        Me.btnDMColor2.TabIndex = 43
        Me.btnDMColor2.Text = "Color ..."
        '
        'txtDMColor2
        '
        Me.txtDMColor2.BackColor = System.Drawing.Color.White
        Me.txtDMColor2.Location = New System.Drawing.Point(311, 14)
        Me.txtDMColor2.Name = "txtDMColor2"
        Me.txtDMColor2.ReadOnly = True
        Me.txtDMColor2.Size = New System.Drawing.Size(88, 20)
        Me.txtDMColor2.TabIndex = 42
        Me.txtDMColor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(230, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 16)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Alternate Row"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDMColor1
        '
        Me.btnDMColor1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDMColor1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDMColor1.ForeColor = System.Drawing.Color.Black
        Me.btnDMColor1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDMColor1.Location = New System.Drawing.Point(162, 13)
        Me.btnDMColor1.Name = "btnDMColor1"
        Me.btnDMColor1.Size = New System.Drawing.Size(56, 22)
        Me.btnDMColor1.TabIndex = 40
        Me.btnDMColor1.Text = "Color ..."
        '
        'txtDMColor1
        '
        Me.txtDMColor1.BackColor = System.Drawing.Color.White
        Me.txtDMColor1.Location = New System.Drawing.Point(70, 14)
        Me.txtDMColor1.Name = "txtDMColor1"
        Me.txtDMColor1.ReadOnly = True
        Me.txtDMColor1.Size = New System.Drawing.Size(88, 20)
        Me.txtDMColor1.TabIndex = 39
        Me.txtDMColor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(12, 14)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "Row"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpColorsSoils
        '
        Me.grpColorsSoils.BackColor = System.Drawing.SystemColors.Control
        Me.grpColorsSoils.Controls.Add(Me.cboSoilsColorText)
        Me.grpColorsSoils.Controls.Add(Me.Label11)
        Me.grpColorsSoils.Controls.Add(Me.btnSoilsColorText)
        Me.grpColorsSoils.Controls.Add(Me.txtSoilsColorText)
        Me.grpColorsSoils.Controls.Add(Me.Label12)
        Me.grpColorsSoils.Controls.Add(Me.cboSoilsColorName2)
        Me.grpColorsSoils.Controls.Add(Me.cboSoilsColorName1)
        Me.grpColorsSoils.Controls.Add(Me.Label10)
        Me.grpColorsSoils.Controls.Add(Me.Label9)
        Me.grpColorsSoils.Controls.Add(Me.btnSoilsColor2)
        Me.grpColorsSoils.Controls.Add(Me.txtSoilsColor2)
        Me.grpColorsSoils.Controls.Add(Me.Label6)
        Me.grpColorsSoils.Controls.Add(Me.btnSoilsColor1)
        Me.grpColorsSoils.Controls.Add(Me.txtSoilsColor1)
        Me.grpColorsSoils.Controls.Add(Me.Label4)
        Me.grpColorsSoils.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpColorsSoils.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpColorsSoils.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpColorsSoils.Location = New System.Drawing.Point(6, 8)
        Me.grpColorsSoils.Name = "grpColorsSoils"
        Me.grpColorsSoils.Size = New System.Drawing.Size(472, 128)
        Me.grpColorsSoils.TabIndex = 1
        Me.grpColorsSoils.TabStop = False
        Me.grpColorsSoils.Text = "Soils Grid"
        '
        'cboSoilsColorText
        '
        Me.cboSoilsColorText.Location = New System.Drawing.Point(72, 96)
        Me.cboSoilsColorText.Name = "cboSoilsColorText"
        Me.cboSoilsColorText.Size = New System.Drawing.Size(150, 22)
        Me.cboSoilsColorText.TabIndex = 37
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Name"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSoilsColorText
        '
        Me.btnSoilsColorText.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSoilsColorText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSoilsColorText.ForeColor = System.Drawing.Color.Black
        Me.btnSoilsColorText.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSoilsColorText.Location = New System.Drawing.Point(164, 72)
        Me.btnSoilsColorText.Name = "btnSoilsColorText"
        Me.btnSoilsColorText.Size = New System.Drawing.Size(56, 22)
        Me.btnSoilsColorText.TabIndex = 35
        Me.btnSoilsColorText.Text = "Color ..."
        Me.btnSoilsColorText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSoilsColorText
        '
        Me.txtSoilsColorText.BackColor = System.Drawing.Color.White
        Me.txtSoilsColorText.Location = New System.Drawing.Point(72, 72)
        Me.txtSoilsColorText.Name = "txtSoilsColorText"
        Me.txtSoilsColorText.ReadOnly = True
        Me.txtSoilsColorText.Size = New System.Drawing.Size(88, 20)
        Me.txtSoilsColorText.TabIndex = 34
        Me.txtSoilsColorText.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 16)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Text"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSoilsColorName2
        '
        Me.cboSoilsColorName2.Location = New System.Drawing.Point(312, 40)
        Me.cboSoilsColorName2.Name = "cboSoilsColorName2"
        Me.cboSoilsColorName2.Size = New System.Drawing.Size(150, 22)
        Me.cboSoilsColorName2.TabIndex = 32
        '
        'cboSoilsColorName1
        '
        Me.cboSoilsColorName1.Location = New System.Drawing.Point(72, 40)
        Me.cboSoilsColorName1.Name = "cboSoilsColorName1"
        Me.cboSoilsColorName1.Size = New System.Drawing.Size(150, 22)
        Me.cboSoilsColorName1.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(264, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Name"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSoilsColor2
        '
        Me.btnSoilsColor2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSoilsColor2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSoilsColor2.ForeColor = System.Drawing.Color.Black
        Me.btnSoilsColor2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSoilsColor2.Location = New System.Drawing.Point(405, 15)
        Me.btnSoilsColor2.Name = "btnSoilsColor2"
        Me.btnSoilsColor2.Size = New System.Drawing.Size(56, 22)
        Me.btnSoilsColor2.TabIndex = 26
        Me.btnSoilsColor2.Text = "Color ..."
        '
        'txtSoilsColor2
        '
        Me.txtSoilsColor2.BackColor = System.Drawing.Color.White
        Me.txtSoilsColor2.Location = New System.Drawing.Point(313, 16)
        Me.txtSoilsColor2.Name = "txtSoilsColor2"
        Me.txtSoilsColor2.ReadOnly = True
        Me.txtSoilsColor2.Size = New System.Drawing.Size(88, 20)
        Me.txtSoilsColor2.TabIndex = 25
        Me.txtSoilsColor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(232, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Alternate Row"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSoilsColor1
        '
        Me.btnSoilsColor1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSoilsColor1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSoilsColor1.ForeColor = System.Drawing.Color.Black
        Me.btnSoilsColor1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSoilsColor1.Location = New System.Drawing.Point(164, 15)
        Me.btnSoilsColor1.Name = "btnSoilsColor1"
        Me.btnSoilsColor1.Size = New System.Drawing.Size(56, 22)
        Me.btnSoilsColor1.TabIndex = 23
        Me.btnSoilsColor1.Text = "Color ..."
        '
        'txtSoilsColor1
        '
        Me.txtSoilsColor1.BackColor = System.Drawing.Color.White
        Me.txtSoilsColor1.Location = New System.Drawing.Point(72, 16)
        Me.txtSoilsColor1.Name = "txtSoilsColor1"
        Me.txtSoilsColor1.ReadOnly = True
        Me.txtSoilsColor1.Size = New System.Drawing.Size(88, 20)
        Me.txtSoilsColor1.TabIndex = 22
        Me.txtSoilsColor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(14, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Row"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabCached
        '
        Me.TabCached.Controls.Add(Me.pnlCachedBottom)
        Me.TabCached.Controls.Add(Me.pnlCachedTop)
        Me.TabCached.Location = New System.Drawing.Point(4, 22)
        Me.TabCached.Name = "TabCached"
        Me.TabCached.Size = New System.Drawing.Size(484, 304)
        Me.TabCached.TabIndex = 5
        Me.TabCached.Text = "Cached"
        Me.TabCached.UseVisualStyleBackColor = True
        '
        'pnlCachedBottom
        '
        Me.pnlCachedBottom.Controls.Add(Me.btnDeleteCache)
        Me.pnlCachedBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCachedBottom.Location = New System.Drawing.Point(0, 272)
        Me.pnlCachedBottom.Name = "pnlCachedBottom"
        Me.pnlCachedBottom.Size = New System.Drawing.Size(484, 32)
        Me.pnlCachedBottom.TabIndex = 4
        '
        'btnDeleteCache
        '
        Me.btnDeleteCache.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteCache.Enabled = False
        Me.btnDeleteCache.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteCache.Location = New System.Drawing.Point(192, 5)
        Me.btnDeleteCache.Name = "btnDeleteCache"
        Me.btnDeleteCache.Size = New System.Drawing.Size(112, 23)
        Me.btnDeleteCache.TabIndex = 2
        Me.btnDeleteCache.Text = "Delete Cached"
        '
        'pnlCachedTop
        '
        Me.pnlCachedTop.Controls.Add(Me.grdSelect)
        Me.pnlCachedTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCachedTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlCachedTop.Name = "pnlCachedTop"
        Me.pnlCachedTop.Size = New System.Drawing.Size(484, 272)
        Me.pnlCachedTop.TabIndex = 3
        '
        'grdSelect
        '
        Me.grdSelect.ActivateCurrentCellBehavior = CType(2, Syncfusion.Windows.Forms.Grid.GridCellActivateAction)
        Me.grdSelect.AllowDragSelectedCols = True
        Me.grdSelect.AllowSelection = CType((Syncfusion.Windows.Forms.Grid.GridSelectionFlags.Row Or Syncfusion.Windows.Forms.Grid.GridSelectionFlags.AlphaBlend), Syncfusion.Windows.Forms.Grid.GridSelectionFlags)
        Me.grdSelect.BackColor = System.Drawing.SystemColors.Control
        Me.grdSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSelect.EnableAddNew = False
        Me.grdSelect.EnableEdit = False
        Me.grdSelect.EnableRemove = False
        Me.grdSelect.HighlightCurrentColumnHeader = True
        Me.grdSelect.HorizontalThumbTrack = True
        Me.grdSelect.ListBoxSelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdSelect.Location = New System.Drawing.Point(0, 0)
        Me.grdSelect.Name = "grdSelect"
        Me.grdSelect.Properties.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdSelect.ShowCurrentCellBorderBehavior = CType(4, Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder)
        Me.grdSelect.Size = New System.Drawing.Size(484, 272)
        Me.grdSelect.SmartSizeBox = False
        Me.grdSelect.SortBehavior = Syncfusion.Windows.Forms.Grid.GridSortBehavior.DoubleClick
        Me.grdSelect.TabIndex = 2
        Me.grdSelect.ThemesEnabled = True
        Me.grdSelect.VerticalThumbTrack = True
        '
        'tabLogging
        '
        Me.tabLogging.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabLogging.Controls.Add(Me.GroupBox4)
        Me.tabLogging.Controls.Add(Me.GroupBox3)
        Me.tabLogging.Location = New System.Drawing.Point(4, 22)
        Me.tabLogging.Name = "tabLogging"
        Me.tabLogging.Size = New System.Drawing.Size(484, 304)
        Me.tabLogging.TabIndex = 6
        Me.tabLogging.Text = "Logging"
        Me.tabLogging.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.rbtnLogDOff)
        Me.GroupBox4.Controls.Add(Me.rbtnLogDThree)
        Me.GroupBox4.Controls.Add(Me.rbtnLogDTwo)
        Me.GroupBox4.Controls.Add(Me.rbtnLogDOne)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox4.Location = New System.Drawing.Point(8, 80)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(472, 64)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Debug logging level"
        '
        'rbtnLogDOff
        '
        Me.rbtnLogDOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnLogDOff.ForeColor = System.Drawing.Color.Black
        Me.rbtnLogDOff.Location = New System.Drawing.Point(166, 24)
        Me.rbtnLogDOff.Name = "rbtnLogDOff"
        Me.rbtnLogDOff.Size = New System.Drawing.Size(48, 24)
        Me.rbtnLogDOff.TabIndex = 3
        Me.rbtnLogDOff.Text = "Off"
        '
        'rbtnLogDThree
        '
        Me.rbtnLogDThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnLogDThree.ForeColor = System.Drawing.Color.Black
        Me.rbtnLogDThree.Location = New System.Drawing.Point(116, 24)
        Me.rbtnLogDThree.Name = "rbtnLogDThree"
        Me.rbtnLogDThree.Size = New System.Drawing.Size(40, 24)
        Me.rbtnLogDThree.TabIndex = 2
        Me.rbtnLogDThree.Text = "3"
        '
        'rbtnLogDTwo
        '
        Me.rbtnLogDTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnLogDTwo.ForeColor = System.Drawing.Color.Black
        Me.rbtnLogDTwo.Location = New System.Drawing.Point(66, 24)
        Me.rbtnLogDTwo.Name = "rbtnLogDTwo"
        Me.rbtnLogDTwo.Size = New System.Drawing.Size(40, 24)
        Me.rbtnLogDTwo.TabIndex = 1
        Me.rbtnLogDTwo.Text = "2"
        '
        'rbtnLogDOne
        '
        Me.rbtnLogDOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnLogDOne.ForeColor = System.Drawing.Color.Black
        Me.rbtnLogDOne.Location = New System.Drawing.Point(16, 24)
        Me.rbtnLogDOne.Name = "rbtnLogDOne"
        Me.rbtnLogDOne.Size = New System.Drawing.Size(40, 24)
        Me.rbtnLogDOne.TabIndex = 0
        Me.rbtnLogDOne.Text = "1"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.rbtnLogEOff)
        Me.GroupBox3.Controls.Add(Me.rbtnLogEOn)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(472, 64)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Error logging"
        '
        'rbtnLogEOff
        '
        Me.rbtnLogEOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnLogEOff.ForeColor = System.Drawing.Color.Black
        Me.rbtnLogEOff.Location = New System.Drawing.Point(80, 24)
        Me.rbtnLogEOff.Name = "rbtnLogEOff"
        Me.rbtnLogEOff.Size = New System.Drawing.Size(56, 24)
        Me.rbtnLogEOff.TabIndex = 1
        Me.rbtnLogEOff.Text = "Off"
        '
        'rbtnLogEOn
        '
        Me.rbtnLogEOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnLogEOn.ForeColor = System.Drawing.Color.Black
        Me.rbtnLogEOn.Location = New System.Drawing.Point(16, 24)
        Me.rbtnLogEOn.Name = "rbtnLogEOn"
        Me.rbtnLogEOn.Size = New System.Drawing.Size(56, 24)
        Me.rbtnLogEOn.TabIndex = 0
        Me.rbtnLogEOn.Text = "On"
        '
        'StatusBarAdv1
        '
        Me.StatusBarAdv1.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.StatusBarAdv1.BorderColor = System.Drawing.Color.Black
        Me.StatusBarAdv1.BorderSingle = System.Windows.Forms.ButtonBorderStyle.None
        Me.StatusBarAdv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StatusBarAdv1.Controls.Add(Me.stbLblStatus)
        Me.StatusBarAdv1.Controls.Add(Me.stbPnlStatus)
        Me.StatusBarAdv1.CustomLayoutBounds = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me.StatusBarAdv1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBarAdv1.Location = New System.Drawing.Point(0, 358)
        Me.StatusBarAdv1.Name = "StatusBarAdv1"
        Me.StatusBarAdv1.Padding = New System.Windows.Forms.Padding(3)
        Me.StatusBarAdv1.Size = New System.Drawing.Size(492, 30)
        Me.StatusBarAdv1.Spacing = New System.Drawing.Size(3, 6)
        Me.StatusBarAdv1.TabIndex = 23
        '
        'stbLblStatus
        '
        Me.stbLblStatus.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.stbLblStatus.BackColor = System.Drawing.Color.Transparent
        Me.stbLblStatus.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.stbLblStatus.BorderColor = System.Drawing.Color.Black
        Me.stbLblStatus.BorderSingle = System.Windows.Forms.ButtonBorderStyle.None
        Me.stbLblStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.stbLblStatus.ForeColor = System.Drawing.Color.MediumBlue
        Me.stbLblStatus.HAlign = Syncfusion.Windows.Forms.Tools.HorzFlowAlign.Left
        Me.stbLblStatus.Location = New System.Drawing.Point(0, 6)
        Me.stbLblStatus.Name = "stbLblStatus"
        Me.stbLblStatus.PreferredSize = New System.Drawing.Size(53, 18)
        Me.stbLblStatus.Size = New System.Drawing.Size(53, 18)
        Me.stbLblStatus.TabIndex = 1
        Me.stbLblStatus.Text = "Status:"
        '
        'stbPnlStatus
        '
        Me.stbPnlStatus.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.stbPnlStatus.BackColor = System.Drawing.Color.AliceBlue
        Me.stbPnlStatus.Border3DStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.stbPnlStatus.BorderColor = System.Drawing.Color.Black
        Me.stbPnlStatus.HAlign = Syncfusion.Windows.Forms.Tools.HorzFlowAlign.Left
        Me.stbPnlStatus.Location = New System.Drawing.Point(56, 6)
        Me.stbPnlStatus.Name = "stbPnlStatus"
        Me.stbPnlStatus.Size = New System.Drawing.Size(361, 18)
        Me.stbPnlStatus.TabIndex = 0
        Me.stbPnlStatus.Text = sMsgReady
        '
        'FolderBrowser1
        '
        Me.FolderBrowser1.Description = "Locate Reports Folder"
        Me.FolderBrowser1.StartLocation = Syncfusion.Windows.Forms.FolderBrowserFolder.Desktop
        Me.FolderBrowser1.Style = CType(4177, Syncfusion.Windows.Forms.FolderBrowserStyles)
        '
        'RadioButton1
        '
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(80, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.Text = "High"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(16, 24)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(56, 24)
        Me.RadioButton2.TabIndex = 0
        Me.RadioButton2.Text = "Low"
        '
        'wbWPstPage
        '
        Me.wbWPstPage.Location = New System.Drawing.Point(-4, 261)
        Me.wbWPstPage.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbWPstPage.Name = "wbWPstPage"
        Me.wbWPstPage.Size = New System.Drawing.Size(21, 72)
        Me.wbWPstPage.TabIndex = 24
        Me.wbWPstPage.Visible = False
        '
        'dfrmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(492, 388)
        Me.Controls.Add(Me.StatusBarAdv1)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "dfrmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WIN-PST Options"
        CType(Me.objdsOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.tabOptions.ResumeLayout(False)
        Me.tabDatabases.ResumeLayout(False)
        Me.grpDBMainDatabase.ResumeLayout(False)
        Me.grpDBMainDatabase.PerformLayout()
        CType(Me.btnDBMainEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnDBMainEdit.ResumeLayout(False)
        Me.grpDBSSURGODatabase.ResumeLayout(False)
        Me.grpDBSSURGODatabase.PerformLayout()
        CType(Me.btnDBSSURGOEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnDBSSURGOEdit.ResumeLayout(False)
        Me.tabLocations.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.btnLocExportsEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnLocExportsEdit.ResumeLayout(False)
        CType(Me.btnLocReportsEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnLocReportsEdit.ResumeLayout(False)
        Me.tabToolTips.ResumeLayout(False)
        Me.grpOtherControls.ResumeLayout(False)
        Me.grpOtherControls.PerformLayout()
        CType(Me.txtOtherControlsRVisible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherControlsPopup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGridColumnHeaders.ResumeLayout(False)
        Me.grpGridColumnHeaders.PerformLayout()
        CType(Me.txtGridColumnHeadersRVisible, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGridColumnHeadersPopup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSiteConditions.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tabColors.ResumeLayout(False)
        Me.grpColorsDManagement.ResumeLayout(False)
        Me.grpColorsDManagement.PerformLayout()
        Me.grpColorsSoils.ResumeLayout(False)
        Me.grpColorsSoils.PerformLayout()
        Me.TabCached.ResumeLayout(False)
        Me.pnlCachedBottom.ResumeLayout(False)
        Me.pnlCachedTop.ResumeLayout(False)
        CType(Me.grdSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLogging.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBarAdv1.ResumeLayout(False)
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
