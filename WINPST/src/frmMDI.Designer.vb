Imports Syncfusion.Windows.Forms.Tools

Partial Class frmMDI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDI))
        Me.mnuReports = New System.Windows.Forms.MenuItem
        Me.mnuDataManagement = New System.Windows.Forms.MenuItem
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.mnuQUE = New System.Windows.Forms.MenuItem
        Me.mnuToxicity = New System.Windows.Forms.MenuItem
        Me.mnuOptions = New System.Windows.Forms.MenuItem
        Me.mnuSearch = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuToolsOptions = New System.Windows.Forms.MenuItem
        Me.mnuToolsDBUtility = New System.Windows.Forms.MenuItem
        Me.mnuUpdPesticides = New System.Windows.Forms.MenuItem
        Me.mnuChkUpdPesticides = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuCloseAll = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuUserHelp = New System.Windows.Forms.MenuItem
        Me.mnuContactHelp = New System.Windows.Forms.MenuItem
        Me.mnuDBInfo = New System.Windows.Forms.MenuItem
        Me.mnuDBMainInfo = New System.Windows.Forms.MenuItem
        Me.mnuDBSSURGOInfo = New System.Windows.Forms.MenuItem
        Me.MdiClient1 = New System.Windows.Forms.MdiClient
        Me.MDIOleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.StatusBarAdv1 = New Syncfusion.Windows.Forms.Tools.StatusBarAdv
        Me.stbWait = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
        Me.pbarWait = New Syncfusion.Windows.Forms.Tools.ProgressBarAdv
        Me.stbLblStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
        Me.stbPnlStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
        Me.stbPnlDate = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
        Me.stbPnlTime = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBarAdv1.SuspendLayout()
        CType(Me.stbWait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stbWait.SuspendLayout()
        CType(Me.pbarWait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPnlDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPnlTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuReports
        '
        Me.mnuReports.Index = 2
        Me.mnuReports.Text = "Reports"
        '
        'mnuDataManagement
        '
        Me.mnuDataManagement.Index = 0
        Me.mnuDataManagement.Text = "Data Management"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem12, Me.MenuItem3, Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem5
        '
        Me.MenuItem5.Enabled = False
        Me.MenuItem5.Index = 0
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11})
        Me.MenuItem5.Text = "File"
        Me.MenuItem5.Visible = False
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "Export to Jobsheet"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "Export..."
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "Import Data Fix"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "Refresh Soil Data"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 4
        Me.MenuItem10.Text = "Refresh EPA Data"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 5
        Me.MenuItem11.Text = "Refresh Toxicity Data"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDataManagement, Me.mnuQUE, Me.mnuReports, Me.mnuToxicity, Me.mnuOptions, Me.mnuSearch})
        Me.MenuItem12.Text = "Open New"
        '
        'mnuQUE
        '
        Me.mnuQUE.Index = 1
        Me.mnuQUE.Text = "Select Soils and Pesticides"
        '
        'mnuToxicity
        '
        Me.mnuToxicity.Index = 3
        Me.mnuToxicity.Text = "Toxicity Data"
        '
        'mnuOptions
        '
        Me.mnuOptions.Index = 4
        Me.mnuOptions.Text = "Options"
        '
        'mnuSearch
        '
        Me.mnuSearch.Index = 5
        Me.mnuSearch.Text = "Search"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuToolsOptions, Me.mnuToolsDBUtility, Me.mnuUpdPesticides, Me.mnuChkUpdPesticides})
        Me.MenuItem3.Text = "Tools"
        '
        'mnuToolsOptions
        '
        Me.mnuToolsOptions.Index = 0
        Me.mnuToolsOptions.Text = "Options"
        '
        'mnuToolsDBUtility
        '
        Me.mnuToolsDBUtility.Index = 1
        Me.mnuToolsDBUtility.Text = "Database Utility"
        '
        'mnuUpdPesticides
        '
        Me.mnuUpdPesticides.Index = 2
        Me.mnuUpdPesticides.Text = "Update Pesticides"
        '
        'mnuChkUpdPesticides
        '
        Me.mnuChkUpdPesticides.Index = 3
        Me.mnuChkUpdPesticides.Text = "Check for Updated Pesticides"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.MdiList = True
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCloseAll})
        Me.MenuItem1.Text = "Window"
        '
        'mnuCloseAll
        '
        Me.mnuCloseAll.Index = 0
        Me.mnuCloseAll.Text = "Close All"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 4
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbout, Me.mnuUserHelp, Me.mnuContactHelp, Me.mnuDBInfo})
        Me.MenuItem2.Text = "Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 0
        Me.mnuAbout.Text = "&About"
        '
        'mnuUserHelp
        '
        Me.mnuUserHelp.Index = 1
        Me.mnuUserHelp.Text = "&User Help"
        '
        'mnuContactHelp
        '
        Me.mnuContactHelp.Index = 2
        Me.mnuContactHelp.Text = "&Contact Us"
        '
        'mnuDBInfo
        '
        Me.mnuDBInfo.Index = 3
        Me.mnuDBInfo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuDBMainInfo, Me.mnuDBSSURGOInfo})
        Me.mnuDBInfo.Text = "&Database Information"
        '
        'mnuDBMainInfo
        '
        Me.mnuDBMainInfo.Index = 0
        Me.mnuDBMainInfo.Text = "WIN-PST Main database"
        '
        'mnuDBSSURGOInfo
        '
        Me.mnuDBSSURGOInfo.Index = 1
        Me.mnuDBSSURGOInfo.Text = "SSURGO database"
        '
        'MdiClient1
        '
        Me.MdiClient1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MdiClient1.Location = New System.Drawing.Point(0, 0)
        Me.MdiClient1.Name = "MdiClient1"
        Me.MdiClient1.Size = New System.Drawing.Size(728, 565)
        Me.MdiClient1.TabIndex = 2
        '
        'StatusBarAdv1
        '
        Me.StatusBarAdv1.Border3DStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.StatusBarAdv1.BorderColor = System.Drawing.Color.Black
        Me.StatusBarAdv1.BorderSingle = System.Windows.Forms.ButtonBorderStyle.None
        Me.StatusBarAdv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StatusBarAdv1.Controls.Add(Me.stbWait)
        Me.StatusBarAdv1.Controls.Add(Me.stbLblStatus)
        Me.StatusBarAdv1.Controls.Add(Me.stbPnlStatus)
        Me.StatusBarAdv1.Controls.Add(Me.stbPnlDate)
        Me.StatusBarAdv1.Controls.Add(Me.stbPnlTime)
        Me.StatusBarAdv1.CustomLayoutBounds = New System.Drawing.Rectangle(0, 0, 0, 0)
        Me.StatusBarAdv1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBarAdv1.Location = New System.Drawing.Point(0, 565)
        Me.StatusBarAdv1.Name = "StatusBarAdv1"
        Me.StatusBarAdv1.Padding = New System.Windows.Forms.Padding(3)
        Me.StatusBarAdv1.Size = New System.Drawing.Size(728, 30)
        Me.StatusBarAdv1.Spacing = New System.Drawing.Size(2, 2)
        Me.StatusBarAdv1.TabIndex = 20
        '
        'stbWait
        '
        Me.stbWait.BorderColor = System.Drawing.Color.Black
        Me.stbWait.Controls.Add(Me.pbarWait)
        Me.stbWait.HAlign = Syncfusion.Windows.Forms.Tools.HorzFlowAlign.Left
        Me.stbWait.Location = New System.Drawing.Point(0, 2)
        Me.stbWait.Name = "stbWait"
        Me.stbWait.Size = New System.Drawing.Size(128, 26)
        Me.stbWait.TabIndex = 4
        Me.stbWait.Text = Nothing
        Me.stbWait.Visible = False
        '
        'pbarWait
        '
        Me.pbarWait.BackGradientEndColor = System.Drawing.Color.White
        Me.pbarWait.BackGradientStartColor = System.Drawing.Color.LightGray
        Me.pbarWait.BackMultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.pbarWait.BackSegments = False
        Me.pbarWait.BackTubeEndColor = System.Drawing.Color.White
        Me.pbarWait.BackTubeStartColor = System.Drawing.Color.LightGray
        Me.pbarWait.BorderColor = System.Drawing.Color.Black
        Me.pbarWait.CustomWaitingRender = False
        Me.pbarWait.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbarWait.FontColor = System.Drawing.Color.White
        Me.pbarWait.ForegroundImage = Nothing
        Me.pbarWait.GradientEndColor = System.Drawing.Color.Lime
        Me.pbarWait.GradientStartColor = System.Drawing.Color.Red
        Me.pbarWait.Location = New System.Drawing.Point(0, 0)
        Me.pbarWait.MultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.pbarWait.Name = "pbarWait"
        Me.pbarWait.SegmentWidth = 12
        Me.pbarWait.Size = New System.Drawing.Size(400, 22)
        Me.pbarWait.TabIndex = 0
        Me.pbarWait.Text = "ProgressBarAdv1"
        Me.pbarWait.ThemesEnabled = False
        Me.pbarWait.TubeEndColor = System.Drawing.Color.Black
        Me.pbarWait.TubeStartColor = System.Drawing.Color.Red
        Me.pbarWait.WaitingGradientWidth = 400
        '
        'stbLblStatus
        '
        Me.stbLblStatus.Alignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.stbLblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stbLblStatus.BackColor = System.Drawing.Color.Transparent
        Me.stbLblStatus.Border3DStyle = System.Windows.Forms.Border3DStyle.Flat
        Me.stbLblStatus.BorderColor = System.Drawing.Color.Black
        Me.stbLblStatus.BorderSingle = System.Windows.Forms.ButtonBorderStyle.None
        Me.stbLblStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.stbLblStatus.ForeColor = System.Drawing.Color.MediumBlue
        Me.stbLblStatus.HAlign = Syncfusion.Windows.Forms.Tools.HorzFlowAlign.Center
        Me.stbLblStatus.Location = New System.Drawing.Point(174, 2)
        Me.stbLblStatus.Name = "stbLblStatus"
        Me.stbLblStatus.PreferredSize = New System.Drawing.Size(56, 18)
        Me.stbLblStatus.Size = New System.Drawing.Size(40, 26)
        Me.stbLblStatus.TabIndex = 3
        Me.stbLblStatus.Text = "Status: "
        '
        'stbPnlStatus
        '
        Me.stbPnlStatus.Alignment = System.Windows.Forms.HorizontalAlignment.Left
        Me.stbPnlStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stbPnlStatus.BorderColor = System.Drawing.Color.Black
        Me.stbPnlStatus.HAlign = Syncfusion.Windows.Forms.Tools.HorzFlowAlign.Center
        Me.stbPnlStatus.Location = New System.Drawing.Point(216, 2)
        Me.stbPnlStatus.Name = "stbPnlStatus"
        Me.stbPnlStatus.Size = New System.Drawing.Size(424, 26)
        Me.stbPnlStatus.TabIndex = 2
        Me.stbPnlStatus.Text = "Ready ..."
        '
        'stbPnlDate
        '
        Me.stbPnlDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stbPnlDate.BorderColor = System.Drawing.Color.Black
        Me.stbPnlDate.HAlign = Syncfusion.Windows.Forms.Tools.HorzFlowAlign.Center
        Me.stbPnlDate.Location = New System.Drawing.Point(642, 2)
        Me.stbPnlDate.Name = "stbPnlDate"
        Me.stbPnlDate.PanelType = CType(5, Syncfusion.Windows.Forms.Tools.StatusBarAdvPanelType)
        Me.stbPnlDate.Size = New System.Drawing.Size(72, 26)
        Me.stbPnlDate.TabIndex = 1
        Me.stbPnlDate.Text = "StatusBarAdvPanel2"
        '
        'stbPnlTime
        '
        Me.stbPnlTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stbPnlTime.BorderColor = System.Drawing.Color.Black
        Me.stbPnlTime.HAlign = Syncfusion.Windows.Forms.Tools.HorzFlowAlign.Center
        Me.stbPnlTime.Location = New System.Drawing.Point(650, 30)
        Me.stbPnlTime.Name = "stbPnlTime"
        Me.stbPnlTime.PanelType = CType(7, Syncfusion.Windows.Forms.Tools.StatusBarAdvPanelType)
        Me.stbPnlTime.Size = New System.Drawing.Size(64, 26)
        Me.stbPnlTime.TabIndex = 0
        Me.stbPnlTime.Text = "StatusBarAdvPanel1"
        '
        'frmMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(728, 595)
        Me.Controls.Add(Me.StatusBarAdv1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Windows Pesticide Screening Tool - WIN-PST 3.1"
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBarAdv1.ResumeLayout(False)
        CType(Me.stbWait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stbWait.ResumeLayout(False)
        CType(Me.pbarWait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPnlDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPnlTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents mnuDBInfo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDBMainInfo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDBSSURGOInfo As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUpdPesticides As System.Windows.Forms.MenuItem
    Friend WithEvents mnuChkUpdPesticides As System.Windows.Forms.MenuItem
    Friend WithEvents MdiClient1 As System.Windows.Forms.MdiClient
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuDataManagement As System.Windows.Forms.MenuItem
    Friend WithEvents mnuQUE As System.Windows.Forms.MenuItem
    Friend WithEvents mnuReports As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToxicity As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSearch As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCloseAll As System.Windows.Forms.MenuItem
    Friend WithEvents MDIOleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuUserHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuContactHelp As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuToolsOptions As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarAdv1 As StatusBarAdv
    Friend WithEvents stbWait As StatusBarAdvPanel
    Friend WithEvents pbarWait As ProgressBarAdv
    Friend WithEvents stbLblStatus As StatusBarAdvPanel
    Friend WithEvents stbPnlStatus As StatusBarAdvPanel
    Friend WithEvents stbPnlDate As StatusBarAdvPanel
    Friend WithEvents stbPnlTime As StatusBarAdvPanel
    Friend WithEvents mnuToolsDBUtility As System.Windows.Forms.MenuItem

End Class
