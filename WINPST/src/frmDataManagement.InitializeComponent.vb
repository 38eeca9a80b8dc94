Partial Class frmDataManagement
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataManagement))
        Me.txtFishToxDate = New System.Windows.Forms.TextBox()
        Me.grpDataFilters = New System.Windows.Forms.GroupBox()
        Me.cbxDBSSURGODatabaseDefault = New System.Windows.Forms.CheckBox()
        Me.cboSSURGOCached = New Syncfusion.Windows.Forms.Tools.MultiColumnComboBox()
        Me.btnResetLoaded = New System.Windows.Forms.Button()
        Me.txtDBNbrLoaded = New System.Windows.Forms.TextBox()
        Me.lblDBNbrLoaded = New System.Windows.Forms.Label()
        Me.txtDBNbrSelected = New System.Windows.Forms.TextBox()
        Me.lblDBNbrSelected = New System.Windows.Forms.Label()
        Me.lvSurveyAreas = New System.Windows.Forms.ListView()
        Me.lvColSelectCheck = New System.Windows.Forms.ColumnHeader()
        Me.lvColSSArea = New System.Windows.Forms.ColumnHeader()
        Me.lvColCount = New System.Windows.Forms.ColumnHeader()
        Me.lvColLoaded = New System.Windows.Forms.ColumnHeader()
        Me.lvColVersion = New System.Windows.Forms.ColumnHeader()
        Me.lvColVersionDate = New System.Windows.Forms.ColumnHeader()
        Me.lvColAreaSymbol = New System.Windows.Forms.ColumnHeader()
        Me.txtDBDate = New System.Windows.Forms.TextBox()
        Me.txtDBSize = New System.Windows.Forms.TextBox()
        Me.lblDBDate = New System.Windows.Forms.Label()
        Me.lblDBSize = New System.Windows.Forms.Label()
        Me.lblssurgo = New System.Windows.Forms.Label()
        Me.txtssurgopath = New System.Windows.Forms.TextBox()
        Me.btnBrowseSoilMDB = New System.Windows.Forms.Button()
        Me.tabAI = New System.Windows.Forms.TabPage()
        Me.grpAIName = New System.Windows.Forms.GroupBox()
        Me.btnSetName = New System.Windows.Forms.Button()
        Me.lblPcCode = New System.Windows.Forms.Label()
        Me.lstAltNames = New System.Windows.Forms.ListBox()
        Me.cboAIPCCode = New System.Windows.Forms.ComboBox()
        Me.lblAI = New System.Windows.Forms.Label()
        Me.lblAIActiveName = New System.Windows.Forms.Label()
        Me.lstAI = New System.Windows.Forms.ListBox()
        Me.grpAIResetManagement = New System.Windows.Forms.GroupBox()
        Me.chkAIAppRate = New System.Windows.Forms.CheckBox()
        Me.chkAIAppMethod = New System.Windows.Forms.CheckBox()
        Me.chkAIAppArea = New System.Windows.Forms.CheckBox()
        Me.btnResetAIs = New System.Windows.Forms.Button()
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabSoil = New System.Windows.Forms.TabPage()
        Me.tabChemical = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRemoveProduct = New System.Windows.Forms.Button()
        Me.btnAddProduct = New System.Windows.Forms.Button()
        Me.lstProducts = New System.Windows.Forms.ListBox()
        Me.lstUserProducts = New System.Windows.Forms.ListBox()
        Me.grpProdResetManagement = New System.Windows.Forms.GroupBox()
        Me.chkProdAppRate = New System.Windows.Forms.CheckBox()
        Me.chkProdAppMethod = New System.Windows.Forms.CheckBox()
        Me.chkProdAppArea = New System.Windows.Forms.CheckBox()
        Me.btnResetProducts = New System.Windows.Forms.Button()
        Me.tabMainDB = New System.Windows.Forms.TabPage()
        Me.grpMainDB = New System.Windows.Forms.GroupBox()
        Me.btnChangeMainMDB = New System.Windows.Forms.Button()
        Me.pnlCachedTop = New System.Windows.Forms.Panel()
        Me.lblCachedInfo = New System.Windows.Forms.Label()
        Me.grdSelect = New Syncfusion.Windows.Forms.Grid.GridDataBoundGrid()
        Me.pnlCachedBottom = New System.Windows.Forms.Panel()
        Me.btnDeleteCache = New System.Windows.Forms.Button()
        Me.txtEPARegDate = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtHumanToxDate = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPestPropDate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDataVersion = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbxDBMainDatabaseDefault = New System.Windows.Forms.CheckBox()
        Me.cboDBMain = New Syncfusion.Windows.Forms.Tools.MultiColumnComboBox()
        Me.txtMDBDate = New System.Windows.Forms.TextBox()
        Me.txtMDBSize = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnBrowseMainMDB = New System.Windows.Forms.Button()
        Me.chkUseSSURGO = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.adpUserProducts = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbConnection2 = New System.Data.OleDb.OleDbConnection()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.adpProducts = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand2 = New System.Data.OleDb.OleDbCommand()
        Me.lblwinpst = New System.Windows.Forms.Label()
        Me.txtwinpstpath = New System.Windows.Forms.TextBox()
        Me.btnBrowBrowseMainMDB = New System.Windows.Forms.Button()
        Me.DataBaseFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.DsProducts1 = New WINPST.dsProducts()
        Me.DsUserProducts1 = New WINPST.dsUserProducts()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.lblMDB = New System.Windows.Forms.Label()
        Me.tbxMDBLocation = New System.Windows.Forms.TextBox()
        Me.grpDataFilters.SuspendLayout()
        CType(Me.cboSSURGOCached, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAI.SuspendLayout()
        Me.grpAIName.SuspendLayout()
        Me.grpAIResetManagement.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabSoil.SuspendLayout()
        Me.tabChemical.SuspendLayout()
        Me.grpProdResetManagement.SuspendLayout()
        Me.tabMainDB.SuspendLayout()
        Me.grpMainDB.SuspendLayout()
        Me.pnlCachedTop.SuspendLayout()
        CType(Me.grdSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCachedBottom.SuspendLayout()
        CType(Me.cboDBMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsProducts1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsUserProducts1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtFishToxDate
        '
        Me.txtFishToxDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtFishToxDate.Location = New System.Drawing.Point(408, 108)
        Me.txtFishToxDate.Name = "txtFishToxDate"
        Me.txtFishToxDate.ReadOnly = True
        Me.txtFishToxDate.Size = New System.Drawing.Size(136, 20)
        Me.txtFishToxDate.TabIndex = 41
        Me.txtFishToxDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpDataFilters
        '
        Me.grpDataFilters.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpDataFilters.Controls.Add(Me.cbxDBSSURGODatabaseDefault)
        Me.grpDataFilters.Controls.Add(Me.cboSSURGOCached)
        Me.grpDataFilters.Controls.Add(Me.btnResetLoaded)
        Me.grpDataFilters.Controls.Add(Me.txtDBNbrLoaded)
        Me.grpDataFilters.Controls.Add(Me.lblDBNbrLoaded)
        Me.grpDataFilters.Controls.Add(Me.txtDBNbrSelected)
        Me.grpDataFilters.Controls.Add(Me.lblDBNbrSelected)
        Me.grpDataFilters.Controls.Add(Me.lvSurveyAreas)
        Me.grpDataFilters.Controls.Add(Me.txtDBDate)
        Me.grpDataFilters.Controls.Add(Me.txtDBSize)
        Me.grpDataFilters.Controls.Add(Me.lblDBDate)
        Me.grpDataFilters.Controls.Add(Me.lblDBSize)
        Me.grpDataFilters.Controls.Add(Me.lblssurgo)
        Me.grpDataFilters.Controls.Add(Me.txtssurgopath)
        Me.grpDataFilters.Controls.Add(Me.btnBrowseSoilMDB)
        Me.grpDataFilters.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.grpDataFilters.Location = New System.Drawing.Point(16, 3)
        Me.grpDataFilters.Name = "grpDataFilters"
        Me.grpDataFilters.Size = New System.Drawing.Size(652, 485)
        Me.grpDataFilters.TabIndex = 2
        Me.grpDataFilters.TabStop = False
        Me.grpDataFilters.Text = "Soil Survey Geographic (SSURGO) database"
        '
        'cbxDBSSURGODatabaseDefault
        '
        Me.cbxDBSSURGODatabaseDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDBSSURGODatabaseDefault.ForeColor = System.Drawing.Color.Black
        Me.cbxDBSSURGODatabaseDefault.Location = New System.Drawing.Point(27, 61)
        Me.cbxDBSSURGODatabaseDefault.Name = "cbxDBSSURGODatabaseDefault"
        Me.cbxDBSSURGODatabaseDefault.Size = New System.Drawing.Size(192, 24)
        Me.cbxDBSSURGODatabaseDefault.TabIndex = 25
        Me.cbxDBSSURGODatabaseDefault.Text = "Use Sample SSURGO database"
        '
        'cboSSURGOCached
        '
        Me.cboSSURGOCached.IgnoreThemeBackground = True
        Me.cboSSURGOCached.Location = New System.Drawing.Point(120, 16)
        Me.cboSSURGOCached.Name = "cboSSURGOCached"
        Me.cboSSURGOCached.Size = New System.Drawing.Size(424, 21)
        Me.cboSSURGOCached.SuppressDropDownEvent = False
        Me.cboSSURGOCached.TabIndex = 24
        '
        'btnResetLoaded
        '
        Me.btnResetLoaded.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetLoaded.Location = New System.Drawing.Point(540, 38)
        Me.btnResetLoaded.Name = "btnResetLoaded"
        Me.btnResetLoaded.Size = New System.Drawing.Size(92, 23)
        Me.btnResetLoaded.TabIndex = 23
        Me.btnResetLoaded.Text = "Reset Cached"
        '
        'txtDBNbrLoaded
        '
        Me.txtDBNbrLoaded.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBNbrLoaded.Location = New System.Drawing.Point(488, 40)
        Me.txtDBNbrLoaded.Name = "txtDBNbrLoaded"
        Me.txtDBNbrLoaded.ReadOnly = True
        Me.txtDBNbrLoaded.Size = New System.Drawing.Size(30, 20)
        Me.txtDBNbrLoaded.TabIndex = 22
        Me.txtDBNbrLoaded.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDBNbrLoaded
        '
        Me.lblDBNbrLoaded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBNbrLoaded.Location = New System.Drawing.Point(432, 42)
        Me.lblDBNbrLoaded.Name = "lblDBNbrLoaded"
        Me.lblDBNbrLoaded.Size = New System.Drawing.Size(56, 16)
        Me.lblDBNbrLoaded.TabIndex = 21
        Me.lblDBNbrLoaded.Text = "# Cached"
        Me.lblDBNbrLoaded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDBNbrSelected
        '
        Me.txtDBNbrSelected.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBNbrSelected.Location = New System.Drawing.Point(400, 40)
        Me.txtDBNbrSelected.Name = "txtDBNbrSelected"
        Me.txtDBNbrSelected.ReadOnly = True
        Me.txtDBNbrSelected.Size = New System.Drawing.Size(30, 20)
        Me.txtDBNbrSelected.TabIndex = 20
        Me.txtDBNbrSelected.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDBNbrSelected
        '
        Me.lblDBNbrSelected.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBNbrSelected.Location = New System.Drawing.Point(336, 42)
        Me.lblDBNbrSelected.Name = "lblDBNbrSelected"
        Me.lblDBNbrSelected.Size = New System.Drawing.Size(64, 16)
        Me.lblDBNbrSelected.TabIndex = 19
        Me.lblDBNbrSelected.Text = "# Selected"
        Me.lblDBNbrSelected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lvSurveyAreas
        '
        Me.lvSurveyAreas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvSurveyAreas.CheckBoxes = True
        Me.lvSurveyAreas.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvColSelectCheck, Me.lvColSSArea, Me.lvColCount, Me.lvColLoaded, Me.lvColVersion, Me.lvColVersionDate, Me.lvColAreaSymbol})
        Me.lvSurveyAreas.Location = New System.Drawing.Point(24, 88)
        Me.lvSurveyAreas.Name = "lvSurveyAreas"
        Me.lvSurveyAreas.Size = New System.Drawing.Size(604, 389)
        Me.lvSurveyAreas.TabIndex = 18
        Me.lvSurveyAreas.UseCompatibleStateImageBehavior = False
        Me.lvSurveyAreas.View = System.Windows.Forms.View.Details
        '
        'lvColSelectCheck
        '
        Me.lvColSelectCheck.Text = ""
        Me.lvColSelectCheck.Width = 20
        '
        'lvColSSArea
        '
        Me.lvColSSArea.Text = "Soil Survey Area"
        Me.lvColSSArea.Width = 300
        '
        'lvColCount
        '
        Me.lvColCount.Text = "Count"
        Me.lvColCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lvColCount.Width = 48
        '
        'lvColLoaded
        '
        Me.lvColLoaded.Text = "Cached"
        Me.lvColLoaded.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.lvColLoaded.Width = 55
        '
        'lvColVersion
        '
        Me.lvColVersion.Text = "Version"
        Me.lvColVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lvColVersion.Width = 56
        '
        'lvColVersionDate
        '
        Me.lvColVersionDate.Text = "Version Date"
        Me.lvColVersionDate.Width = 500
        '
        'lvColAreaSymbol
        '
        Me.lvColAreaSymbol.Text = ""
        Me.lvColAreaSymbol.Width = 0
        '
        'txtDBDate
        '
        Me.txtDBDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBDate.Location = New System.Drawing.Point(189, 40)
        Me.txtDBDate.Name = "txtDBDate"
        Me.txtDBDate.ReadOnly = True
        Me.txtDBDate.Size = New System.Drawing.Size(144, 20)
        Me.txtDBDate.TabIndex = 15
        Me.txtDBDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtDBSize
        '
        Me.txtDBSize.BackColor = System.Drawing.SystemColors.Info
        Me.txtDBSize.Location = New System.Drawing.Point(53, 40)
        Me.txtDBSize.Name = "txtDBSize"
        Me.txtDBSize.ReadOnly = True
        Me.txtDBSize.Size = New System.Drawing.Size(80, 20)
        Me.txtDBSize.TabIndex = 14
        Me.txtDBSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDBDate
        '
        Me.lblDBDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBDate.Location = New System.Drawing.Point(141, 42)
        Me.lblDBDate.Name = "lblDBDate"
        Me.lblDBDate.Size = New System.Drawing.Size(48, 16)
        Me.lblDBDate.TabIndex = 11
        Me.lblDBDate.Text = "Created"
        Me.lblDBDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDBSize
        '
        Me.lblDBSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDBSize.Location = New System.Drawing.Point(21, 42)
        Me.lblDBSize.Name = "lblDBSize"
        Me.lblDBSize.Size = New System.Drawing.Size(32, 16)
        Me.lblDBSize.TabIndex = 10
        Me.lblDBSize.Text = "Size"
        Me.lblDBSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblssurgo
        '
        Me.lblssurgo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblssurgo.Location = New System.Drawing.Point(24, 16)
        Me.lblssurgo.Name = "lblssurgo"
        Me.lblssurgo.Size = New System.Drawing.Size(96, 16)
        Me.lblssurgo.TabIndex = 5
        Me.lblssurgo.Text = "Database location"
        Me.lblssurgo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtssurgopath
        '
        Me.txtssurgopath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtssurgopath.Location = New System.Drawing.Point(544, 16)
        Me.txtssurgopath.Name = "txtssurgopath"
        Me.txtssurgopath.Size = New System.Drawing.Size(16, 20)
        Me.txtssurgopath.TabIndex = 4
        Me.txtssurgopath.Visible = False
        '
        'btnBrowseSoilMDB
        '
        Me.btnBrowseSoilMDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseSoilMDB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowseSoilMDB.Location = New System.Drawing.Point(568, 11)
        Me.btnBrowseSoilMDB.Name = "btnBrowseSoilMDB"
        Me.btnBrowseSoilMDB.Size = New System.Drawing.Size(63, 24)
        Me.btnBrowseSoilMDB.TabIndex = 9
        Me.btnBrowseSoilMDB.Text = "Browse"
        '
        'tabAI
        '
        Me.tabAI.Controls.Add(Me.grpAIName)
        Me.tabAI.Controls.Add(Me.grpAIResetManagement)
        Me.tabAI.Location = New System.Drawing.Point(4, 22)
        Me.tabAI.Name = "tabAI"
        Me.tabAI.Size = New System.Drawing.Size(684, 500)
        Me.tabAI.TabIndex = 2
        Me.tabAI.Text = "Active Ingredients"
        Me.tabAI.UseVisualStyleBackColor = True
        '
        'grpAIName
        '
        Me.grpAIName.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAIName.Controls.Add(Me.btnSetName)
        Me.grpAIName.Controls.Add(Me.lblPcCode)
        Me.grpAIName.Controls.Add(Me.lstAltNames)
        Me.grpAIName.Controls.Add(Me.cboAIPCCode)
        Me.grpAIName.Controls.Add(Me.lblAI)
        Me.grpAIName.Controls.Add(Me.lblAIActiveName)
        Me.grpAIName.Controls.Add(Me.lstAI)
        Me.grpAIName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.grpAIName.Location = New System.Drawing.Point(13, 80)
        Me.grpAIName.Name = "grpAIName"
        Me.grpAIName.Size = New System.Drawing.Size(655, 414)
        Me.grpAIName.TabIndex = 2
        Me.grpAIName.TabStop = False
        Me.grpAIName.Text = "AI Name Preferences"
        '
        'btnSetName
        '
        Me.btnSetName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetName.Location = New System.Drawing.Point(559, 24)
        Me.btnSetName.Name = "btnSetName"
        Me.btnSetName.Size = New System.Drawing.Size(80, 24)
        Me.btnSetName.TabIndex = 7
        Me.btnSetName.Text = "Set Name"
        '
        'lblPcCode
        '
        Me.lblPcCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPcCode.Location = New System.Drawing.Point(24, 28)
        Me.lblPcCode.Name = "lblPcCode"
        Me.lblPcCode.Size = New System.Drawing.Size(64, 16)
        Me.lblPcCode.TabIndex = 6
        Me.lblPcCode.Text = "PC CODE"
        '
        'lstAltNames
        '
        Me.lstAltNames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAltNames.HorizontalScrollbar = True
        Me.lstAltNames.ItemHeight = 14
        Me.lstAltNames.Location = New System.Drawing.Point(327, 80)
        Me.lstAltNames.Name = "lstAltNames"
        Me.lstAltNames.Size = New System.Drawing.Size(312, 312)
        Me.lstAltNames.TabIndex = 5
        '
        'cboAIPCCode
        '
        Me.cboAIPCCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAIPCCode.DropDownWidth = 121
        Me.cboAIPCCode.Location = New System.Drawing.Point(88, 25)
        Me.cboAIPCCode.Name = "cboAIPCCode"
        Me.cboAIPCCode.Size = New System.Drawing.Size(215, 22)
        Me.cboAIPCCode.TabIndex = 4
        '
        'lblAI
        '
        Me.lblAI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAI.Location = New System.Drawing.Point(24, 57)
        Me.lblAI.Name = "lblAI"
        Me.lblAI.Size = New System.Drawing.Size(32, 20)
        Me.lblAI.TabIndex = 3
        Me.lblAI.Text = "AI  "
        '
        'lblAIActiveName
        '
        Me.lblAIActiveName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAIActiveName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblAIActiveName.Location = New System.Drawing.Point(324, 56)
        Me.lblAIActiveName.Name = "lblAIActiveName"
        Me.lblAIActiveName.Size = New System.Drawing.Size(178, 200)
        Me.lblAIActiveName.TabIndex = 2
        Me.lblAIActiveName.Text = "Alternative Names for this AI:"
        '
        'lstAI
        '
        Me.lstAI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAI.HorizontalScrollbar = True
        Me.lstAI.ItemHeight = 14
        Me.lstAI.Location = New System.Drawing.Point(24, 80)
        Me.lstAI.Name = "lstAI"
        Me.lstAI.Size = New System.Drawing.Size(279, 312)
        Me.lstAI.TabIndex = 1
        '
        'grpAIResetManagement
        '
        Me.grpAIResetManagement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAIResetManagement.Controls.Add(Me.chkAIAppRate)
        Me.grpAIResetManagement.Controls.Add(Me.chkAIAppMethod)
        Me.grpAIResetManagement.Controls.Add(Me.chkAIAppArea)
        Me.grpAIResetManagement.Controls.Add(Me.btnResetAIs)
        Me.grpAIResetManagement.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.grpAIResetManagement.Location = New System.Drawing.Point(13, 16)
        Me.grpAIResetManagement.Name = "grpAIResetManagement"
        Me.grpAIResetManagement.Size = New System.Drawing.Size(655, 56)
        Me.grpAIResetManagement.TabIndex = 0
        Me.grpAIResetManagement.TabStop = False
        Me.grpAIResetManagement.Text = "Reset Management"
        '
        'chkAIAppRate
        '
        Me.chkAIAppRate.Checked = True
        Me.chkAIAppRate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAIAppRate.Location = New System.Drawing.Point(350, 24)
        Me.chkAIAppRate.Name = "chkAIAppRate"
        Me.chkAIAppRate.Size = New System.Drawing.Size(120, 18)
        Me.chkAIAppRate.TabIndex = 4
        Me.chkAIAppRate.Text = "Application Rate"
        '
        'chkAIAppMethod
        '
        Me.chkAIAppMethod.Checked = True
        Me.chkAIAppMethod.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAIAppMethod.Location = New System.Drawing.Point(170, 24)
        Me.chkAIAppMethod.Name = "chkAIAppMethod"
        Me.chkAIAppMethod.Size = New System.Drawing.Size(136, 18)
        Me.chkAIAppMethod.TabIndex = 2
        Me.chkAIAppMethod.Text = "Application Method"
        '
        'chkAIAppArea
        '
        Me.chkAIAppArea.Checked = True
        Me.chkAIAppArea.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAIAppArea.Location = New System.Drawing.Point(16, 24)
        Me.chkAIAppArea.Name = "chkAIAppArea"
        Me.chkAIAppArea.Size = New System.Drawing.Size(120, 18)
        Me.chkAIAppArea.TabIndex = 1
        Me.chkAIAppArea.Text = "Application Area"
        '
        'btnResetAIs
        '
        Me.btnResetAIs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetAIs.Location = New System.Drawing.Point(559, 21)
        Me.btnResetAIs.Name = "btnResetAIs"
        Me.btnResetAIs.Size = New System.Drawing.Size(80, 23)
        Me.btnResetAIs.TabIndex = 0
        Me.btnResetAIs.Text = "Reset"
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = resources.GetString("OleDbConnection1.ConnectionString")
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabSoil)
        Me.TabControl1.Controls.Add(Me.tabAI)
        Me.TabControl1.Controls.Add(Me.tabChemical)
        Me.TabControl1.Controls.Add(Me.tabMainDB)
        Me.TabControl1.Location = New System.Drawing.Point(16, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(692, 526)
        Me.TabControl1.TabIndex = 0
        '
        'tabSoil
        '
        Me.tabSoil.Controls.Add(Me.grpDataFilters)
        Me.tabSoil.Location = New System.Drawing.Point(4, 22)
        Me.tabSoil.Name = "tabSoil"
        Me.tabSoil.Size = New System.Drawing.Size(684, 500)
        Me.tabSoil.TabIndex = 0
        Me.tabSoil.Text = "Soils"
        Me.tabSoil.UseVisualStyleBackColor = True
        '
        'tabChemical
        '
        Me.tabChemical.Controls.Add(Me.Label2)
        Me.tabChemical.Controls.Add(Me.Label1)
        Me.tabChemical.Controls.Add(Me.btnRemoveProduct)
        Me.tabChemical.Controls.Add(Me.btnAddProduct)
        Me.tabChemical.Controls.Add(Me.lstProducts)
        Me.tabChemical.Controls.Add(Me.lstUserProducts)
        Me.tabChemical.Controls.Add(Me.grpProdResetManagement)
        Me.tabChemical.Location = New System.Drawing.Point(4, 22)
        Me.tabChemical.Name = "tabChemical"
        Me.tabChemical.Size = New System.Drawing.Size(684, 500)
        Me.tabChemical.TabIndex = 1
        Me.tabChemical.Text = "Products"
        Me.tabChemical.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(484, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Current Selections"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(80, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 16)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Available Selections"
        '
        'btnRemoveProduct
        '
        Me.btnRemoveProduct.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnRemoveProduct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveProduct.Location = New System.Drawing.Point(278, 71)
        Me.btnRemoveProduct.Name = "btnRemoveProduct"
        Me.btnRemoveProduct.Size = New System.Drawing.Size(53, 23)
        Me.btnRemoveProduct.TabIndex = 4
        Me.btnRemoveProduct.Text = "<"
        '
        'btnAddProduct
        '
        Me.btnAddProduct.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnAddProduct.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddProduct.Location = New System.Drawing.Point(353, 71)
        Me.btnAddProduct.Name = "btnAddProduct"
        Me.btnAddProduct.Size = New System.Drawing.Size(53, 23)
        Me.btnAddProduct.TabIndex = 3
        Me.btnAddProduct.Text = ">"
        '
        'lstProducts
        '
        Me.lstProducts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProducts.Location = New System.Drawing.Point(15, 95)
        Me.lstProducts.Name = "lstProducts"
        Me.lstProducts.Size = New System.Drawing.Size(356, 381)
        Me.lstProducts.TabIndex = 2
        '
        'lstUserProducts
        '
        Me.lstUserProducts.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.lstUserProducts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUserProducts.CausesValidation = False
        Me.lstUserProducts.Location = New System.Drawing.Point(394, 95)
        Me.lstUserProducts.Name = "lstUserProducts"
        Me.lstUserProducts.Size = New System.Drawing.Size(275, 381)
        Me.lstUserProducts.TabIndex = 1
        '
        'grpProdResetManagement
        '
        Me.grpProdResetManagement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpProdResetManagement.Controls.Add(Me.chkProdAppRate)
        Me.grpProdResetManagement.Controls.Add(Me.chkProdAppMethod)
        Me.grpProdResetManagement.Controls.Add(Me.chkProdAppArea)
        Me.grpProdResetManagement.Controls.Add(Me.btnResetProducts)
        Me.grpProdResetManagement.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.grpProdResetManagement.Location = New System.Drawing.Point(16, 16)
        Me.grpProdResetManagement.Name = "grpProdResetManagement"
        Me.grpProdResetManagement.Size = New System.Drawing.Size(652, 48)
        Me.grpProdResetManagement.TabIndex = 0
        Me.grpProdResetManagement.TabStop = False
        Me.grpProdResetManagement.Text = "Reset Management"
        '
        'chkProdAppRate
        '
        Me.chkProdAppRate.Checked = True
        Me.chkProdAppRate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProdAppRate.Location = New System.Drawing.Point(350, 24)
        Me.chkProdAppRate.Name = "chkProdAppRate"
        Me.chkProdAppRate.Size = New System.Drawing.Size(120, 18)
        Me.chkProdAppRate.TabIndex = 4
        Me.chkProdAppRate.Text = "Application Rate"
        '
        'chkProdAppMethod
        '
        Me.chkProdAppMethod.Checked = True
        Me.chkProdAppMethod.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProdAppMethod.Location = New System.Drawing.Point(170, 24)
        Me.chkProdAppMethod.Name = "chkProdAppMethod"
        Me.chkProdAppMethod.Size = New System.Drawing.Size(136, 18)
        Me.chkProdAppMethod.TabIndex = 2
        Me.chkProdAppMethod.Text = "Application Method"
        '
        'chkProdAppArea
        '
        Me.chkProdAppArea.Checked = True
        Me.chkProdAppArea.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProdAppArea.Location = New System.Drawing.Point(16, 24)
        Me.chkProdAppArea.Name = "chkProdAppArea"
        Me.chkProdAppArea.Size = New System.Drawing.Size(120, 18)
        Me.chkProdAppArea.TabIndex = 1
        Me.chkProdAppArea.Text = "Application Area"
        '
        'btnResetProducts
        '
        Me.btnResetProducts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResetProducts.Location = New System.Drawing.Point(564, 16)
        Me.btnResetProducts.Name = "btnResetProducts"
        Me.btnResetProducts.Size = New System.Drawing.Size(80, 24)
        Me.btnResetProducts.TabIndex = 0
        Me.btnResetProducts.Text = "Reset"
        '
        'tabMainDB
        '
        Me.tabMainDB.Controls.Add(Me.grpMainDB)
        Me.tabMainDB.Location = New System.Drawing.Point(4, 22)
        Me.tabMainDB.Name = "tabMainDB"
        Me.tabMainDB.Size = New System.Drawing.Size(684, 500)
        Me.tabMainDB.TabIndex = 3
        Me.tabMainDB.Text = "Main Database"
        Me.tabMainDB.UseVisualStyleBackColor = True
        '
        'grpMainDB
        '
        Me.grpMainDB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMainDB.Controls.Add(Me.btnChangeMainMDB)
        Me.grpMainDB.Controls.Add(Me.pnlCachedTop)
        Me.grpMainDB.Controls.Add(Me.pnlCachedBottom)
        Me.grpMainDB.Controls.Add(Me.txtEPARegDate)
        Me.grpMainDB.Controls.Add(Me.Label10)
        Me.grpMainDB.Controls.Add(Me.txtFishToxDate)
        Me.grpMainDB.Controls.Add(Me.Label8)
        Me.grpMainDB.Controls.Add(Me.txtHumanToxDate)
        Me.grpMainDB.Controls.Add(Me.Label9)
        Me.grpMainDB.Controls.Add(Me.txtPestPropDate)
        Me.grpMainDB.Controls.Add(Me.Label7)
        Me.grpMainDB.Controls.Add(Me.txtDataVersion)
        Me.grpMainDB.Controls.Add(Me.Label6)
        Me.grpMainDB.Controls.Add(Me.cbxDBMainDatabaseDefault)
        Me.grpMainDB.Controls.Add(Me.cboDBMain)
        Me.grpMainDB.Controls.Add(Me.txtMDBDate)
        Me.grpMainDB.Controls.Add(Me.txtMDBSize)
        Me.grpMainDB.Controls.Add(Me.Label3)
        Me.grpMainDB.Controls.Add(Me.Label4)
        Me.grpMainDB.Controls.Add(Me.Label5)
        Me.grpMainDB.Controls.Add(Me.btnBrowseMainMDB)
        Me.grpMainDB.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMainDB.Location = New System.Drawing.Point(16, 3)
        Me.grpMainDB.Name = "grpMainDB"
        Me.grpMainDB.Size = New System.Drawing.Size(652, 485)
        Me.grpMainDB.TabIndex = 0
        Me.grpMainDB.TabStop = False
        Me.grpMainDB.Text = "Main database"
        '
        'btnChangeMainMDB
        '
        Me.btnChangeMainMDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeMainMDB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnChangeMainMDB.Location = New System.Drawing.Point(558, 85)
        Me.btnChangeMainMDB.Name = "btnChangeMainMDB"
        Me.btnChangeMainMDB.Size = New System.Drawing.Size(74, 24)
        Me.btnChangeMainMDB.TabIndex = 46
        Me.btnChangeMainMDB.Text = "Change DB"
        Me.ToolTip1.SetToolTip(Me.btnChangeMainMDB, "Change Main database location.")
        '
        'pnlCachedTop
        '
        Me.pnlCachedTop.Controls.Add(Me.lblCachedInfo)
        Me.pnlCachedTop.Controls.Add(Me.grdSelect)
        Me.pnlCachedTop.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCachedTop.Location = New System.Drawing.Point(3, 134)
        Me.pnlCachedTop.Name = "pnlCachedTop"
        Me.pnlCachedTop.Size = New System.Drawing.Size(646, 316)
        Me.pnlCachedTop.TabIndex = 45
        '
        'lblCachedInfo
        '
        Me.lblCachedInfo.AutoSize = True
        Me.lblCachedInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCachedInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCachedInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblCachedInfo.Name = "lblCachedInfo"
        Me.lblCachedInfo.Size = New System.Drawing.Size(194, 15)
        Me.lblCachedInfo.TabIndex = 46
        Me.lblCachedInfo.Text = "Cached SSURGO Information"
        '
        'grdSelect
        '
        Me.grdSelect.ActivateCurrentCellBehavior = Syncfusion.Windows.Forms.Grid.GridCellActivateAction.DblClickOnCell
        Me.grdSelect.AllowDragSelectedCols = True
        Me.grdSelect.AllowSelection = CType((Syncfusion.Windows.Forms.Grid.GridSelectionFlags.Row Or Syncfusion.Windows.Forms.Grid.GridSelectionFlags.AlphaBlend), Syncfusion.Windows.Forms.Grid.GridSelectionFlags)
        Me.grdSelect.BackColor = System.Drawing.SystemColors.Control
        Me.grdSelect.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSelect.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdSelect.EnableAddNew = False
        Me.grdSelect.EnableEdit = False
        Me.grdSelect.EnableRemove = False
        Me.grdSelect.HighlightCurrentColumnHeader = True
        Me.grdSelect.HorizontalThumbTrack = True
        Me.grdSelect.ListBoxSelectionMode = System.Windows.Forms.SelectionMode.One
        Me.grdSelect.Location = New System.Drawing.Point(0, 22)
        Me.grdSelect.Name = "grdSelect"
        Me.grdSelect.Properties.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdSelect.ShowCurrentCellBorderBehavior = Syncfusion.Windows.Forms.Grid.GridShowCurrentCellBorder.GrayWhenLostFocus
        Me.grdSelect.Size = New System.Drawing.Size(646, 294)
        Me.grdSelect.SmartSizeBox = False
        Me.grdSelect.SortBehavior = Syncfusion.Windows.Forms.Grid.GridSortBehavior.DoubleClick
        Me.grdSelect.TabIndex = 2
        Me.grdSelect.ThemesEnabled = True
        Me.grdSelect.VerticalThumbTrack = True
        '
        'pnlCachedBottom
        '
        Me.pnlCachedBottom.Controls.Add(Me.btnDeleteCache)
        Me.pnlCachedBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlCachedBottom.Location = New System.Drawing.Point(3, 450)
        Me.pnlCachedBottom.Name = "pnlCachedBottom"
        Me.pnlCachedBottom.Padding = New System.Windows.Forms.Padding(200, 0, 0, 2)
        Me.pnlCachedBottom.Size = New System.Drawing.Size(646, 32)
        Me.pnlCachedBottom.TabIndex = 44
        '
        'btnDeleteCache
        '
        Me.btnDeleteCache.AutoSize = True
        Me.btnDeleteCache.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDeleteCache.Enabled = False
        Me.btnDeleteCache.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteCache.Location = New System.Drawing.Point(200, 5)
        Me.btnDeleteCache.MaximumSize = New System.Drawing.Size(134, 0)
        Me.btnDeleteCache.Name = "btnDeleteCache"
        Me.btnDeleteCache.Size = New System.Drawing.Size(134, 0)
        Me.btnDeleteCache.TabIndex = 2
        Me.btnDeleteCache.Text = "Delete Cached"
        '
        'txtEPARegDate
        '
        Me.txtEPARegDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtEPARegDate.Location = New System.Drawing.Point(206, 108)
        Me.txtEPARegDate.Name = "txtEPARegDate"
        Me.txtEPARegDate.ReadOnly = True
        Me.txtEPARegDate.Size = New System.Drawing.Size(136, 20)
        Me.txtEPARegDate.TabIndex = 43
        Me.txtEPARegDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(113, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(93, 16)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "EPA Registration"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(315, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 16)
        Me.Label8.TabIndex = 40
        Me.Label8.Text = "Fishtox"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHumanToxDate
        '
        Me.txtHumanToxDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtHumanToxDate.Location = New System.Drawing.Point(408, 85)
        Me.txtHumanToxDate.Name = "txtHumanToxDate"
        Me.txtHumanToxDate.ReadOnly = True
        Me.txtHumanToxDate.Size = New System.Drawing.Size(136, 20)
        Me.txtHumanToxDate.TabIndex = 39
        Me.txtHumanToxDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(348, 87)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 16)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Humantox"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPestPropDate
        '
        Me.txtPestPropDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtPestPropDate.Location = New System.Drawing.Point(206, 85)
        Me.txtPestPropDate.Name = "txtPestPropDate"
        Me.txtPestPropDate.ReadOnly = True
        Me.txtPestPropDate.Size = New System.Drawing.Size(136, 20)
        Me.txtPestPropDate.TabIndex = 37
        Me.txtPestPropDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(113, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 16)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Pest Properties"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDataVersion
        '
        Me.txtDataVersion.BackColor = System.Drawing.SystemColors.Info
        Me.txtDataVersion.Location = New System.Drawing.Point(120, 62)
        Me.txtDataVersion.Name = "txtDataVersion"
        Me.txtDataVersion.ReadOnly = True
        Me.txtDataVersion.Size = New System.Drawing.Size(300, 20)
        Me.txtDataVersion.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(27, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 16)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Data version"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxDBMainDatabaseDefault
        '
        Me.cbxDBMainDatabaseDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxDBMainDatabaseDefault.ForeColor = System.Drawing.Color.Black
        Me.cbxDBMainDatabaseDefault.Location = New System.Drawing.Point(439, 40)
        Me.cbxDBMainDatabaseDefault.Name = "cbxDBMainDatabaseDefault"
        Me.cbxDBMainDatabaseDefault.Size = New System.Drawing.Size(192, 24)
        Me.cbxDBMainDatabaseDefault.TabIndex = 33
        Me.cbxDBMainDatabaseDefault.Text = "Use default Main database"
        '
        'cboDBMain
        '
        Me.cboDBMain.IgnoreThemeBackground = True
        Me.cboDBMain.Location = New System.Drawing.Point(120, 16)
        Me.cboDBMain.Name = "cboDBMain"
        Me.cboDBMain.Size = New System.Drawing.Size(424, 21)
        Me.cboDBMain.SuppressDropDownEvent = False
        Me.cboDBMain.TabIndex = 32
        '
        'txtMDBDate
        '
        Me.txtMDBDate.BackColor = System.Drawing.SystemColors.Info
        Me.txtMDBDate.Location = New System.Drawing.Point(276, 40)
        Me.txtMDBDate.Name = "txtMDBDate"
        Me.txtMDBDate.ReadOnly = True
        Me.txtMDBDate.Size = New System.Drawing.Size(144, 20)
        Me.txtMDBDate.TabIndex = 31
        Me.txtMDBDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMDBSize
        '
        Me.txtMDBSize.BackColor = System.Drawing.SystemColors.Info
        Me.txtMDBSize.Location = New System.Drawing.Point(120, 40)
        Me.txtMDBSize.Name = "txtMDBSize"
        Me.txtMDBSize.ReadOnly = True
        Me.txtMDBSize.Size = New System.Drawing.Size(80, 20)
        Me.txtMDBSize.TabIndex = 30
        Me.txtMDBSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(228, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Created"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(88, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 16)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Size"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(24, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Database location"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBrowseMainMDB
        '
        Me.btnBrowseMainMDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseMainMDB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowseMainMDB.Location = New System.Drawing.Point(558, 12)
        Me.btnBrowseMainMDB.Name = "btnBrowseMainMDB"
        Me.btnBrowseMainMDB.Size = New System.Drawing.Size(63, 24)
        Me.btnBrowseMainMDB.TabIndex = 27
        Me.btnBrowseMainMDB.Text = "Browse"
        Me.ToolTip1.SetToolTip(Me.btnBrowseMainMDB, "Find a Main Database.")
        '
        'chkUseSSURGO
        '
        Me.chkUseSSURGO.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUseSSURGO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseSSURGO.Location = New System.Drawing.Point(430, 540)
        Me.chkUseSSURGO.Name = "chkUseSSURGO"
        Me.chkUseSSURGO.Size = New System.Drawing.Size(152, 24)
        Me.chkUseSSURGO.TabIndex = 8
        Me.chkUseSSURGO.Text = "Use SSURGO MDB file"
        Me.chkUseSSURGO.Visible = False
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(16, 45)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox9.TabIndex = 2
        Me.CheckBox9.Text = "Application Method"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(16, 64)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(112, 16)
        Me.CheckBox7.TabIndex = 4
        Me.CheckBox7.Text = "Application Rate"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(16, 24)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox10.TabIndex = 1
        Me.CheckBox10.Text = "Application Area"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(652, 540)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Save"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(160, 40)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 24)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "Reset"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(24, 20)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(96, 23)
        Me.Button11.TabIndex = 0
        Me.Button11.Text = "Copy / Delete"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(24, 52)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(96, 23)
        Me.Button10.TabIndex = 1
        Me.Button10.Text = "Add / Edit"
        '
        'adpUserProducts
        '
        Me.adpUserProducts.ContinueUpdateOnError = True
        Me.adpUserProducts.DeleteCommand = Me.OleDbDeleteCommand1
        Me.adpUserProducts.InsertCommand = Me.OleDbInsertCommand1
        Me.adpUserProducts.SelectCommand = Me.OleDbSelectCommand1
        Me.adpUserProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("UserProductsTable", "USERProducts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PROD_NAME", "PROD_NAME"), New System.Data.Common.DataColumnMapping("REG_NO", "REG_NO"), New System.Data.Common.DataColumnMapping("TAGGED", "TAGGED"), New System.Data.Common.DataColumnMapping("APP_AREA", "APP_AREA"), New System.Data.Common.DataColumnMapping("APP_METH", "APP_METH")})})
        Me.adpUserProducts.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = resources.GetString("OleDbDeleteCommand1.CommandText")
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection2
        Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "REG_NO", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA1", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH1", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME1", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TAGGED", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO USERProducts(APP_AREA, APP_METH, PROD_NAME, REG_NO, TAGGED) VALUES ("& _ 
            "?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection2
        Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, "PROD_NAME"), New System.Data.OleDb.OleDbParameter("REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, "REG_NO"), New System.Data.OleDb.OleDbParameter("TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, "TAGGED")})
        Me.OleDbInsertCommand1.UpdatedRowSource = System.Data.UpdateRowSource.None
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT APP_AREA, APP_METH, PROD_NAME, REG_NO, TAGGED FROM USERProducts"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection2
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE USERProducts SET APP_AREA = ?, APP_METH = ?, PROD_NAME = ?, REG_NO = ?, T"& _ 
            "AGGED = ? WHERE (REG_NO = ?) AND (APP_AREA = ? OR ? IS NULL AND APP_AREA IS NULL)"& _ 
            " AND (APP_METH = ? OR ? IS NULL AND APP_METH IS NULL) AND (PROD_NAME = ? OR ? IS"& _ 
            " NULL AND PROD_NAME IS NULL) AND (TAGGED = ?)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection2
        Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, "PROD_NAME"), New System.Data.OleDb.OleDbParameter("REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, "REG_NO"), New System.Data.OleDb.OleDbParameter("TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, "TAGGED"), New System.Data.OleDb.OleDbParameter("Original_REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "REG_NO", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA1", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH1", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME1", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TAGGED", System.Data.DataRowVersion.Original, Nothing)})
        '
        'adpProducts
        '
        Me.adpProducts.DeleteCommand = Me.OleDbDeleteCommand2
        Me.adpProducts.InsertCommand = Me.OleDbInsertCommand2
        Me.adpProducts.SelectCommand = Me.OleDbSelectCommand2
        Me.adpProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Products", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PROD_NAME", "PROD_NAME"), New System.Data.Common.DataColumnMapping("REG_NO", "REG_NO"), New System.Data.Common.DataColumnMapping("TAGGED", "TAGGED"), New System.Data.Common.DataColumnMapping("APP_AREA", "APP_AREA"), New System.Data.Common.DataColumnMapping("APP_METH", "APP_METH")})})
        Me.adpProducts.UpdateCommand = Me.OleDbUpdateCommand2
        '
        'OleDbDeleteCommand2
        '
        Me.OleDbDeleteCommand2.CommandText = resources.GetString("OleDbDeleteCommand2.CommandText")
        Me.OleDbDeleteCommand2.Connection = Me.OleDbConnection2
        Me.OleDbDeleteCommand2.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "REG_NO", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA1", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH1", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME1", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TAGGED", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand2
        '
        Me.OleDbInsertCommand2.CommandText = "INSERT INTO Products(APP_AREA, APP_METH, PROD_NAME, REG_NO, TAGGED) VALUES (?, ?,"& _ 
            " ?, ?, ?)"
        Me.OleDbInsertCommand2.Connection = Me.OleDbConnection2
        Me.OleDbInsertCommand2.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, "PROD_NAME"), New System.Data.OleDb.OleDbParameter("REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, "REG_NO"), New System.Data.OleDb.OleDbParameter("TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, "TAGGED")})
        '
        'OleDbSelectCommand2
        '
        Me.OleDbSelectCommand2.CommandText = "SELECT APP_AREA, APP_METH, PROD_NAME, REG_NO, TAGGED FROM Products order by PROD_"& _ 
            "NAME"
        Me.OleDbSelectCommand2.Connection = Me.OleDbConnection2
        '
        'OleDbUpdateCommand2
        '
        Me.OleDbUpdateCommand2.CommandText = resources.GetString("OleDbUpdateCommand2.CommandText")
        Me.OleDbUpdateCommand2.Connection = Me.OleDbConnection2
        Me.OleDbUpdateCommand2.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, "APP_AREA"), New System.Data.OleDb.OleDbParameter("APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, "APP_METH"), New System.Data.OleDb.OleDbParameter("PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, "PROD_NAME"), New System.Data.OleDb.OleDbParameter("REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, "REG_NO"), New System.Data.OleDb.OleDbParameter("TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, "TAGGED"), New System.Data.OleDb.OleDbParameter("Original_REG_NO", System.Data.OleDb.OleDbType.VarWChar, 11, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "REG_NO", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_AREA1", System.Data.OleDb.OleDbType.VarWChar, 9, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_AREA", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_APP_METH1", System.Data.OleDb.OleDbType.VarWChar, 17, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "APP_METH", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_PROD_NAME1", System.Data.OleDb.OleDbType.VarWChar, 70, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PROD_NAME", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_TAGGED", System.Data.OleDb.OleDbType.[Boolean], 2, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TAGGED", System.Data.DataRowVersion.Original, Nothing)})
        '
        'lblwinpst
        '
        Me.lblwinpst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblwinpst.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblwinpst.Location = New System.Drawing.Point(430, 544)
        Me.lblwinpst.Name = "lblwinpst"
        Me.lblwinpst.Size = New System.Drawing.Size(248, 16)
        Me.lblwinpst.TabIndex = 4
        Me.lblwinpst.Text = "Location and (optional) name of the winpst mdb:"
        Me.lblwinpst.Visible = False
        '
        'txtwinpstpath
        '
        Me.txtwinpstpath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtwinpstpath.Location = New System.Drawing.Point(430, 542)
        Me.txtwinpstpath.Name = "txtwinpstpath"
        Me.txtwinpstpath.Size = New System.Drawing.Size(4, 20)
        Me.txtwinpstpath.TabIndex = 3
        Me.txtwinpstpath.Visible = False
        '
        'btnBrowBrowseMainMDB
        '
        Me.btnBrowBrowseMainMDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowBrowseMainMDB.Image = CType(resources.GetObject("btnBrowBrowseMainMDB.Image"), System.Drawing.Image)
        Me.btnBrowBrowseMainMDB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowBrowseMainMDB.Location = New System.Drawing.Point(430, 540)
        Me.btnBrowBrowseMainMDB.Name = "btnBrowBrowseMainMDB"
        Me.btnBrowBrowseMainMDB.Size = New System.Drawing.Size(72, 24)
        Me.btnBrowBrowseMainMDB.TabIndex = 10
        Me.btnBrowBrowseMainMDB.Text = "Browse"
        Me.btnBrowBrowseMainMDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowBrowseMainMDB.Visible = False
        '
        'DataBaseFileDialog
        '
        Me.DataBaseFileDialog.AddExtension = False
        Me.DataBaseFileDialog.Filter = "MS Access|*.MDB;*.mdb"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.Location = New System.Drawing.Point(588, 540)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        '
        'DsProducts1
        '
        Me.DsProducts1.DataSetName = "dsProducts"
        Me.DsProducts1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsProducts1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DsUserProducts1
        '
        Me.DsUserProducts1.DataSetName = "dsUserProducts"
        Me.DsUserProducts1.Locale = New System.Globalization.CultureInfo("en-US")
        Me.DsUserProducts1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.Black
        Me.btnHelp.Location = New System.Drawing.Point(16, 540)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(48, 24)
        Me.btnHelp.TabIndex = 12
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        Me.btnHelp.Visible = False
        '
        'lblMDB
        '
        Me.lblMDB.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMDB.Location = New System.Drawing.Point(70, 536)
        Me.lblMDB.Name = "lblMDB"
        Me.lblMDB.Size = New System.Drawing.Size(82, 16)
        Me.lblMDB.TabIndex = 13
        Me.lblMDB.Text = "Main database:"
        Me.lblMDB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxMDBLocation
        '
        Me.tbxMDBLocation.BackColor = System.Drawing.SystemColors.Control
        Me.tbxMDBLocation.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxMDBLocation.Location = New System.Drawing.Point(153, 537)
        Me.tbxMDBLocation.Multiline = True
        Me.tbxMDBLocation.Name = "tbxMDBLocation"
        Me.tbxMDBLocation.ReadOnly = True
        Me.tbxMDBLocation.Size = New System.Drawing.Size(430, 27)
        Me.tbxMDBLocation.TabIndex = 15
        '
        'frmDataManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(724, 566)
        Me.Controls.Add(Me.tbxMDBLocation)
        Me.Controls.Add(Me.lblMDB)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblwinpst)
        Me.Controls.Add(Me.txtwinpstpath)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnBrowBrowseMainMDB)
        Me.Controls.Add(Me.chkUseSSURGO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDataManagement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Data Management"
        Me.grpDataFilters.ResumeLayout(false)
        Me.grpDataFilters.PerformLayout
        CType(Me.cboSSURGOCached,System.ComponentModel.ISupportInitialize).EndInit
        Me.tabAI.ResumeLayout(false)
        Me.grpAIName.ResumeLayout(false)
        Me.grpAIResetManagement.ResumeLayout(false)
        Me.TabControl1.ResumeLayout(false)
        Me.tabSoil.ResumeLayout(false)
        Me.tabChemical.ResumeLayout(false)
        Me.grpProdResetManagement.ResumeLayout(false)
        Me.tabMainDB.ResumeLayout(false)
        Me.grpMainDB.ResumeLayout(false)
        Me.grpMainDB.PerformLayout
        Me.pnlCachedTop.ResumeLayout(false)
        Me.pnlCachedTop.PerformLayout
        CType(Me.grdSelect,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlCachedBottom.ResumeLayout(false)
        Me.pnlCachedBottom.PerformLayout
        CType(Me.cboDBMain,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DsProducts1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DsUserProducts1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
