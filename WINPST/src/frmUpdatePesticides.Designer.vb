<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdatePesticides
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdatePesticides))
        Me.htmTop = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.grpUPDatabase = New System.Windows.Forms.GroupBox
        Me.lblUPDatabase = New System.Windows.Forms.Label
        Me.tbxUPDatabaseStatus = New System.Windows.Forms.TextBox
        Me.lblUPDatabaseStatus = New System.Windows.Forms.Label
        Me.btnUPDatabaseEdit = New Syncfusion.Windows.Forms.Tools.ButtonEdit
        Me.btnUPDatabaseEditChild = New Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
        Me.tbxUPDatabaseDate = New System.Windows.Forms.TextBox
        Me.tbxUPDatabaseSize = New System.Windows.Forms.TextBox
        Me.lblUPDatabaseDate = New System.Windows.Forms.Label
        Me.lblUPDatabaseSize = New System.Windows.Forms.Label
        Me.StatusBarAdv1 = New Syncfusion.Windows.Forms.Tools.StatusBarAdv
        Me.stbLblStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
        Me.stbPnlStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.cboStartScreen = New System.Windows.Forms.ComboBox
        Me.btnProceed = New System.Windows.Forms.Button
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.OleDbConnection2 = New System.Data.OleDb.OleDbConnection
        CType(Me.htmTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUPDatabase.SuspendLayout()
        CType(Me.btnUPDatabaseEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnUPDatabaseEdit.SuspendLayout()
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBarAdv1.SuspendLayout()
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'htmTop
        '
        Me.htmTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.htmTop.BackColor = System.Drawing.Color.AliceBlue
        Me.htmTop.DefaultFormat.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.htmTop.DefaultFormat.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htmTop.EnableMultithreading = False
        Me.htmTop.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htmTop.IsOriginalTextCached = True
        Me.htmTop.Location = New System.Drawing.Point(2, 0)
        Me.htmTop.Name = "htmTop"
        Me.htmTop.ShowTitle = False
        Me.htmTop.Size = New System.Drawing.Size(492, 120)
        Me.htmTop.StartupDocument = ""
        Me.htmTop.StartupFolder = ""
        Me.htmTop.TabIndex = 1
        Me.htmTop.Text = "<html/>"
        '
        'grpUPDatabase
        '
        Me.grpUPDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.grpUPDatabase.Controls.Add(Me.lblUPDatabase)
        Me.grpUPDatabase.Controls.Add(Me.tbxUPDatabaseStatus)
        Me.grpUPDatabase.Controls.Add(Me.lblUPDatabaseStatus)
        Me.grpUPDatabase.Controls.Add(Me.btnUPDatabaseEdit)
        Me.grpUPDatabase.Controls.Add(Me.tbxUPDatabaseDate)
        Me.grpUPDatabase.Controls.Add(Me.tbxUPDatabaseSize)
        Me.grpUPDatabase.Controls.Add(Me.lblUPDatabaseDate)
        Me.grpUPDatabase.Controls.Add(Me.lblUPDatabaseSize)
        Me.grpUPDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpUPDatabase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpUPDatabase.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpUPDatabase.Location = New System.Drawing.Point(10, 122)
        Me.grpUPDatabase.Name = "grpUPDatabase"
        Me.grpUPDatabase.Size = New System.Drawing.Size(472, 76)
        Me.grpUPDatabase.TabIndex = 5
        Me.grpUPDatabase.TabStop = False
        Me.grpUPDatabase.Text = "WIN-PST Update Pesticides database file"
        '
        'lblUPDatabase
        '
        Me.lblUPDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPDatabase.ForeColor = System.Drawing.Color.Black
        Me.lblUPDatabase.Location = New System.Drawing.Point(7, 17)
        Me.lblUPDatabase.Name = "lblUPDatabase"
        Me.lblUPDatabase.Size = New System.Drawing.Size(53, 16)
        Me.lblUPDatabase.TabIndex = 24
        Me.lblUPDatabase.Text = "Database"
        Me.lblUPDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxUPDatabaseStatus
        '
        Me.tbxUPDatabaseStatus.BackColor = System.Drawing.SystemColors.Info
        Me.tbxUPDatabaseStatus.Location = New System.Drawing.Point(394, 43)
        Me.tbxUPDatabaseStatus.Name = "tbxUPDatabaseStatus"
        Me.tbxUPDatabaseStatus.ReadOnly = True
        Me.tbxUPDatabaseStatus.Size = New System.Drawing.Size(53, 20)
        Me.tbxUPDatabaseStatus.TabIndex = 23
        Me.tbxUPDatabaseStatus.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUPDatabaseStatus
        '
        Me.lblUPDatabaseStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPDatabaseStatus.ForeColor = System.Drawing.Color.Black
        Me.lblUPDatabaseStatus.Location = New System.Drawing.Point(327, 43)
        Me.lblUPDatabaseStatus.Name = "lblUPDatabaseStatus"
        Me.lblUPDatabaseStatus.Size = New System.Drawing.Size(68, 16)
        Me.lblUPDatabaseStatus.TabIndex = 22
        Me.lblUPDatabaseStatus.Text = "Status"
        Me.lblUPDatabaseStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUPDatabaseEdit
        '
        Me.btnUPDatabaseEdit.Buttons.Add(Me.btnUPDatabaseEditChild)
        Me.btnUPDatabaseEdit.ButtonStyle = Syncfusion.Windows.Forms.ButtonAppearance.Metro
        Me.btnUPDatabaseEdit.Controls.Add(Me.btnUPDatabaseEditChild)
        Me.btnUPDatabaseEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUPDatabaseEdit.Location = New System.Drawing.Point(63, 15)
        Me.btnUPDatabaseEdit.Name = "btnUPDatabaseEdit"
        Me.btnUPDatabaseEdit.SelectionLength = 0
        Me.btnUPDatabaseEdit.SelectionStart = 0
        Me.btnUPDatabaseEdit.Size = New System.Drawing.Size(386, 21)
        Me.btnUPDatabaseEdit.TabIndex = 3
        '
        'btnUPDatabaseEdit.TextBox
        '
        Me.btnUPDatabaseEdit.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.btnUPDatabaseEdit.TextBox.Location = New System.Drawing.Point(2, 4)
        Me.btnUPDatabaseEdit.TextBox.Name = ""
        Me.btnUPDatabaseEdit.TextBox.Size = New System.Drawing.Size(366, 13)
        Me.btnUPDatabaseEdit.TextBox.TabIndex = 0
        Me.btnUPDatabaseEdit.TextBoxBindings = Me.btnUPDatabaseEdit.TextBox.DataBindings
        Me.btnUPDatabaseEdit.UseVisualStyle = True
        '
        'btnUPDatabaseEditChild
        '
        Me.btnUPDatabaseEditChild.BackColor = System.Drawing.SystemColors.Control
        Me.btnUPDatabaseEditChild.ButtonType = Syncfusion.Windows.Forms.Tools.ButtonTypes.SkipNavigation
        Me.btnUPDatabaseEditChild.ComboEditBackColor = System.Drawing.SystemColors.Window
        Me.btnUPDatabaseEditChild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUPDatabaseEditChild.Image = CType(resources.GetObject("btnUPDatabaseEditChild.Image"), System.Drawing.Image)
        Me.btnUPDatabaseEditChild.IsMouseDown = False
        Me.btnUPDatabaseEditChild.Name = "btnUPDatabaseEditChild"
        Me.btnUPDatabaseEditChild.PreferredWidth = 16
        Me.btnUPDatabaseEditChild.TabIndex = 1
        Me.btnUPDatabaseEditChild.UseVisualStyleBackColor = False
        '
        'tbxUPDatabaseDate
        '
        Me.tbxUPDatabaseDate.BackColor = System.Drawing.SystemColors.Info
        Me.tbxUPDatabaseDate.Location = New System.Drawing.Point(187, 43)
        Me.tbxUPDatabaseDate.Name = "tbxUPDatabaseDate"
        Me.tbxUPDatabaseDate.ReadOnly = True
        Me.tbxUPDatabaseDate.Size = New System.Drawing.Size(136, 20)
        Me.tbxUPDatabaseDate.TabIndex = 19
        Me.tbxUPDatabaseDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbxUPDatabaseSize
        '
        Me.tbxUPDatabaseSize.BackColor = System.Drawing.SystemColors.Info
        Me.tbxUPDatabaseSize.Location = New System.Drawing.Point(37, 43)
        Me.tbxUPDatabaseSize.Name = "tbxUPDatabaseSize"
        Me.tbxUPDatabaseSize.ReadOnly = True
        Me.tbxUPDatabaseSize.Size = New System.Drawing.Size(60, 20)
        Me.tbxUPDatabaseSize.TabIndex = 18
        Me.tbxUPDatabaseSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUPDatabaseDate
        '
        Me.lblUPDatabaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lblUPDatabaseDate.ForeColor = System.Drawing.Color.Black
        Me.lblUPDatabaseDate.Location = New System.Drawing.Point(107, 43)
        Me.lblUPDatabaseDate.Name = "lblUPDatabaseDate"
        Me.lblUPDatabaseDate.Size = New System.Drawing.Size(80, 16)
        Me.lblUPDatabaseDate.TabIndex = 17
        Me.lblUPDatabaseDate.Text = "Last updated"
        Me.lblUPDatabaseDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUPDatabaseSize
        '
        Me.lblUPDatabaseSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUPDatabaseSize.ForeColor = System.Drawing.Color.Black
        Me.lblUPDatabaseSize.Location = New System.Drawing.Point(5, 43)
        Me.lblUPDatabaseSize.Name = "lblUPDatabaseSize"
        Me.lblUPDatabaseSize.Size = New System.Drawing.Size(32, 16)
        Me.lblUPDatabaseSize.TabIndex = 16
        Me.lblUPDatabaseSize.Text = "Size"
        Me.lblUPDatabaseSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.StatusBarAdv1.Location = New System.Drawing.Point(0, 227)
        Me.StatusBarAdv1.Name = "StatusBarAdv1"
        Me.StatusBarAdv1.Padding = New System.Windows.Forms.Padding(3)
        Me.StatusBarAdv1.Size = New System.Drawing.Size(492, 30)
        Me.StatusBarAdv1.Spacing = New System.Drawing.Size(3, 6)
        Me.StatusBarAdv1.TabIndex = 24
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
        Me.stbLblStatus.TabIndex = 24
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
        Me.stbPnlStatus.PreferredSize = New System.Drawing.Size(361, 18)
        Me.stbPnlStatus.Size = New System.Drawing.Size(361, 18)
        Me.stbPnlStatus.TabIndex = 25
        Me.stbPnlStatus.Text = "Ready ..."
        '
        'pnlBottom
        '
        Me.pnlBottom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.Controls.Add(Me.btnHelp)
        Me.pnlBottom.Controls.Add(Me.btnClose)
        Me.pnlBottom.Controls.Add(Me.cboStartScreen)
        Me.pnlBottom.Controls.Add(Me.btnProceed)
        Me.pnlBottom.Location = New System.Drawing.Point(10, 199)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(472, 30)
        Me.pnlBottom.TabIndex = 25
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Location = New System.Drawing.Point(6, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(64, 23)
        Me.btnHelp.TabIndex = 21
        Me.btnHelp.Text = "Help"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(409, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(56, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'cboStartScreen
        '
        Me.cboStartScreen.Enabled = False
        Me.cboStartScreen.ItemHeight = 13
        Me.cboStartScreen.Location = New System.Drawing.Point(0, 8)
        Me.cboStartScreen.Name = "cboStartScreen"
        Me.cboStartScreen.Size = New System.Drawing.Size(1, 21)
        Me.cboStartScreen.TabIndex = 20
        Me.cboStartScreen.Visible = False
        '
        'btnProceed
        '
        Me.btnProceed.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProceed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProceed.Location = New System.Drawing.Point(336, 5)
        Me.btnProceed.Name = "btnProceed"
        Me.btnProceed.Size = New System.Drawing.Size(64, 23)
        Me.btnProceed.TabIndex = 6
        Me.btnProceed.Text = "Proceed"
        '
        'frmUpdatePesticides
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(492, 257)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.StatusBarAdv1)
        Me.Controls.Add(Me.grpUPDatabase)
        Me.Controls.Add(Me.htmTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmUpdatePesticides"
        Me.Text = "Update Pesticides"
        CType(Me.htmTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUPDatabase.ResumeLayout(False)
        Me.grpUPDatabase.PerformLayout()
        CType(Me.btnUPDatabaseEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnUPDatabaseEdit.ResumeLayout(False)
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBarAdv1.ResumeLayout(False)
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents htmTop As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents grpUPDatabase As System.Windows.Forms.GroupBox
    Friend WithEvents lblUPDatabase As System.Windows.Forms.Label
    Friend WithEvents tbxUPDatabaseStatus As System.Windows.Forms.TextBox
    Friend WithEvents lblUPDatabaseStatus As System.Windows.Forms.Label
    Public WithEvents btnUPDatabaseEdit As Syncfusion.Windows.Forms.Tools.ButtonEdit
    Public WithEvents btnUPDatabaseEditChild As Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
    Friend WithEvents tbxUPDatabaseDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxUPDatabaseSize As System.Windows.Forms.TextBox
    Friend WithEvents lblUPDatabaseDate As System.Windows.Forms.Label
    Friend WithEvents lblUPDatabaseSize As System.Windows.Forms.Label
    Friend WithEvents StatusBarAdv1 As Syncfusion.Windows.Forms.Tools.StatusBarAdv
    Friend WithEvents stbLblStatus As Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
    Friend WithEvents stbPnlStatus As Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboStartScreen As System.Windows.Forms.ComboBox
    Friend WithEvents btnProceed As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbConnection2 As System.Data.OleDb.OleDbConnection
End Class
