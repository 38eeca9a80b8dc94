Partial Public Class frmQUE
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmQUE))
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.cboJobType = New System.Windows.Forms.ComboBox
        Me.dvSavedJobs = New System.Data.DataView
        Me.DsSavedJob2 = New WINPST.DsSavedJob
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.tabScenario = New System.Windows.Forms.TabPage
        Me.pnlSavedJobs = New System.Windows.Forms.Panel
        Me.btnScenarioDelete = New System.Windows.Forms.Button
        Me.btnScenarioEdit = New System.Windows.Forms.Button
        Me.grdSavedJobs = New WINPST.WINPSTGrid
        Me.grdSavedSoils = New WINPST.WINPSTGrid
        Me.dvSavedSoils = New System.Data.DataView
        Me.DsJobSoils = New WINPST.dsJobSoils
        Me.grdSavedChems = New WINPST.WINPSTGrid
        Me.dvSavedChems = New System.Data.DataView
        Me.DsJobChems = New WINPST.dsJobChems
        Me.cboJobGroup = New System.Windows.Forms.ComboBox
        Me.lblGroup = New System.Windows.Forms.Label
        Me.cboJobCategory = New System.Windows.Forms.ComboBox
        Me.lblCategory = New System.Windows.Forms.Label
        Me.lblType = New System.Windows.Forms.Label
        Me.dvAI = New System.Data.DataView
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabSoils = New System.Windows.Forms.TabPage
        Me.grpExcludePComp = New System.Windows.Forms.GroupBox
        Me.lblExcludePCT_Comp = New System.Windows.Forms.Label
        Me.txtExcludePCT_COMP = New System.Windows.Forms.TextBox
        Me.chkSoilRatings = New System.Windows.Forms.CheckBox
        Me.chkSoilProps = New System.Windows.Forms.CheckBox
        Me.chkSoilManage = New System.Windows.Forms.CheckBox
        Me.grpFilterSoils = New System.Windows.Forms.GroupBox
        Me.rdoSoilBeginsWith = New System.Windows.Forms.RadioButton
        Me.rdoSoilContains = New System.Windows.Forms.RadioButton
        Me.cboFindSoils = New System.Windows.Forms.ComboBox
        Me.txtSoilsContains = New System.Windows.Forms.TextBox
        Me.cboChgSurveyArea = New System.Windows.Forms.ComboBox
        Me.grdQUESoil = New WINPST.WINPSTGrid
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.lblViewDatasources = New System.Windows.Forms.Label
        Me.tabAIs = New System.Windows.Forms.TabPage
        Me.lblAIsFound = New System.Windows.Forms.Label
        Me.chkAIRatings = New System.Windows.Forms.CheckBox
        Me.chkAIProps = New System.Windows.Forms.CheckBox
        Me.chkAIManage = New System.Windows.Forms.CheckBox
        Me.btnListProducts = New System.Windows.Forms.Button
        Me.btnAltNames = New System.Windows.Forms.Button
        Me.grpFilterAI = New System.Windows.Forms.GroupBox
        Me.rdoAIBeginsWith = New System.Windows.Forms.RadioButton
        Me.rdoAIContains = New System.Windows.Forms.RadioButton
        Me.cboFindAI = New System.Windows.Forms.ComboBox
        Me.txtAIsContains = New System.Windows.Forms.TextBox
        Me.chkSearchAltNames = New System.Windows.Forms.CheckBox
        Me.lblFilterMsg = New System.Windows.Forms.Label
        Me.grdAIs = New WINPST.WINPSTGrid
        Me.tabProducts = New System.Windows.Forms.TabPage
        Me.lblFoundNumRecs = New System.Windows.Forms.Label
        Me.chkProdManage = New System.Windows.Forms.CheckBox
        Me.btnListAIs = New System.Windows.Forms.Button
        Me.grpFilterProducts = New System.Windows.Forms.GroupBox
        Me.rdoProductBeginsWith = New System.Windows.Forms.RadioButton
        Me.rdoProductContains = New System.Windows.Forms.RadioButton
        Me.cboFindProducts = New System.Windows.Forms.ComboBox
        Me.txtProductsContains = New System.Windows.Forms.TextBox
        Me.grdProducts = New WINPST.WINPSTGrid
        Me.cboProdType = New System.Windows.Forms.ComboBox
        Me.DsProdType = New WINPST.DsProdType
        Me.tabInteractions = New System.Windows.Forms.TabPage
        Me.grpRainfall = New System.Windows.Forms.GroupBox
        Me.rdoRainIsLow = New System.Windows.Forms.RadioButton
        Me.rdoRainIsHigh = New System.Windows.Forms.RadioButton
        Me.lstvwInteractions = New System.Windows.Forms.ListView
        Me.dvProducts = New System.Data.DataView
        Me.lvChemicals = New System.Windows.Forms.ListView
        Me.adpProducts = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection3 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand
        Me.btnPreview = New System.Windows.Forms.Button
        Me.lvSoils = New System.Windows.Forms.ListView
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnRemove = New System.Windows.Forms.Button
        Me.adpSoils = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbConnection2 = New System.Data.OleDb.OleDbConnection
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
        Me.dvSoil = New System.Data.DataView
        Me.adpSavedJob = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand5 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand7 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand5 = New System.Data.OleDb.OleDbCommand
        Me.adpJobChems = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand3 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand3 = New System.Data.OleDb.OleDbCommand
        Me.adpJobSoils = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbDeleteCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbInsertCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbSelectCommand4 = New System.Data.OleDb.OleDbCommand
        Me.OleDbUpdateCommand4 = New System.Data.OleDb.OleDbCommand
        Me.adpProdTypeCBO = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand5 = New System.Data.OleDb.OleDbCommand
        Me.adpUserProducts = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand6 = New System.Data.OleDb.OleDbCommand
        Me.lblSoils = New System.Windows.Forms.Label
        Me.lblPesticides = New System.Windows.Forms.Label
        Me.OleDbConnection4 = New System.Data.OleDb.OleDbConnection
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.pnlButtonSaveJob = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnClearQueue = New System.Windows.Forms.Button
        Me.btnSaveJob = New System.Windows.Forms.Button
        Me.wbWINPSTPage = New System.Windows.Forms.WebBrowser
        CType(Me.dvSavedJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsSavedJob2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabScenario.SuspendLayout()
        Me.pnlSavedJobs.SuspendLayout()
        CType(Me.grdSavedJobs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSavedSoils, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvSavedSoils, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsJobSoils, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSavedChems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvSavedChems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsJobChems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvAI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.tabSoils.SuspendLayout()
        Me.grpExcludePComp.SuspendLayout()
        Me.grpFilterSoils.SuspendLayout()
        CType(Me.grdQUESoil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAIs.SuspendLayout()
        Me.grpFilterAI.SuspendLayout()
        CType(Me.grdAIs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabProducts.SuspendLayout()
        Me.grpFilterProducts.SuspendLayout()
        CType(Me.grdProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProdType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabInteractions.SuspendLayout()
        Me.grpRainfall.SuspendLayout()
        CType(Me.dvProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dvSoil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlButtons.SuspendLayout()
        Me.pnlButtonSaveJob.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(14, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 16)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Type:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Survey Area:"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(0, 94)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(38, 46)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "Add"
        '
        'cboJobType
        '
        Me.cboJobType.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboJobType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJobType.DropDownWidth = 131
        Me.cboJobType.Location = New System.Drawing.Point(536, 5)
        Me.cboJobType.Name = "cboJobType"
        Me.cboJobType.Size = New System.Drawing.Size(142, 21)
        Me.cboJobType.TabIndex = 12
        '
        'dvSavedJobs
        '
        Me.dvSavedJobs.AllowNew = False
        Me.dvSavedJobs.Table = Me.DsSavedJob2.JobSafe
        '
        'DsSavedJob2
        '
        Me.DsSavedJob2.DataSetName = "DsSavedJob"
        Me.DsSavedJob2.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsSavedJob2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = resources.GetString("OleDbConnection1.ConnectionString")
        '
        'tabScenario
        '
        Me.tabScenario.Controls.Add(Me.pnlSavedJobs)
        Me.tabScenario.Controls.Add(Me.grdSavedSoils)
        Me.tabScenario.Controls.Add(Me.grdSavedChems)
        Me.tabScenario.Controls.Add(Me.cboJobGroup)
        Me.tabScenario.Controls.Add(Me.lblGroup)
        Me.tabScenario.Controls.Add(Me.cboJobCategory)
        Me.tabScenario.Controls.Add(Me.lblCategory)
        Me.tabScenario.Controls.Add(Me.cboJobType)
        Me.tabScenario.Controls.Add(Me.lblType)
        Me.tabScenario.Location = New System.Drawing.Point(4, 22)
        Me.tabScenario.Name = "tabScenario"
        Me.tabScenario.Size = New System.Drawing.Size(712, 326)
        Me.tabScenario.TabIndex = 3
        Me.tabScenario.Text = "Scenarios"
        '
        'pnlSavedJobs
        '
        Me.pnlSavedJobs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSavedJobs.Controls.Add(Me.btnScenarioDelete)
        Me.pnlSavedJobs.Controls.Add(Me.btnScenarioEdit)
        Me.pnlSavedJobs.Controls.Add(Me.grdSavedJobs)
        Me.pnlSavedJobs.Location = New System.Drawing.Point(4, 31)
        Me.pnlSavedJobs.Name = "pnlSavedJobs"
        Me.pnlSavedJobs.Size = New System.Drawing.Size(300, 298)
        Me.pnlSavedJobs.TabIndex = 17
        '
        'btnScenarioDelete
        '
        Me.btnScenarioDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScenarioDelete.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnScenarioDelete.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnScenarioDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScenarioDelete.Location = New System.Drawing.Point(65, 276)
        Me.btnScenarioDelete.Name = "btnScenarioDelete"
        Me.btnScenarioDelete.Size = New System.Drawing.Size(60, 19)
        Me.btnScenarioDelete.TabIndex = 18
        Me.btnScenarioDelete.Text = "Delete"
        '
        'btnScenarioEdit
        '
        Me.btnScenarioEdit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScenarioEdit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnScenarioEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnScenarioEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnScenarioEdit.Location = New System.Drawing.Point(1, 276)
        Me.btnScenarioEdit.MaximumSize = New System.Drawing.Size(60, 19)
        Me.btnScenarioEdit.MinimumSize = New System.Drawing.Size(60, 19)
        Me.btnScenarioEdit.Name = "btnScenarioEdit"
        Me.btnScenarioEdit.Size = New System.Drawing.Size(60, 19)
        Me.btnScenarioEdit.TabIndex = 17
        Me.btnScenarioEdit.Text = "Edit"
        '
        'grdSavedJobs
        '
        Me.grdSavedJobs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSavedJobs.CaptionText = "Scenarios"
        Me.grdSavedJobs.CausesValidation = False
        Me.grdSavedJobs.DataMember = ""
        Me.grdSavedJobs.DataSource = Me.dvSavedJobs
        Me.grdSavedJobs.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdSavedJobs.Location = New System.Drawing.Point(0, 0)
        Me.grdSavedJobs.Name = "grdSavedJobs"
        Me.grdSavedJobs.PreferredColumnWidth = 70
        Me.grdSavedJobs.ReadOnly = True
        Me.grdSavedJobs.RowHeadersVisible = False
        Me.grdSavedJobs.SelectEntireRow = True
        Me.grdSavedJobs.Size = New System.Drawing.Size(300, 276)
        Me.grdSavedJobs.TabIndex = 9
        '
        'grdSavedSoils
        '
        Me.grdSavedSoils.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSavedSoils.DataMember = ""
        Me.grdSavedSoils.DataSource = Me.dvSavedSoils
        Me.grdSavedSoils.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdSavedSoils.Location = New System.Drawing.Point(312, 32)
        Me.grdSavedSoils.Name = "grdSavedSoils"
        Me.grdSavedSoils.ReadOnly = True
        Me.grdSavedSoils.RowHeadersVisible = False
        Me.grdSavedSoils.RowHeaderWidth = 15
        Me.grdSavedSoils.SelectEntireRow = True
        Me.grdSavedSoils.Size = New System.Drawing.Size(392, 72)
        Me.grdSavedSoils.TabIndex = 14
        '
        'dvSavedSoils
        '
        Me.dvSavedSoils.AllowNew = False
        Me.dvSavedSoils.Table = Me.DsJobSoils.JobSoils
        '
        'DsJobSoils
        '
        Me.DsJobSoils.DataSetName = "dsJobSoils"
        Me.DsJobSoils.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsJobSoils.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'grdSavedChems
        '
        Me.grdSavedChems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSavedChems.DataMember = ""
        Me.grdSavedChems.DataSource = Me.dvSavedChems
        Me.grdSavedChems.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdSavedChems.Location = New System.Drawing.Point(311, 255)
        Me.grdSavedChems.Name = "grdSavedChems"
        Me.grdSavedChems.ReadOnly = True
        Me.grdSavedChems.RowHeadersVisible = False
        Me.grdSavedChems.SelectEntireRow = True
        Me.grdSavedChems.Size = New System.Drawing.Size(393, 65)
        Me.grdSavedChems.TabIndex = 13
        '
        'dvSavedChems
        '
        Me.dvSavedChems.AllowNew = False
        Me.dvSavedChems.Table = Me.DsJobChems.JobChems
        '
        'DsJobChems
        '
        Me.DsJobChems.DataSetName = "dsJobChems"
        Me.DsJobChems.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsJobChems.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cboJobGroup
        '
        Me.cboJobGroup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboJobGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJobGroup.DropDownWidth = 131
        Me.cboJobGroup.Location = New System.Drawing.Point(319, 5)
        Me.cboJobGroup.Name = "cboJobGroup"
        Me.cboJobGroup.Size = New System.Drawing.Size(142, 21)
        Me.cboJobGroup.TabIndex = 10
        '
        'lblGroup
        '
        Me.lblGroup.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroup.Location = New System.Drawing.Point(259, 8)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(58, 16)
        Me.lblGroup.TabIndex = 9
        Me.lblGroup.Text = "Category 2"
        '
        'cboJobCategory
        '
        Me.cboJobCategory.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.cboJobCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJobCategory.DropDownWidth = 131
        Me.cboJobCategory.Location = New System.Drawing.Point(100, 5)
        Me.cboJobCategory.Name = "cboJobCategory"
        Me.cboJobCategory.Size = New System.Drawing.Size(144, 21)
        Me.cboJobCategory.TabIndex = 8
        '
        'lblCategory
        '
        Me.lblCategory.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Location = New System.Drawing.Point(40, 8)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(58, 16)
        Me.lblCategory.TabIndex = 7
        Me.lblCategory.Text = "Category 1"
        '
        'lblType
        '
        Me.lblType.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblType.Location = New System.Drawing.Point(476, 8)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(58, 16)
        Me.lblType.TabIndex = 11
        Me.lblType.Text = "Category 3"
        '
        'dvAI
        '
        Me.dvAI.AllowDelete = False
        Me.dvAI.AllowNew = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabSoils)
        Me.TabControl1.Controls.Add(Me.tabAIs)
        Me.TabControl1.Controls.Add(Me.tabProducts)
        Me.TabControl1.Controls.Add(Me.tabScenario)
        Me.TabControl1.Controls.Add(Me.tabInteractions)
        Me.TabControl1.Location = New System.Drawing.Point(39, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(720, 352)
        Me.TabControl1.TabIndex = 0
        Me.TabControl1.Tag = ""
        '
        'tabSoils
        '
        Me.tabSoils.Controls.Add(Me.grpExcludePComp)
        Me.tabSoils.Controls.Add(Me.chkSoilRatings)
        Me.tabSoils.Controls.Add(Me.chkSoilProps)
        Me.tabSoils.Controls.Add(Me.chkSoilManage)
        Me.tabSoils.Controls.Add(Me.grpFilterSoils)
        Me.tabSoils.Controls.Add(Me.Label1)
        Me.tabSoils.Controls.Add(Me.cboChgSurveyArea)
        Me.tabSoils.Controls.Add(Me.grdQUESoil)
        Me.tabSoils.Controls.Add(Me.btnUpdate)
        Me.tabSoils.Controls.Add(Me.lblViewDatasources)
        Me.tabSoils.Location = New System.Drawing.Point(4, 22)
        Me.tabSoils.Name = "tabSoils"
        Me.tabSoils.Size = New System.Drawing.Size(712, 326)
        Me.tabSoils.TabIndex = 0
        Me.tabSoils.Tag = "Soil"
        Me.tabSoils.Text = "Soils"
        '
        'grpExcludePComp
        '
        Me.grpExcludePComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpExcludePComp.Controls.Add(Me.lblExcludePCT_Comp)
        Me.grpExcludePComp.Controls.Add(Me.txtExcludePCT_COMP)
        Me.grpExcludePComp.Location = New System.Drawing.Point(72, 280)
        Me.grpExcludePComp.Name = "grpExcludePComp"
        Me.grpExcludePComp.Size = New System.Drawing.Size(175, 43)
        Me.grpExcludePComp.TabIndex = 16
        Me.grpExcludePComp.TabStop = False
        Me.grpExcludePComp.Text = "Exclude"
        '
        'lblExcludePCT_Comp
        '
        Me.lblExcludePCT_Comp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblExcludePCT_Comp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExcludePCT_Comp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExcludePCT_Comp.Location = New System.Drawing.Point(20, 16)
        Me.lblExcludePCT_Comp.Name = "lblExcludePCT_Comp"
        Me.lblExcludePCT_Comp.Size = New System.Drawing.Size(84, 16)
        Me.lblExcludePCT_Comp.TabIndex = 17
        Me.lblExcludePCT_Comp.Text = "PCT_COMP <="
        Me.lblExcludePCT_Comp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExcludePCT_COMP
        '
        Me.txtExcludePCT_COMP.Location = New System.Drawing.Point(113, 14)
        Me.txtExcludePCT_COMP.Name = "txtExcludePCT_COMP"
        Me.txtExcludePCT_COMP.Size = New System.Drawing.Size(32, 20)
        Me.txtExcludePCT_COMP.TabIndex = 0
        '
        'chkSoilRatings
        '
        Me.chkSoilRatings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSoilRatings.Checked = True
        Me.chkSoilRatings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoilRatings.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkSoilRatings.Location = New System.Drawing.Point(465, 8)
        Me.chkSoilRatings.Name = "chkSoilRatings"
        Me.chkSoilRatings.Size = New System.Drawing.Size(64, 20)
        Me.chkSoilRatings.TabIndex = 9
        Me.chkSoilRatings.Text = "Ratings"
        '
        'chkSoilProps
        '
        Me.chkSoilProps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSoilProps.Checked = True
        Me.chkSoilProps.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoilProps.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkSoilProps.Location = New System.Drawing.Point(533, 8)
        Me.chkSoilProps.Name = "chkSoilProps"
        Me.chkSoilProps.Size = New System.Drawing.Size(76, 20)
        Me.chkSoilProps.TabIndex = 8
        Me.chkSoilProps.Text = "Properties"
        '
        'chkSoilManage
        '
        Me.chkSoilManage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSoilManage.Checked = True
        Me.chkSoilManage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSoilManage.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkSoilManage.Location = New System.Drawing.Point(616, 8)
        Me.chkSoilManage.Name = "chkSoilManage"
        Me.chkSoilManage.Size = New System.Drawing.Size(89, 20)
        Me.chkSoilManage.TabIndex = 7
        Me.chkSoilManage.Text = "Management"
        '
        'grpFilterSoils
        '
        Me.grpFilterSoils.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFilterSoils.Controls.Add(Me.rdoSoilBeginsWith)
        Me.grpFilterSoils.Controls.Add(Me.rdoSoilContains)
        Me.grpFilterSoils.Controls.Add(Me.cboFindSoils)
        Me.grpFilterSoils.Controls.Add(Me.txtSoilsContains)
        Me.grpFilterSoils.Location = New System.Drawing.Point(256, 280)
        Me.grpFilterSoils.Name = "grpFilterSoils"
        Me.grpFilterSoils.Size = New System.Drawing.Size(448, 43)
        Me.grpFilterSoils.TabIndex = 6
        Me.grpFilterSoils.TabStop = False
        Me.grpFilterSoils.Text = "Locate Records Where:"
        '
        'rdoSoilBeginsWith
        '
        Me.rdoSoilBeginsWith.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoSoilBeginsWith.CausesValidation = False
        Me.rdoSoilBeginsWith.Checked = True
        Me.rdoSoilBeginsWith.Location = New System.Drawing.Point(194, 15)
        Me.rdoSoilBeginsWith.Name = "rdoSoilBeginsWith"
        Me.rdoSoilBeginsWith.Size = New System.Drawing.Size(86, 20)
        Me.rdoSoilBeginsWith.TabIndex = 10
        Me.rdoSoilBeginsWith.TabStop = True
        Me.rdoSoilBeginsWith.Text = "Begins With"
        '
        'rdoSoilContains
        '
        Me.rdoSoilContains.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoSoilContains.CausesValidation = False
        Me.rdoSoilContains.Location = New System.Drawing.Point(120, 15)
        Me.rdoSoilContains.Name = "rdoSoilContains"
        Me.rdoSoilContains.Size = New System.Drawing.Size(68, 20)
        Me.rdoSoilContains.TabIndex = 9
        Me.rdoSoilContains.Text = "Contains"
        '
        'cboFindSoils
        '
        Me.cboFindSoils.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFindSoils.Items.AddRange(New Object() {"COMP_NAME", "MUSYM"})
        Me.cboFindSoils.Location = New System.Drawing.Point(8, 14)
        Me.cboFindSoils.Name = "cboFindSoils"
        Me.cboFindSoils.Size = New System.Drawing.Size(104, 21)
        Me.cboFindSoils.TabIndex = 7
        '
        'txtSoilsContains
        '
        Me.txtSoilsContains.CausesValidation = False
        Me.txtSoilsContains.Location = New System.Drawing.Point(280, 14)
        Me.txtSoilsContains.Name = "txtSoilsContains"
        Me.txtSoilsContains.Size = New System.Drawing.Size(161, 20)
        Me.txtSoilsContains.TabIndex = 0
        '
        'cboChgSurveyArea
        '
        Me.cboChgSurveyArea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboChgSurveyArea.DisplayMember = "Stssaid.SSANAME"
        Me.cboChgSurveyArea.DropDownWidth = 392
        Me.cboChgSurveyArea.Location = New System.Drawing.Point(88, 6)
        Me.cboChgSurveyArea.Name = "cboChgSurveyArea"
        Me.cboChgSurveyArea.Size = New System.Drawing.Size(336, 21)
        Me.cboChgSurveyArea.TabIndex = 2
        Me.cboChgSurveyArea.ValueMember = "Stssaid.SSAID + Stssaid.STATE"
        '
        'grdQUESoil
        '
        Me.grdQUESoil.AllowSorting = False
        Me.grdQUESoil.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdQUESoil.CaptionVisible = False
        Me.grdQUESoil.CausesValidation = False
        Me.grdQUESoil.DataMember = ""
        Me.grdQUESoil.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdQUESoil.Location = New System.Drawing.Point(6, 32)
        Me.grdQUESoil.Name = "grdQUESoil"
        Me.grdQUESoil.RowHeadersVisible = False
        Me.grdQUESoil.SelectEntireRow = True
        Me.grdQUESoil.Size = New System.Drawing.Size(698, 248)
        Me.grdQUESoil.TabIndex = 0
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Enabled = False
        Me.btnUpdate.Location = New System.Drawing.Point(696, 8)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(16, 23)
        Me.btnUpdate.TabIndex = 15
        Me.btnUpdate.Visible = False
        '
        'lblViewDatasources
        '
        Me.lblViewDatasources.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViewDatasources.Image = CType(resources.GetObject("lblViewDatasources.Image"), System.Drawing.Image)
        Me.lblViewDatasources.Location = New System.Drawing.Point(40, 286)
        Me.lblViewDatasources.Name = "lblViewDatasources"
        Me.lblViewDatasources.Size = New System.Drawing.Size(32, 32)
        Me.lblViewDatasources.TabIndex = 11
        Me.lblViewDatasources.Visible = False
        '
        'tabAIs
        '
        Me.tabAIs.Controls.Add(Me.lblAIsFound)
        Me.tabAIs.Controls.Add(Me.chkAIRatings)
        Me.tabAIs.Controls.Add(Me.chkAIProps)
        Me.tabAIs.Controls.Add(Me.chkAIManage)
        Me.tabAIs.Controls.Add(Me.btnListProducts)
        Me.tabAIs.Controls.Add(Me.btnAltNames)
        Me.tabAIs.Controls.Add(Me.grpFilterAI)
        Me.tabAIs.Controls.Add(Me.grdAIs)
        Me.tabAIs.Location = New System.Drawing.Point(4, 22)
        Me.tabAIs.Name = "tabAIs"
        Me.tabAIs.Size = New System.Drawing.Size(712, 326)
        Me.tabAIs.TabIndex = 1
        Me.tabAIs.Tag = "Chemical"
        Me.tabAIs.Text = "AIs"
        '
        'lblAIsFound
        '
        Me.lblAIsFound.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAIsFound.Location = New System.Drawing.Point(8, 8)
        Me.lblAIsFound.Name = "lblAIsFound"
        Me.lblAIsFound.Size = New System.Drawing.Size(184, 16)
        Me.lblAIsFound.TabIndex = 24
        '
        'chkAIRatings
        '
        Me.chkAIRatings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAIRatings.Checked = True
        Me.chkAIRatings.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAIRatings.Location = New System.Drawing.Point(450, 8)
        Me.chkAIRatings.Name = "chkAIRatings"
        Me.chkAIRatings.Size = New System.Drawing.Size(64, 20)
        Me.chkAIRatings.TabIndex = 22
        Me.chkAIRatings.Text = "Ratings"
        '
        'chkAIProps
        '
        Me.chkAIProps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAIProps.Checked = True
        Me.chkAIProps.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAIProps.Location = New System.Drawing.Point(524, 8)
        Me.chkAIProps.Name = "chkAIProps"
        Me.chkAIProps.Size = New System.Drawing.Size(78, 20)
        Me.chkAIProps.TabIndex = 21
        Me.chkAIProps.Text = "Properties"
        '
        'chkAIManage
        '
        Me.chkAIManage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAIManage.Checked = True
        Me.chkAIManage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAIManage.Location = New System.Drawing.Point(614, 8)
        Me.chkAIManage.Name = "chkAIManage"
        Me.chkAIManage.Size = New System.Drawing.Size(92, 20)
        Me.chkAIManage.TabIndex = 20
        Me.chkAIManage.Text = "Management"
        '
        'btnListProducts
        '
        Me.btnListProducts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListProducts.Location = New System.Drawing.Point(16, 300)
        Me.btnListProducts.Name = "btnListProducts"
        Me.btnListProducts.Size = New System.Drawing.Size(96, 22)
        Me.btnListProducts.TabIndex = 19
        Me.btnListProducts.Text = "List Products"
        '
        'btnAltNames
        '
        Me.btnAltNames.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAltNames.Location = New System.Drawing.Point(16, 271)
        Me.btnAltNames.Name = "btnAltNames"
        Me.btnAltNames.Size = New System.Drawing.Size(96, 22)
        Me.btnAltNames.TabIndex = 18
        Me.btnAltNames.Text = "Alternate Names"
        '
        'grpFilterAI
        '
        Me.grpFilterAI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFilterAI.Controls.Add(Me.rdoAIBeginsWith)
        Me.grpFilterAI.Controls.Add(Me.rdoAIContains)
        Me.grpFilterAI.Controls.Add(Me.cboFindAI)
        Me.grpFilterAI.Controls.Add(Me.txtAIsContains)
        Me.grpFilterAI.Controls.Add(Me.chkSearchAltNames)
        Me.grpFilterAI.Controls.Add(Me.lblFilterMsg)
        Me.grpFilterAI.Location = New System.Drawing.Point(203, 256)
        Me.grpFilterAI.Name = "grpFilterAI"
        Me.grpFilterAI.Size = New System.Drawing.Size(502, 64)
        Me.grpFilterAI.TabIndex = 8
        Me.grpFilterAI.TabStop = False
        Me.grpFilterAI.Text = "Locate Records Where:"
        '
        'rdoAIBeginsWith
        '
        Me.rdoAIBeginsWith.Checked = True
        Me.rdoAIBeginsWith.Location = New System.Drawing.Point(189, 22)
        Me.rdoAIBeginsWith.Name = "rdoAIBeginsWith"
        Me.rdoAIBeginsWith.Size = New System.Drawing.Size(82, 20)
        Me.rdoAIBeginsWith.TabIndex = 12
        Me.rdoAIBeginsWith.TabStop = True
        Me.rdoAIBeginsWith.Text = "Begins With"
        '
        'rdoAIContains
        '
        Me.rdoAIContains.Location = New System.Drawing.Point(120, 22)
        Me.rdoAIContains.Name = "rdoAIContains"
        Me.rdoAIContains.Size = New System.Drawing.Size(66, 20)
        Me.rdoAIContains.TabIndex = 11
        Me.rdoAIContains.Text = "Contains"
        '
        'cboFindAI
        '
        Me.cboFindAI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFindAI.Items.AddRange(New Object() {"Name", "PCCode"})
        Me.cboFindAI.Location = New System.Drawing.Point(10, 21)
        Me.cboFindAI.Name = "cboFindAI"
        Me.cboFindAI.Size = New System.Drawing.Size(104, 21)
        Me.cboFindAI.TabIndex = 7
        '
        'txtAIsContains
        '
        Me.txtAIsContains.Location = New System.Drawing.Point(275, 21)
        Me.txtAIsContains.Name = "txtAIsContains"
        Me.txtAIsContains.Size = New System.Drawing.Size(133, 20)
        Me.txtAIsContains.TabIndex = 0
        '
        'chkSearchAltNames
        '
        Me.chkSearchAltNames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSearchAltNames.Location = New System.Drawing.Point(423, 9)
        Me.chkSearchAltNames.Name = "chkSearchAltNames"
        Me.chkSearchAltNames.Size = New System.Drawing.Size(72, 46)
        Me.chkSearchAltNames.TabIndex = 9
        Me.chkSearchAltNames.Text = "Search Alternate Names"
        '
        'lblFilterMsg
        '
        Me.lblFilterMsg.ForeColor = System.Drawing.Color.Red
        Me.lblFilterMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblFilterMsg.Location = New System.Drawing.Point(184, 43)
        Me.lblFilterMsg.Name = "lblFilterMsg"
        Me.lblFilterMsg.Size = New System.Drawing.Size(216, 16)
        Me.lblFilterMsg.TabIndex = 25
        Me.lblFilterMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdAIs
        '
        Me.grdAIs.AllowNavigation = False
        Me.grdAIs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAIs.CaptionBackColor = System.Drawing.SystemColors.ActiveBorder
        Me.grdAIs.CaptionVisible = False
        Me.grdAIs.CausesValidation = False
        Me.grdAIs.DataMember = ""
        Me.grdAIs.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdAIs.Location = New System.Drawing.Point(8, 32)
        Me.grdAIs.Name = "grdAIs"
        Me.grdAIs.ParentRowsBackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.grdAIs.RowHeadersVisible = False
        Me.grdAIs.SelectEntireRow = True
        Me.grdAIs.Size = New System.Drawing.Size(696, 216)
        Me.grdAIs.TabIndex = 2
        '
        'tabProducts
        '
        Me.tabProducts.Controls.Add(Me.lblFoundNumRecs)
        Me.tabProducts.Controls.Add(Me.chkProdManage)
        Me.tabProducts.Controls.Add(Me.btnListAIs)
        Me.tabProducts.Controls.Add(Me.grpFilterProducts)
        Me.tabProducts.Controls.Add(Me.grdProducts)
        Me.tabProducts.Controls.Add(Me.Label6)
        Me.tabProducts.Controls.Add(Me.cboProdType)
        Me.tabProducts.Location = New System.Drawing.Point(4, 22)
        Me.tabProducts.Name = "tabProducts"
        Me.tabProducts.Size = New System.Drawing.Size(712, 326)
        Me.tabProducts.TabIndex = 2
        Me.tabProducts.Tag = "Chemical"
        Me.tabProducts.Text = "Products"
        '
        'lblFoundNumRecs
        '
        Me.lblFoundNumRecs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFoundNumRecs.Location = New System.Drawing.Point(336, 8)
        Me.lblFoundNumRecs.Name = "lblFoundNumRecs"
        Me.lblFoundNumRecs.Size = New System.Drawing.Size(184, 16)
        Me.lblFoundNumRecs.TabIndex = 23
        '
        'chkProdManage
        '
        Me.chkProdManage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkProdManage.Checked = True
        Me.chkProdManage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProdManage.Location = New System.Drawing.Point(612, 8)
        Me.chkProdManage.Name = "chkProdManage"
        Me.chkProdManage.Size = New System.Drawing.Size(96, 20)
        Me.chkProdManage.TabIndex = 21
        Me.chkProdManage.Text = "Management"
        '
        'btnListAIs
        '
        Me.btnListAIs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnListAIs.Location = New System.Drawing.Point(13, 288)
        Me.btnListAIs.Name = "btnListAIs"
        Me.btnListAIs.Size = New System.Drawing.Size(83, 22)
        Me.btnListAIs.TabIndex = 20
        Me.btnListAIs.Text = "List AIs"
        '
        'grpFilterProducts
        '
        Me.grpFilterProducts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFilterProducts.Controls.Add(Me.rdoProductBeginsWith)
        Me.grpFilterProducts.Controls.Add(Me.rdoProductContains)
        Me.grpFilterProducts.Controls.Add(Me.cboFindProducts)
        Me.grpFilterProducts.Controls.Add(Me.txtProductsContains)
        Me.grpFilterProducts.Location = New System.Drawing.Point(224, 272)
        Me.grpFilterProducts.Name = "grpFilterProducts"
        Me.grpFilterProducts.Size = New System.Drawing.Size(472, 48)
        Me.grpFilterProducts.TabIndex = 7
        Me.grpFilterProducts.TabStop = False
        Me.grpFilterProducts.Text = "Locate Records Where:"
        '
        'rdoProductBeginsWith
        '
        Me.rdoProductBeginsWith.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoProductBeginsWith.Checked = True
        Me.rdoProductBeginsWith.Location = New System.Drawing.Point(200, 18)
        Me.rdoProductBeginsWith.Name = "rdoProductBeginsWith"
        Me.rdoProductBeginsWith.Size = New System.Drawing.Size(88, 20)
        Me.rdoProductBeginsWith.TabIndex = 12
        Me.rdoProductBeginsWith.TabStop = True
        Me.rdoProductBeginsWith.Text = "Begins With"
        '
        'rdoProductContains
        '
        Me.rdoProductContains.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoProductContains.Location = New System.Drawing.Point(121, 18)
        Me.rdoProductContains.Name = "rdoProductContains"
        Me.rdoProductContains.Size = New System.Drawing.Size(68, 20)
        Me.rdoProductContains.TabIndex = 11
        Me.rdoProductContains.Text = "Contains"
        '
        'cboFindProducts
        '
        Me.cboFindProducts.Items.AddRange(New Object() {"Name", "EPA Reg No"})
        Me.cboFindProducts.Location = New System.Drawing.Point(10, 16)
        Me.cboFindProducts.Name = "cboFindProducts"
        Me.cboFindProducts.Size = New System.Drawing.Size(104, 21)
        Me.cboFindProducts.TabIndex = 7
        '
        'txtProductsContains
        '
        Me.txtProductsContains.Location = New System.Drawing.Point(288, 16)
        Me.txtProductsContains.Name = "txtProductsContains"
        Me.txtProductsContains.Size = New System.Drawing.Size(168, 20)
        Me.txtProductsContains.TabIndex = 6
        '
        'grdProducts
        '
        Me.grdProducts.AllowSorting = False
        Me.grdProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdProducts.CaptionVisible = False
        Me.grdProducts.DataMember = ""
        Me.grdProducts.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdProducts.Location = New System.Drawing.Point(8, 32)
        Me.grdProducts.Name = "grdProducts"
        Me.grdProducts.RowHeadersVisible = False
        Me.grdProducts.SelectEntireRow = True
        Me.grdProducts.Size = New System.Drawing.Size(696, 232)
        Me.grdProducts.TabIndex = 2
        '
        'cboProdType
        '
        Me.cboProdType.DataSource = Me.DsProdType
        Me.cboProdType.DisplayMember = "Typename.TYPE_DESC"
        Me.cboProdType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProdType.DropDownWidth = 192
        Me.cboProdType.Location = New System.Drawing.Point(54, 6)
        Me.cboProdType.Name = "cboProdType"
        Me.cboProdType.Size = New System.Drawing.Size(272, 21)
        Me.cboProdType.TabIndex = 4
        Me.cboProdType.ValueMember = "Typename.TYPE_CODE"
        '
        'DsProdType
        '
        Me.DsProdType.DataSetName = "DsProdType"
        Me.DsProdType.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProdType.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'tabInteractions
        '
        Me.tabInteractions.Controls.Add(Me.grpRainfall)
        Me.tabInteractions.Controls.Add(Me.lstvwInteractions)
        Me.tabInteractions.Location = New System.Drawing.Point(4, 22)
        Me.tabInteractions.Name = "tabInteractions"
        Me.tabInteractions.Size = New System.Drawing.Size(712, 326)
        Me.tabInteractions.TabIndex = 4
        Me.tabInteractions.Text = "Interactions"
        '
        'grpRainfall
        '
        Me.grpRainfall.Controls.Add(Me.rdoRainIsLow)
        Me.grpRainfall.Controls.Add(Me.rdoRainIsHigh)
        Me.grpRainfall.Location = New System.Drawing.Point(16, 3)
        Me.grpRainfall.Name = "grpRainfall"
        Me.grpRainfall.Size = New System.Drawing.Size(208, 34)
        Me.grpRainfall.TabIndex = 2
        Me.grpRainfall.TabStop = False
        Me.grpRainfall.Text = "Rainfall"
        '
        'rdoRainIsLow
        '
        Me.rdoRainIsLow.Checked = True
        Me.rdoRainIsLow.Location = New System.Drawing.Point(64, 12)
        Me.rdoRainIsLow.Name = "rdoRainIsLow"
        Me.rdoRainIsLow.Size = New System.Drawing.Size(56, 18)
        Me.rdoRainIsLow.TabIndex = 1
        Me.rdoRainIsLow.TabStop = True
        Me.rdoRainIsLow.Text = "Low"
        '
        'rdoRainIsHigh
        '
        Me.rdoRainIsHigh.Location = New System.Drawing.Point(144, 12)
        Me.rdoRainIsHigh.Name = "rdoRainIsHigh"
        Me.rdoRainIsHigh.Size = New System.Drawing.Size(56, 18)
        Me.rdoRainIsHigh.TabIndex = 0
        Me.rdoRainIsHigh.TabStop = True
        Me.rdoRainIsHigh.Text = "High"
        '
        'lstvwInteractions
        '
        Me.lstvwInteractions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstvwInteractions.FullRowSelect = True
        Me.lstvwInteractions.Location = New System.Drawing.Point(16, 41)
        Me.lstvwInteractions.MultiSelect = False
        Me.lstvwInteractions.Name = "lstvwInteractions"
        Me.lstvwInteractions.Size = New System.Drawing.Size(680, 280)
        Me.lstvwInteractions.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstvwInteractions.TabIndex = 1
        Me.lstvwInteractions.UseCompatibleStateImageBehavior = False
        Me.lstvwInteractions.View = System.Windows.Forms.View.Details
        '
        'dvProducts
        '
        Me.dvProducts.AllowDelete = False
        Me.dvProducts.AllowNew = False
        '
        'lvChemicals
        '
        Me.lvChemicals.AllowColumnReorder = True
        Me.lvChemicals.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvChemicals.FullRowSelect = True
        Me.lvChemicals.Location = New System.Drawing.Point(38, 488)
        Me.lvChemicals.Name = "lvChemicals"
        Me.lvChemicals.Size = New System.Drawing.Size(714, 104)
        Me.lvChemicals.TabIndex = 13
        Me.lvChemicals.UseCompatibleStateImageBehavior = False
        Me.lvChemicals.View = System.Windows.Forms.View.Details
        '
        'adpProducts
        '
        Me.adpProducts.DeleteCommand = Me.OleDbDeleteCommand2
        Me.adpProducts.InsertCommand = Me.OleDbInsertCommand2
        Me.adpProducts.SelectCommand = Me.OleDbSelectCommand2
        Me.adpProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Products", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("APP_AREA", "APP_AREA"), New System.Data.Common.DataColumnMapping("APP_METH", "APP_METH"), New System.Data.Common.DataColumnMapping("PROD_NAME", "PROD_NAME"), New System.Data.Common.DataColumnMapping("REG_NO", "REG_NO"), New System.Data.Common.DataColumnMapping("TAGGED", "TAGGED")})})
        Me.adpProducts.UpdateCommand = Me.OleDbUpdateCommand2
        '
        'OleDbDeleteCommand2
        '
        Me.OleDbDeleteCommand2.CommandText = "DELETE FROM Products WHERE (REG_NO = ?)"
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConnection3
        Me.OleDbDeleteCommand2.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "REG_NO", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO Products(APP_AREA, APP_METH, PROD_NAME, REG_NO, TAGGED) VALUES (?, ?," & _
            " ?, ?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.OleDbConnection3
        Me.OleDbInsertCommand2.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, "PROD_NAME"), New System.Data.OleDb.OleDbParameter("REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, "REG_NO"), New System.Data.OleDb.OleDbParameter("TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, "TAGGED")})
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT APP_AREA, APP_METH, PROD_NAME, REG_NO, TAGGED FROM Products"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection3
        '
        'OleDbUpdateCommand2
        '
        Me.OleDbUpdateCommand2.CommandText = "UPDATE Products SET APP_AREA = ?, APP_METH = ?, PROD_NAME = ?   WHERE (REG_NO = ?" & _
            ")"
        Me.OleDbUpdateCommand2.Connection = Me.OleDbConnection3
        Me.OleDbUpdateCommand2.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, "PROD_NAME"), New System.Data.OleDb.OleDbParameter("Original_REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "REG_NO", System.Data.DataRowVersion.Original, Nothing)})
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Image = CType(resources.GetObject("btnPreview.Image"), System.Drawing.Image)
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPreview.Location = New System.Drawing.Point(20, 0)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(84, 22)
        Me.btnPreview.TabIndex = 8
        Me.btnPreview.Text = "Reports"
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvSoils
        '
        Me.lvSoils.AllowColumnReorder = True
        Me.lvSoils.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSoils.FullRowSelect = True
        Me.lvSoils.Location = New System.Drawing.Point(38, 368)
        Me.lvSoils.Name = "lvSoils"
        Me.lvSoils.Size = New System.Drawing.Size(714, 104)
        Me.lvSoils.TabIndex = 14
        Me.lvSoils.UseCompatibleStateImageBehavior = False
        Me.lvSoils.View = System.Windows.Forms.View.Details
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Location = New System.Drawing.Point(108, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(72, 22)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.btnRemove.Location = New System.Drawing.Point(0, 424)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(38, 46)
        Me.btnRemove.TabIndex = 11
        Me.btnRemove.Text = "Del"
        '
        'adpSoils
        '
        Me.adpSoils.DeleteCommand = Me.OleDbDeleteCommand1
        Me.adpSoils.InsertCommand = Me.OleDbInsertCommand1
        Me.adpSoils.SelectCommand = Me.OleDbSelectCommand1
        Me.adpSoils.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Soil_ma", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("STATE", "STATE"), New System.Data.Common.DataColumnMapping("SSAID", "SSAID"), New System.Data.Common.DataColumnMapping("MUSYM", "MUSYM"), New System.Data.Common.DataColumnMapping("PCT_COMP", "PCT_COMP"), New System.Data.Common.DataColumnMapping("COMP_NAME", "COMP_NAME"), New System.Data.Common.DataColumnMapping("TEXTURE", "TEXTURE"), New System.Data.Common.DataColumnMapping("HYDRO", "HYDRO"), New System.Data.Common.DataColumnMapping("KFACT", "KFACT"), New System.Data.Common.DataColumnMapping("USER_OM", "USER_OM"), New System.Data.Common.DataColumnMapping("USER_DEPTH", "USER_DEPTH"), New System.Data.Common.DataColumnMapping("SLOPEGR15", "SLOPEGR15"), New System.Data.Common.DataColumnMapping("CRACKSGR24", "CRACKSGR24"), New System.Data.Common.DataColumnMapping("HWT_LT_24", "HWT_LT_24"), New System.Data.Common.DataColumnMapping("SLP", "SLP"), New System.Data.Common.DataColumnMapping("SSRP", "SSRP"), New System.Data.Common.DataColumnMapping("SARP", "SARP"), New System.Data.Common.DataColumnMapping("H1_DEPTH", "H1_DEPTH"), New System.Data.Common.DataColumnMapping("OM_H", "OM_H"), New System.Data.Common.DataColumnMapping("OM_L", "OM_L"), New System.Data.Common.DataColumnMapping("PHH", "PHH"), New System.Data.Common.DataColumnMapping("PHL", "PHL"), New System.Data.Common.DataColumnMapping("ROCKDEPH", "ROCKDEPH"), New System.Data.Common.DataColumnMapping("ROCKDEPL", "ROCKDEPL"), New System.Data.Common.DataColumnMapping("SEQNUM", "SEQNUM"), New System.Data.Common.DataColumnMapping("SHRINKSW", "SHRINKSW"), New System.Data.Common.DataColumnMapping("SLOPE_H", "SLOPE_H"), New System.Data.Common.DataColumnMapping("SLOPE_L", "SLOPE_L"), New System.Data.Common.DataColumnMapping("SSANAME", "SSANAME"), New System.Data.Common.DataColumnMapping("WTBEG", "WTBEG"), New System.Data.Common.DataColumnMapping("WTDEPH", "WTDEPH"), New System.Data.Common.DataColumnMapping("WTDEPL", "WTDEPL"), New System.Data.Common.DataColumnMapping("WTEND", "WTEND"), New System.Data.Common.DataColumnMapping("WTKIND", "WTKIND"), New System.Data.Common.DataColumnMapping("MUKEY", "MUKEY")})})
        Me.adpSoils.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = "DELETE FROM Soil_ma WHERE (COMP_NAME = ?) AND (MUSYM = ?) AND (SEQNUM = ?) AND (S" & _
            "SAID = ?) AND (STATE = ?) AND (TEXTURE = ?)"
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection2
        Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_COMP_NAME", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COMP_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_MUSYM", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MUSYM", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_SEQNUM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SEQNUM", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_SSAID", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSAID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_STATE", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "STATE", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_TEXTURE", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TEXTURE", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbConnection2
        '
        Me.OleDbConnection2.ConnectionString = resources.GetString("OleDbConnection2.ConnectionString")
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = resources.GetString("OleDbInsertCommand1.CommandText")
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection2
        Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("STATE", System.Data.OleDb.OleDbType.VarWChar, 2, "STATE"), New System.Data.OleDb.OleDbParameter("SSAID", System.Data.OleDb.OleDbType.VarWChar, 3, "SSAID"), New System.Data.OleDb.OleDbParameter("MUSYM", System.Data.OleDb.OleDbType.VarWChar, 10, "MUSYM"), New System.Data.OleDb.OleDbParameter("PCT_COMP", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PCT_COMP", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("COMP_NAME", System.Data.OleDb.OleDbType.VarWChar, 100, "COMP_NAME"), New System.Data.OleDb.OleDbParameter("TEXTURE", System.Data.OleDb.OleDbType.VarWChar, 20, "TEXTURE"), New System.Data.OleDb.OleDbParameter("HYDRO", System.Data.OleDb.OleDbType.VarWChar, 1, "HYDRO"), New System.Data.OleDb.OleDbParameter("KFACT", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "KFACT", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("USER_OM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_OM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("USER_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPEGR15", System.Data.OleDb.OleDbType.[Boolean], 2, "SLOPEGR15"), New System.Data.OleDb.OleDbParameter("CRACKSGR24", System.Data.OleDb.OleDbType.[Boolean], 2, "CRACKSGR24"), New System.Data.OleDb.OleDbParameter("HWT_LT_24", System.Data.OleDb.OleDbType.[Boolean], 2, "HWT_LT_24"), New System.Data.OleDb.OleDbParameter("H1_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "H1_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("OM_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("OM_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SEQNUM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SEQNUM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SHRINKSW", System.Data.OleDb.OleDbType.VarWChar, 8, "SHRINKSW"), New System.Data.OleDb.OleDbParameter("SLOPE_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPE_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SSANAME", System.Data.OleDb.OleDbType.VarWChar, 253, "SSANAME"), New System.Data.OleDb.OleDbParameter("WTBEG", System.Data.OleDb.OleDbType.VarWChar, 10, "WTBEG"), New System.Data.OleDb.OleDbParameter("WTDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTEND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTEND"), New System.Data.OleDb.OleDbParameter("WTKIND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTKIND"), New System.Data.OleDb.OleDbParameter("MUKEY", System.Data.OleDb.OleDbType.VarWChar)})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = resources.GetString("OleDbSelectCommand1.CommandText")
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection2
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = resources.GetString("OleDbUpdateCommand1.CommandText")
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection2
        Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("STATE", System.Data.OleDb.OleDbType.VarWChar, 2, "STATE"), New System.Data.OleDb.OleDbParameter("SSAID", System.Data.OleDb.OleDbType.VarWChar, 3, "SSAID"), New System.Data.OleDb.OleDbParameter("MUSYM", System.Data.OleDb.OleDbType.VarWChar, 10, "MUSYM"), New System.Data.OleDb.OleDbParameter("PCT_COMP", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PCT_COMP", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("COMP_NAME", System.Data.OleDb.OleDbType.VarWChar, 100, "COMP_NAME"), New System.Data.OleDb.OleDbParameter("TEXTURE", System.Data.OleDb.OleDbType.VarWChar, 20, "TEXTURE"), New System.Data.OleDb.OleDbParameter("HYDRO", System.Data.OleDb.OleDbType.VarWChar, 1, "HYDRO"), New System.Data.OleDb.OleDbParameter("KFACT", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "KFACT", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("USER_OM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_OM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("USER_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPEGR15", System.Data.OleDb.OleDbType.[Boolean], 2, "SLOPEGR15"), New System.Data.OleDb.OleDbParameter("CRACKSGR24", System.Data.OleDb.OleDbType.[Boolean], 2, "CRACKSGR24"), New System.Data.OleDb.OleDbParameter("HWT_LT_24", System.Data.OleDb.OleDbType.[Boolean], 2, "HWT_LT_24"), New System.Data.OleDb.OleDbParameter("H1_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "H1_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("OM_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("OM_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SEQNUM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SEQNUM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SHRINKSW", System.Data.OleDb.OleDbType.VarWChar, 8, "SHRINKSW"), New System.Data.OleDb.OleDbParameter("SLOPE_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPE_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SSANAME", System.Data.OleDb.OleDbType.VarWChar, 253, "SSANAME"), New System.Data.OleDb.OleDbParameter("WTBEG", System.Data.OleDb.OleDbType.VarWChar, 10, "WTBEG"), New System.Data.OleDb.OleDbParameter("WTDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTEND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTEND"), New System.Data.OleDb.OleDbParameter("WTKIND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTKIND"), New System.Data.OleDb.OleDbParameter("MUKEY", System.Data.OleDb.OleDbType.VarWChar, 10, "MUKEY"), New System.Data.OleDb.OleDbParameter("Original_COMP_NAME", System.Data.OleDb.OleDbType.VarWChar, 100, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "COMP_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_MUSYM", System.Data.OleDb.OleDbType.VarWChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MUSYM", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_SEQNUM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SEQNUM", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_SSAID", System.Data.OleDb.OleDbType.VarWChar, 3, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SSAID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_STATE", System.Data.OleDb.OleDbType.VarWChar, 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "STATE", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_TEXTURE", System.Data.OleDb.OleDbType.VarWChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TEXTURE", System.Data.DataRowVersion.Original, Nothing)})
        '
        'dvSoil
        '
        Me.dvSoil.AllowDelete = False
        Me.dvSoil.AllowNew = False
        '
        'adpSavedJob
        '
        Me.adpSavedJob.DeleteCommand = Me.OleDbDeleteCommand5
        Me.adpSavedJob.InsertCommand = Me.OleDbInsertCommand5
        Me.adpSavedJob.SelectCommand = Me.OleDbSelectCommand7
        Me.adpSavedJob.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JobSafe", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("JobName", "JobName"), New System.Data.Common.DataColumnMapping("Category 1", "Category 1"), New System.Data.Common.DataColumnMapping("Category 2", "Category 2"), New System.Data.Common.DataColumnMapping("Category 3", "Category 3")})})
        Me.adpSavedJob.UpdateCommand = Me.OleDbUpdateCommand5
        '
        'OleDbDeleteCommand5
        '
        Me.OleDbDeleteCommand5.CommandText = resources.GetString("OleDbDeleteCommand5.CommandText")
        Me.OleDbDeleteCommand5.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand5.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 1", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 1", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_21", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 3", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_31", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 3", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_JobName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand5
        '
        Me.OleDbInsertCommand5.CommandText = "INSERT INTO JobSafe(JobName, [Category 1], [Category 2], [Category 3], ID) VALUES" & _
            " (?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand5.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand5.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("Category_1", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 1"), New System.Data.OleDb.OleDbParameter("Category_2", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 2"), New System.Data.OleDb.OleDbParameter("Category_3", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 3"), New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Current, Nothing)})
        '
        'OleDbSelectCommand7
        '
        Me.OleDbSelectCommand7.CommandText = "SELECT JobName, [Category 1], [Category 2], [Category 3], ID FROM JobSafe"
        Me.OleDbSelectCommand7.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand5
        '
        Me.OleDbUpdateCommand5.CommandText = resources.GetString("OleDbUpdateCommand5.CommandText")
        Me.OleDbUpdateCommand5.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand5.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("Category_1", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 1"), New System.Data.OleDb.OleDbParameter("Category_2", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 2"), New System.Data.OleDb.OleDbParameter("Category_3", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 3"), New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 1", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_11", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 1", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_21", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 3", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Category_31", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 3", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_JobName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'adpJobChems
        '
        Me.adpJobChems.DeleteCommand = Me.OleDbDeleteCommand3
        Me.adpJobChems.InsertCommand = Me.OleDbInsertCommand3
        Me.adpJobChems.SelectCommand = Me.OleDbSelectCommand3
        Me.adpJobChems.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JobChems", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("JobName", "JobName"), New System.Data.Common.DataColumnMapping("AI_NAME", "AI_NAME"), New System.Data.Common.DataColumnMapping("ProductLink", "ProductLink"), New System.Data.Common.DataColumnMapping("PC_PCT", "PC_PCT"), New System.Data.Common.DataColumnMapping("PC_CODE", "PC_CODE"), New System.Data.Common.DataColumnMapping("HL", "HL"), New System.Data.Common.DataColumnMapping("KOC", "KOC"), New System.Data.Common.DataColumnMapping("SOL", "SOL"), New System.Data.Common.DataColumnMapping("HumanTox", "HumanTox"), New System.Data.Common.DataColumnMapping("MATC", "MATC"), New System.Data.Common.DataColumnMapping("STV", "STV"), New System.Data.Common.DataColumnMapping("PH", "PH"), New System.Data.Common.DataColumnMapping("APP_AREA", "APP_AREA"), New System.Data.Common.DataColumnMapping("APP_METH", "APP_METH"), New System.Data.Common.DataColumnMapping("APP_RATE", "APP_RATE"), New System.Data.Common.DataColumnMapping("HumanToxType", "HumanToxType"), New System.Data.Common.DataColumnMapping("RegNum", "RegNum")})})
        Me.adpJobChems.UpdateCommand = Me.OleDbUpdateCommand3
        '
        'OleDbDeleteCommand3
        '
        Me.OleDbDeleteCommand3.CommandText = "DELETE FROM JobChems WHERE (JobName = ?)"
        Me.OleDbDeleteCommand3.Connection = Me.OleDbConnection3
        Me.OleDbDeleteCommand3.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_JobName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand3
        '
        Me.OleDbInsertCommand3.CommandText = resources.GetString("OleDbInsertCommand3.CommandText")
        Me.OleDbInsertCommand3.Connection = Me.OleDbConnection3
        Me.OleDbInsertCommand3.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("AI_NAME", System.Data.OleDb.OleDbType.VarWChar, 253, "AI_NAME"), New System.Data.OleDb.OleDbParameter("ProductLink", System.Data.OleDb.OleDbType.VarWChar, 50, "ProductLink"), New System.Data.OleDb.OleDbParameter("PC_PCT", System.Data.OleDb.OleDbType.VarWChar, 50, "PC_PCT"), New System.Data.OleDb.OleDbParameter("PC_CODE", System.Data.OleDb.OleDbType.VarWChar, 6, "PC_CODE"), New System.Data.OleDb.OleDbParameter("HL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "HL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("KOC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "KOC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SOL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SOL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("HumanTox", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "HumanTox", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("MATC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "MATC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("STV", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "STV", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("APP_RATE", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_RATE"), New System.Data.OleDb.OleDbParameter("HumanToxType", System.Data.OleDb.OleDbType.VarWChar, 10, "HumanToxType"), New System.Data.OleDb.OleDbParameter("RegNum", System.Data.OleDb.OleDbType.VarWChar, 50, "RegNum")})
        '
        'OleDbSelectCommand3
        '
        Me.OleDbSelectCommand3.CommandText = "SELECT JobName, AI_NAME, ProductLink, PC_PCT, PC_CODE, HL, KOC, SOL, HumanTox, MAT" & _
            "C, STV, PH, APP_AREA, APP_METH, APP_RATE, HumanToxType, RegNum FROM JobChems"
        Me.OleDbSelectCommand3.Connection = Me.OleDbConnection3
        '
        'OleDbUpdateCommand3
        '
        Me.OleDbUpdateCommand3.CommandText = resources.GetString("OleDbUpdateCommand3.CommandText")
        Me.OleDbUpdateCommand3.Connection = Me.OleDbConnection3
        Me.OleDbUpdateCommand3.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("AI_NAME", System.Data.OleDb.OleDbType.VarWChar, 253, "AI_NAME"), New System.Data.OleDb.OleDbParameter("ProductLink", System.Data.OleDb.OleDbType.VarWChar, 50, "ProductLink"), New System.Data.OleDb.OleDbParameter("PC_PCT", System.Data.OleDb.OleDbType.VarWChar, 50, "PC_PCT"), New System.Data.OleDb.OleDbParameter("PC_CODE", System.Data.OleDb.OleDbType.VarWChar, 6, "PC_CODE"), New System.Data.OleDb.OleDbParameter("HL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "HL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("KOC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "KOC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SOL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SOL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("HumanTox", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "HumanTox", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("MATC", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "MATC", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("STV", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "STV", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("APP_RATE", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_RATE"), New System.Data.OleDb.OleDbParameter("HumanToxType", System.Data.OleDb.OleDbType.VarWChar, 10, "HumanToxType"), New System.Data.OleDb.OleDbParameter("Original_JobName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'adpJobSoils
        '
        Me.adpJobSoils.DeleteCommand = Me.OleDbDeleteCommand4
        Me.adpJobSoils.InsertCommand = Me.OleDbInsertCommand4
        Me.adpJobSoils.SelectCommand = Me.OleDbSelectCommand4
        Me.adpJobSoils.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JobSoils", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("JobName", "JobName"), New System.Data.Common.DataColumnMapping("COMP_NAME", "COMP_NAME"), New System.Data.Common.DataColumnMapping("STATE", "STATE"), New System.Data.Common.DataColumnMapping("SSAID", "SSAID"), New System.Data.Common.DataColumnMapping("SSANAME", "SSANAME"), New System.Data.Common.DataColumnMapping("MUSYM", "MUSYM"), New System.Data.Common.DataColumnMapping("SEQNUM", "SEQNUM"), New System.Data.Common.DataColumnMapping("TEXTURE", "TEXTURE"), New System.Data.Common.DataColumnMapping("PCT_COMP", "PCT_COMP"), New System.Data.Common.DataColumnMapping("SLOPEGR15", "SLOPEGR15"), New System.Data.Common.DataColumnMapping("CRACKSGR24", "CRACKSGR24"), New System.Data.Common.DataColumnMapping("HWT_LT_24", "HWT_LT_24"), New System.Data.Common.DataColumnMapping("HYDRO", "HYDRO"), New System.Data.Common.DataColumnMapping("KFACT", "KFACT"), New System.Data.Common.DataColumnMapping("USER_OM", "USER_OM"), New System.Data.Common.DataColumnMapping("SLOPE_L", "SLOPE_L"), New System.Data.Common.DataColumnMapping("SLOPE_H", "SLOPE_H"), New System.Data.Common.DataColumnMapping("WTDEPL", "WTDEPL"), New System.Data.Common.DataColumnMapping("WTDEPH", "WTDEPH"), New System.Data.Common.DataColumnMapping("WTKIND", "WTKIND"), New System.Data.Common.DataColumnMapping("WTBEG", "WTBEG"), New System.Data.Common.DataColumnMapping("WTEND", "WTEND"), New System.Data.Common.DataColumnMapping("H1_DEPTH", "H1_DEPTH"), New System.Data.Common.DataColumnMapping("USER_DEPTH", "USER_DEPTH"), New System.Data.Common.DataColumnMapping("OM_L", "OM_L"), New System.Data.Common.DataColumnMapping("OM_H", "OM_H"), New System.Data.Common.DataColumnMapping("ROCKDEPL", "ROCKDEPL"), New System.Data.Common.DataColumnMapping("ROCKDEPH", "ROCKDEPH"), New System.Data.Common.DataColumnMapping("PHL", "PHL"), New System.Data.Common.DataColumnMapping("PHH", "PHH"), New System.Data.Common.DataColumnMapping("SHRINKSW", "SHRINKSW"), New System.Data.Common.DataColumnMapping("REF_ID", "REF_ID"), New System.Data.Common.DataColumnMapping("MUKEY", "MUKEY")})})
        Me.adpJobSoils.UpdateCommand = Me.OleDbUpdateCommand4
        '
        'OleDbDeleteCommand4
        '
        Me.OleDbDeleteCommand4.CommandText = "DELETE FROM JobSoils WHERE (JobName = ?)"
        Me.OleDbDeleteCommand4.Connection = Me.OleDbConnection3
        Me.OleDbDeleteCommand4.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_JobName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand4
        '
        Me.OleDbInsertCommand4.CommandText = resources.GetString("OleDbInsertCommand4.CommandText")
        Me.OleDbInsertCommand4.Connection = Me.OleDbConnection3
        Me.OleDbInsertCommand4.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("COMP_NAME", System.Data.OleDb.OleDbType.VarWChar, 100, "COMP_NAME"), New System.Data.OleDb.OleDbParameter("CRACKSGR24", System.Data.OleDb.OleDbType.[Boolean], 2, "CRACKSGR24"), New System.Data.OleDb.OleDbParameter("H1_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "H1_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("HWT_LT_24", System.Data.OleDb.OleDbType.[Boolean], 2, "HWT_LT_24"), New System.Data.OleDb.OleDbParameter("HYDRO", System.Data.OleDb.OleDbType.VarWChar, 1, "HYDRO"), New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("KFACT", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "KFACT", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("MUSYM", System.Data.OleDb.OleDbType.VarWChar, 10, "MUSYM"), New System.Data.OleDb.OleDbParameter("OM_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("OM_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PCT_COMP", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PCT_COMP", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("REF_ID", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "REF_ID", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SEQNUM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SEQNUM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SHRINKSW", System.Data.OleDb.OleDbType.VarWChar, 8, "SHRINKSW"), New System.Data.OleDb.OleDbParameter("SLOPE_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPE_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPEGR15", System.Data.OleDb.OleDbType.[Boolean], 2, "SLOPEGR15"), New System.Data.OleDb.OleDbParameter("SSAID", System.Data.OleDb.OleDbType.VarWChar, 3, "SSAID"), New System.Data.OleDb.OleDbParameter("SSANAME", System.Data.OleDb.OleDbType.VarWChar, 253, "SSANAME"), New System.Data.OleDb.OleDbParameter("STATE", System.Data.OleDb.OleDbType.VarWChar, 2, "STATE"), New System.Data.OleDb.OleDbParameter("TEXTURE", System.Data.OleDb.OleDbType.VarWChar, 20, "TEXTURE"), New System.Data.OleDb.OleDbParameter("USER_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("USER_OM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_OM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTBEG", System.Data.OleDb.OleDbType.VarWChar, 10, "WTBEG"), New System.Data.OleDb.OleDbParameter("WTDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTEND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTEND"), New System.Data.OleDb.OleDbParameter("WTKIND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTKIND"), New System.Data.OleDb.OleDbParameter("MUKEY", System.Data.OleDb.OleDbType.VarWChar, 10, "MUKEY")})
        '
        'OleDbSelectCommand4
        '
        Me.OleDbSelectCommand4.CommandText = resources.GetString("OleDbSelectCommand4.CommandText")
        Me.OleDbSelectCommand4.Connection = Me.OleDbConnection3
        '
        'OleDbUpdateCommand4
        '
        Me.OleDbUpdateCommand4.CommandText = resources.GetString("OleDbUpdateCommand4.CommandText")
        Me.OleDbUpdateCommand4.Connection = Me.OleDbConnection3
        Me.OleDbUpdateCommand4.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("COMP_NAME", System.Data.OleDb.OleDbType.VarWChar, 100, "COMP_NAME"), New System.Data.OleDb.OleDbParameter("CRACKSGR24", System.Data.OleDb.OleDbType.[Boolean], 2, "CRACKSGR24"), New System.Data.OleDb.OleDbParameter("H1_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "H1_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("HWT_LT_24", System.Data.OleDb.OleDbType.[Boolean], 2, "HWT_LT_24"), New System.Data.OleDb.OleDbParameter("HYDRO", System.Data.OleDb.OleDbType.VarWChar, 1, "HYDRO"), New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("KFACT", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "KFACT", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("MUSYM", System.Data.OleDb.OleDbType.VarWChar, 10, "MUSYM"), New System.Data.OleDb.OleDbParameter("OM_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("OM_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "OM_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PCT_COMP", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PCT_COMP", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("PHL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "PHL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("REF_ID", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "REF_ID", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("ROCKDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "ROCKDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SEQNUM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SEQNUM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SHRINKSW", System.Data.OleDb.OleDbType.VarWChar, 8, "SHRINKSW"), New System.Data.OleDb.OleDbParameter("SLOPE_H", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_H", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPE_L", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "SLOPE_L", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("SLOPEGR15", System.Data.OleDb.OleDbType.[Boolean], 2, "SLOPEGR15"), New System.Data.OleDb.OleDbParameter("SSAID", System.Data.OleDb.OleDbType.VarWChar, 3, "SSAID"), New System.Data.OleDb.OleDbParameter("SSANAME", System.Data.OleDb.OleDbType.VarWChar, 253, "SSANAME"), New System.Data.OleDb.OleDbParameter("STATE", System.Data.OleDb.OleDbType.VarWChar, 2, "STATE"), New System.Data.OleDb.OleDbParameter("TEXTURE", System.Data.OleDb.OleDbType.VarWChar, 20, "TEXTURE"), New System.Data.OleDb.OleDbParameter("USER_DEPTH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_DEPTH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("USER_OM", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "USER_OM", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTBEG", System.Data.OleDb.OleDbType.VarWChar, 10, "WTBEG"), New System.Data.OleDb.OleDbParameter("WTDEPH", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPH", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTDEPL", System.Data.OleDb.OleDbType.[Double], 0, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "WTDEPL", System.Data.DataRowVersion.Current, Nothing), New System.Data.OleDb.OleDbParameter("WTEND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTEND"), New System.Data.OleDb.OleDbParameter("WTKIND", System.Data.OleDb.OleDbType.VarWChar, 10, "WTKIND"), New System.Data.OleDb.OleDbParameter("MUKEY", System.Data.OleDb.OleDbType.VarWChar, 10, "MUKEY"), New System.Data.OleDb.OleDbParameter("Original_JobName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'adpProdTypeCBO
        '
        Me.adpProdTypeCBO.SelectCommand = Me.OleDbSelectCommand5
        Me.adpProdTypeCBO.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Typename", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("TYPE_CODE", "TYPE_CODE"), New System.Data.Common.DataColumnMapping("TYPE_DESC", "TYPE_DESC")})})
        '
        'OleDbSelectCommand5
        '
        Me.OleDbSelectCommand5.CommandText = "SELECT TYPE_CODE, TYPE_DESC FROM Typename ORDER BY TYPE_DESC"
        Me.OleDbSelectCommand5.Connection = Me.OleDbConnection3
        '
        'adpUserProducts
        '
        Me.adpUserProducts.SelectCommand = Me.OleDbSelectCommand6
        Me.adpUserProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "USERProducts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("REG_NO", "REG_NO"), New System.Data.Common.DataColumnMapping("PROD_NAME", "PROD_NAME")})})
        '
        'OleDbSelectCommand6
        '
        Me.OleDbSelectCommand6.CommandText = "SELECT REG_NO, PROD_NAME FROM USERProducts"
        Me.OleDbSelectCommand6.Connection = Me.OleDbConnection3
        '
        'lblSoils
        '
        Me.lblSoils.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSoils.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoils.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSoils.Location = New System.Drawing.Point(40, 352)
        Me.lblSoils.Name = "lblSoils"
        Me.lblSoils.Size = New System.Drawing.Size(136, 16)
        Me.lblSoils.TabIndex = 16
        Me.lblSoils.Text = "Soils in Queue"
        Me.lblSoils.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPesticides
        '
        Me.lblPesticides.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPesticides.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPesticides.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPesticides.Location = New System.Drawing.Point(40, 472)
        Me.lblPesticides.Name = "lblPesticides"
        Me.lblPesticides.Size = New System.Drawing.Size(136, 16)
        Me.lblPesticides.TabIndex = 17
        Me.lblPesticides.Text = "Pesticides in Queue"
        Me.lblPesticides.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OleDbConnection4
        '
        Me.OleDbConnection4.ConnectionString = resources.GetString("OleDbConnection4.ConnectionString")
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Controls.Add(Me.btnPreview)
        Me.pnlButtons.Controls.Add(Me.btnClose)
        Me.pnlButtons.Location = New System.Drawing.Point(572, 594)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(180, 22)
        Me.pnlButtons.TabIndex = 18
        '
        'pnlButtonSaveJob
        '
        Me.pnlButtonSaveJob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlButtonSaveJob.Controls.Add(Me.btnHelp)
        Me.pnlButtonSaveJob.Controls.Add(Me.btnClearQueue)
        Me.pnlButtonSaveJob.Controls.Add(Me.btnSaveJob)
        Me.pnlButtonSaveJob.Location = New System.Drawing.Point(40, 594)
        Me.pnlButtonSaveJob.Name = "pnlButtonSaveJob"
        Me.pnlButtonSaveJob.Size = New System.Drawing.Size(266, 22)
        Me.pnlButtonSaveJob.TabIndex = 19
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Location = New System.Drawing.Point(0, 0)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(48, 22)
        Me.btnHelp.TabIndex = 23
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnClearQueue
        '
        Me.btnClearQueue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearQueue.Enabled = False
        Me.btnClearQueue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearQueue.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearQueue.Location = New System.Drawing.Point(132, 0)
        Me.btnClearQueue.Name = "btnClearQueue"
        Me.btnClearQueue.Size = New System.Drawing.Size(85, 19)
        Me.btnClearQueue.TabIndex = 20
        Me.btnClearQueue.Text = "Clear Queue"
        Me.btnClearQueue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSaveJob
        '
        Me.btnSaveJob.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveJob.Enabled = False
        Me.btnSaveJob.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveJob.Image = CType(resources.GetObject("btnSaveJob.Image"), System.Drawing.Image)
        Me.btnSaveJob.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSaveJob.Location = New System.Drawing.Point(55, 0)
        Me.btnSaveJob.Name = "btnSaveJob"
        Me.btnSaveJob.Size = New System.Drawing.Size(121, 22)
        Me.btnSaveJob.TabIndex = 7
        Me.btnSaveJob.Text = "Save Scenario"
        Me.btnSaveJob.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'wbWINPSTPage
        '
        Me.wbWINPSTPage.Location = New System.Drawing.Point(0, 541)
        Me.wbWINPSTPage.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbWINPSTPage.Name = "wbWINPSTPage"
        Me.wbWINPSTPage.Size = New System.Drawing.Size(21, 72)
        Me.wbWINPSTPage.TabIndex = 20
        Me.wbWINPSTPage.Visible = False
        '
        'frmQUE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(760, 616)
        Me.Controls.Add(Me.wbWINPSTPage)
        Me.Controls.Add(Me.pnlButtonSaveJob)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.lblPesticides)
        Me.Controls.Add(Me.lblSoils)
        Me.Controls.Add(Me.lvSoils)
        Me.Controls.Add(Me.lvChemicals)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmQUE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Soils and Pesticides"
        CType(Me.dvSavedJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsSavedJob2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabScenario.ResumeLayout(False)
        Me.pnlSavedJobs.ResumeLayout(False)
        CType(Me.grdSavedJobs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSavedSoils, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvSavedSoils, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsJobSoils, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSavedChems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvSavedChems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsJobChems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvAI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.tabSoils.ResumeLayout(False)
        Me.grpExcludePComp.ResumeLayout(False)
        Me.grpExcludePComp.PerformLayout()
        Me.grpFilterSoils.ResumeLayout(False)
        Me.grpFilterSoils.PerformLayout()
        CType(Me.grdQUESoil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAIs.ResumeLayout(False)
        Me.grpFilterAI.ResumeLayout(False)
        Me.grpFilterAI.PerformLayout()
        CType(Me.grdAIs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabProducts.ResumeLayout(False)
        Me.grpFilterProducts.ResumeLayout(False)
        Me.grpFilterProducts.PerformLayout()
        CType(Me.grdProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsProdType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabInteractions.ResumeLayout(False)
        Me.grpRainfall.ResumeLayout(False)
        CType(Me.dvProducts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dvSoil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlButtons.ResumeLayout(False)
        Me.pnlButtonSaveJob.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
