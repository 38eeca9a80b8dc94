Partial Class frmConvertDatabase
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConvertDatabase))
        Me.pnlTop = New System.Windows.Forms.Panel()
        Me.grpDBOutDatabase = New System.Windows.Forms.GroupBox()
        Me.btnLocOutEdit = New Syncfusion.Windows.Forms.Tools.ButtonEdit()
        Me.btnLocOutEditChild = New Syncfusion.Windows.Forms.Tools.ButtonEditChildButton()
        Me.alblTxtFileOut = New Syncfusion.Windows.Forms.Tools.AutoLabel()
        Me.txtFileOut = New System.Windows.Forms.TextBox()
        Me.alblOutLoc = New Syncfusion.Windows.Forms.Tools.AutoLabel()
        Me.grpDBMainDatabase = New System.Windows.Forms.GroupBox()
        Me.lblWinPstPrefixMsg = New System.Windows.Forms.Label()
        Me.lblWinPstPrefix = New System.Windows.Forms.Label()
        Me.txtPrefix = New System.Windows.Forms.TextBox()
        Me.lblWinPstDatabase = New System.Windows.Forms.Label()
        Me.tbxNbrScenarios = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFind30 = New System.Windows.Forms.Button()
        Me.btnDBMainEdit = New Syncfusion.Windows.Forms.Tools.ButtonEdit()
        Me.btnDBMainEditChild = New Syncfusion.Windows.Forms.Tools.ButtonEditChildButton()
        Me.tbxDBMainDatabaseDate = New System.Windows.Forms.TextBox()
        Me.tbxDBMainDatabaseSize = New System.Windows.Forms.TextBox()
        Me.lblWinPstDatabaseDate = New System.Windows.Forms.Label()
        Me.lblWinPstDatabaseSize = New System.Windows.Forms.Label()
        Me.htmTop = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl()
        Me.grpAction = New System.Windows.Forms.GroupBox()
        Me.rbtnConvert = New Syncfusion.Windows.Forms.Tools.RadioButtonAdv()
        Me.rbtnCreate = New Syncfusion.Windows.Forms.Tools.RadioButtonAdv()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.cboStartScreen = New System.Windows.Forms.ComboBox()
        Me.btnProceed = New System.Windows.Forms.Button()
        Me.StatusBarAdv1 = New Syncfusion.Windows.Forms.Tools.StatusBarAdv()
        Me.stbLblStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel()
        Me.stbPnlStatus = New Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel()
        Me.ProgressBarAdv1 = New Syncfusion.Windows.Forms.Tools.ProgressBarAdv()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowser1 = New Syncfusion.Windows.Forms.FolderBrowser(Me.components)
        Me.pnlTop.SuspendLayout()
        Me.grpDBOutDatabase.SuspendLayout()
        CType(Me.btnLocOutEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnLocOutEdit.SuspendLayout()
        Me.grpDBMainDatabase.SuspendLayout()
        CType(Me.btnDBMainEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.btnDBMainEdit.SuspendLayout()
        CType(Me.htmTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAction.SuspendLayout()
        CType(Me.rbtnConvert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbtnCreate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusBarAdv1.SuspendLayout()
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTop.Controls.Add(Me.grpDBOutDatabase)
        Me.pnlTop.Controls.Add(Me.grpDBMainDatabase)
        Me.pnlTop.Controls.Add(Me.htmTop)
        Me.pnlTop.Controls.Add(Me.grpAction)
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(492, 344)
        Me.pnlTop.TabIndex = 0
        '
        'grpDBOutDatabase
        '
        Me.grpDBOutDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.grpDBOutDatabase.Controls.Add(Me.btnLocOutEdit)
        Me.grpDBOutDatabase.Controls.Add(Me.alblTxtFileOut)
        Me.grpDBOutDatabase.Controls.Add(Me.txtFileOut)
        Me.grpDBOutDatabase.Controls.Add(Me.alblOutLoc)
        Me.grpDBOutDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpDBOutDatabase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDBOutDatabase.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpDBOutDatabase.Location = New System.Drawing.Point(10, 274)
        Me.grpDBOutDatabase.Name = "grpDBOutDatabase"
        Me.grpDBOutDatabase.Size = New System.Drawing.Size(472, 70)
        Me.grpDBOutDatabase.TabIndex = 5
        Me.grpDBOutDatabase.TabStop = False
        Me.grpDBOutDatabase.Text = "New Main database location and file name"
        '
        'btnLocOutEdit
        '
        Me.btnLocOutEdit.Buttons.Add(Me.btnLocOutEditChild)
        Me.btnLocOutEdit.Controls.Add(Me.btnLocOutEditChild)
        Me.btnLocOutEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLocOutEdit.Location = New System.Drawing.Point(72, 16)
        Me.btnLocOutEdit.Name = "btnLocOutEdit"
        Me.btnLocOutEdit.SelectionLength = 0
        Me.btnLocOutEdit.SelectionStart = 0
        Me.btnLocOutEdit.Size = New System.Drawing.Size(376, 21)
        Me.btnLocOutEdit.TabIndex = 4
        Me.btnLocOutEdit.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.btnLocOutEdit.TextBox.Location = New System.Drawing.Point(2, 4)
        Me.btnLocOutEdit.TextBox.Name = ""
        Me.btnLocOutEdit.TextBox.Size = New System.Drawing.Size(348, 13)
        Me.btnLocOutEdit.TextBox.TabIndex = 0
        Me.btnLocOutEdit.TextBoxBindings = Me.btnLocOutEdit.TextBox.DataBindings
        '
        'btnLocOutEditChild
        '
        Me.btnLocOutEditChild.BackColor = System.Drawing.SystemColors.Control
        Me.btnLocOutEditChild.ComboEditBackColor = System.Drawing.Color.Empty
        Me.btnLocOutEditChild.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLocOutEditChild.Image = CType(resources.GetObject("btnLocOutEditChild.Image"), System.Drawing.Image)
        Me.btnLocOutEditChild.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnLocOutEditChild.IsMouseDown = False
        Me.btnLocOutEditChild.Name = "btnLocOutEditChild"
        Me.btnLocOutEditChild.PreferredWidth = 22
        Me.btnLocOutEditChild.TabIndex = 1
        Me.btnLocOutEditChild.UseVisualStyleBackColor = False
        '
        'alblTxtFileOut
        '
        Me.alblTxtFileOut.DX = -27
        Me.alblTxtFileOut.DY = 3
        Me.alblTxtFileOut.LabeledControl = Me.txtFileOut
        Me.alblTxtFileOut.Location = New System.Drawing.Point(45, 43)
        Me.alblTxtFileOut.Name = "alblTxtFileOut"
        Me.alblTxtFileOut.Size = New System.Drawing.Size(23, 14)
        Me.alblTxtFileOut.TabIndex = 23
        Me.alblTxtFileOut.Text = "File"
        Me.alblTxtFileOut.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFileOut
        '
        Me.txtFileOut.BackColor = System.Drawing.Color.White
        Me.txtFileOut.Location = New System.Drawing.Point(72, 40)
        Me.txtFileOut.Name = "txtFileOut"
        Me.txtFileOut.Size = New System.Drawing.Size(224, 20)
        Me.txtFileOut.TabIndex = 5
        '
        'alblOutLoc
        '
        Me.alblOutLoc.DX = 0
        Me.alblOutLoc.DY = 0
        Me.alblOutLoc.Location = New System.Drawing.Point(21, 19)
        Me.alblOutLoc.Name = "alblOutLoc"
        Me.alblOutLoc.Size = New System.Drawing.Size(48, 14)
        Me.alblOutLoc.TabIndex = 2
        Me.alblOutLoc.Text = "Location"
        Me.alblOutLoc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpDBMainDatabase
        '
        Me.grpDBMainDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.grpDBMainDatabase.Controls.Add(Me.lblWinPstPrefixMsg)
        Me.grpDBMainDatabase.Controls.Add(Me.lblWinPstPrefix)
        Me.grpDBMainDatabase.Controls.Add(Me.txtPrefix)
        Me.grpDBMainDatabase.Controls.Add(Me.lblWinPstDatabase)
        Me.grpDBMainDatabase.Controls.Add(Me.tbxNbrScenarios)
        Me.grpDBMainDatabase.Controls.Add(Me.Label1)
        Me.grpDBMainDatabase.Controls.Add(Me.btnFind30)
        Me.grpDBMainDatabase.Controls.Add(Me.btnDBMainEdit)
        Me.grpDBMainDatabase.Controls.Add(Me.tbxDBMainDatabaseDate)
        Me.grpDBMainDatabase.Controls.Add(Me.tbxDBMainDatabaseSize)
        Me.grpDBMainDatabase.Controls.Add(Me.lblWinPstDatabaseDate)
        Me.grpDBMainDatabase.Controls.Add(Me.lblWinPstDatabaseSize)
        Me.grpDBMainDatabase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpDBMainDatabase.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDBMainDatabase.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpDBMainDatabase.Location = New System.Drawing.Point(10, 164)
        Me.grpDBMainDatabase.Name = "grpDBMainDatabase"
        Me.grpDBMainDatabase.Size = New System.Drawing.Size(472, 109)
        Me.grpDBMainDatabase.TabIndex = 4
        Me.grpDBMainDatabase.TabStop = False
        Me.grpDBMainDatabase.Text = "Import from Main database file"
        '
        'lblWinPstPrefixMsg
        '
        Me.lblWinPstPrefixMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWinPstPrefixMsg.ForeColor = System.Drawing.Color.Black
        Me.lblWinPstPrefixMsg.Location = New System.Drawing.Point(195, 39)
        Me.lblWinPstPrefixMsg.Name = "lblWinPstPrefixMsg"
        Me.lblWinPstPrefixMsg.Size = New System.Drawing.Size(200, 16)
        Me.lblWinPstPrefixMsg.TabIndex = 27
        Me.lblWinPstPrefixMsg.Text = "(Optional prefix for JobName)"
        Me.lblWinPstPrefixMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWinPstPrefix
        '
        Me.lblWinPstPrefix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWinPstPrefix.ForeColor = System.Drawing.Color.Black
        Me.lblWinPstPrefix.Location = New System.Drawing.Point(7, 39)
        Me.lblWinPstPrefix.Name = "lblWinPstPrefix"
        Me.lblWinPstPrefix.Size = New System.Drawing.Size(53, 16)
        Me.lblWinPstPrefix.TabIndex = 26
        Me.lblWinPstPrefix.Text = "Prefix"
        Me.lblWinPstPrefix.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrefix
        '
        Me.txtPrefix.BackColor = System.Drawing.Color.White
        Me.txtPrefix.Location = New System.Drawing.Point(63, 38)
        Me.txtPrefix.Name = "txtPrefix"
        Me.txtPrefix.Size = New System.Drawing.Size(123, 20)
        Me.txtPrefix.TabIndex = 25
        '
        'lblWinPstDatabase
        '
        Me.lblWinPstDatabase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWinPstDatabase.ForeColor = System.Drawing.Color.Black
        Me.lblWinPstDatabase.Location = New System.Drawing.Point(8, 17)
        Me.lblWinPstDatabase.Name = "lblWinPstDatabase"
        Me.lblWinPstDatabase.Size = New System.Drawing.Size(53, 16)
        Me.lblWinPstDatabase.TabIndex = 24
        Me.lblWinPstDatabase.Text = "Database"
        Me.lblWinPstDatabase.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxNbrScenarios
        '
        Me.tbxNbrScenarios.BackColor = System.Drawing.SystemColors.Info
        Me.tbxNbrScenarios.Location = New System.Drawing.Point(412, 60)
        Me.tbxNbrScenarios.Name = "tbxNbrScenarios"
        Me.tbxNbrScenarios.ReadOnly = True
        Me.tbxNbrScenarios.Size = New System.Drawing.Size(34, 20)
        Me.tbxNbrScenarios.TabIndex = 23
        Me.tbxNbrScenarios.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(342, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 16)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "# Scenarios"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFind30
        '
        Me.btnFind30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFind30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFind30.Location = New System.Drawing.Point(16, 82)
        Me.btnFind30.Name = "btnFind30"
        Me.btnFind30.Size = New System.Drawing.Size(125, 23)
        Me.btnFind30.TabIndex = 21
        Me.btnFind30.Text = "Find WIN-PST 3.0"
        Me.ToolTip1.SetToolTip(Me.btnFind30, "Click to find a WIN-PST 3.0 installation.")
        '
        'btnDBMainEdit
        '
        Me.btnDBMainEdit.Buttons.Add(Me.btnDBMainEditChild)
        Me.btnDBMainEdit.ButtonStyle = CType(4, Syncfusion.Windows.Forms.ButtonAppearance)
        Me.btnDBMainEdit.Controls.Add(Me.btnDBMainEditChild)
        Me.btnDBMainEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDBMainEdit.Location = New System.Drawing.Point(63, 15)
        Me.btnDBMainEdit.Name = "btnDBMainEdit"
        Me.btnDBMainEdit.SelectionLength = 0
        Me.btnDBMainEdit.SelectionStart = 0
        Me.btnDBMainEdit.Size = New System.Drawing.Size(386, 21)
        Me.btnDBMainEdit.TabIndex = 3
        Me.btnDBMainEdit.TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.btnDBMainEdit.TextBox.Location = New System.Drawing.Point(2, 4)
        Me.btnDBMainEdit.TextBox.Name = ""
        Me.btnDBMainEdit.TextBox.Size = New System.Drawing.Size(366, 13)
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
        'tbxDBMainDatabaseDate
        '
        Me.tbxDBMainDatabaseDate.BackColor = System.Drawing.SystemColors.Info
        Me.tbxDBMainDatabaseDate.Location = New System.Drawing.Point(186, 60)
        Me.tbxDBMainDatabaseDate.Name = "tbxDBMainDatabaseDate"
        Me.tbxDBMainDatabaseDate.ReadOnly = True
        Me.tbxDBMainDatabaseDate.Size = New System.Drawing.Size(136, 20)
        Me.tbxDBMainDatabaseDate.TabIndex = 19
        Me.tbxDBMainDatabaseDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbxDBMainDatabaseSize
        '
        Me.tbxDBMainDatabaseSize.BackColor = System.Drawing.SystemColors.Info
        Me.tbxDBMainDatabaseSize.Location = New System.Drawing.Point(36, 60)
        Me.tbxDBMainDatabaseSize.Name = "tbxDBMainDatabaseSize"
        Me.tbxDBMainDatabaseSize.ReadOnly = True
        Me.tbxDBMainDatabaseSize.Size = New System.Drawing.Size(60, 20)
        Me.tbxDBMainDatabaseSize.TabIndex = 18
        Me.tbxDBMainDatabaseSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblWinPstDatabaseDate
        '
        Me.lblWinPstDatabaseDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.lblWinPstDatabaseDate.ForeColor = System.Drawing.Color.Black
        Me.lblWinPstDatabaseDate.Location = New System.Drawing.Point(106, 60)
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
        Me.lblWinPstDatabaseSize.Location = New System.Drawing.Point(4, 60)
        Me.lblWinPstDatabaseSize.Name = "lblWinPstDatabaseSize"
        Me.lblWinPstDatabaseSize.Size = New System.Drawing.Size(32, 16)
        Me.lblWinPstDatabaseSize.TabIndex = 16
        Me.lblWinPstDatabaseSize.Text = "Size"
        Me.lblWinPstDatabaseSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.htmTop.Location = New System.Drawing.Point(0, 0)
        Me.htmTop.Name = "htmTop"
        Me.htmTop.ShowTitle = False
        Me.htmTop.Size = New System.Drawing.Size(492, 120)
        Me.htmTop.StartupDocument = ""
        Me.htmTop.StartupFolder = ""
        Me.htmTop.TabIndex = 0
        Me.htmTop.Text = "<html/>"
        '
        'grpAction
        '
        Me.grpAction.BackColor = System.Drawing.SystemColors.Control
        Me.grpAction.Controls.Add(Me.rbtnConvert)
        Me.grpAction.Controls.Add(Me.rbtnCreate)
        Me.grpAction.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.grpAction.Location = New System.Drawing.Point(10, 119)
        Me.grpAction.Name = "grpAction"
        Me.grpAction.Size = New System.Drawing.Size(472, 44)
        Me.grpAction.TabIndex = 3
        Me.grpAction.TabStop = False
        Me.grpAction.Text = "Activity"
        '
        'rbtnConvert
        '
        Me.rbtnConvert.BackColor = System.Drawing.Color.Aqua
        Me.rbtnConvert.BackgroundStyle = CType(1, Syncfusion.Windows.Forms.Tools.CheckBoxAdvBackStyle)
        Me.rbtnConvert.Border3DStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.rbtnConvert.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.rbtnConvert.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rbtnConvert.Checked = True
        Me.rbtnConvert.CheckedInt = 1
        Me.rbtnConvert.CheckedString = "Checked"
        Me.rbtnConvert.GradientEnd = System.Drawing.Color.Khaki
        Me.rbtnConvert.GradientStart = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbtnConvert.HotBorderColor = System.Drawing.Color.Empty
        Me.rbtnConvert.ImageCheckBoxSize = New System.Drawing.Size(13, 13)
        Me.rbtnConvert.Location = New System.Drawing.Point(16, 16)
        Me.rbtnConvert.Name = "rbtnConvert"
        Me.rbtnConvert.ShadowColor = System.Drawing.Color.Black
        Me.rbtnConvert.ShadowOffset = New System.Drawing.Point(2, 2)
        Me.rbtnConvert.Size = New System.Drawing.Size(216, 17)
        Me.rbtnConvert.StretchImage = False
        Me.rbtnConvert.TabIndex = 1
        Me.rbtnConvert.Text = "Import WIN-PST Scenario data"
        Me.rbtnConvert.TextContentAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.rbtnConvert.ThemesEnabled = False
        Me.rbtnConvert.UncheckedInt = 0
        Me.rbtnConvert.UncheckedString = "Unchecked"
        '
        'rbtnCreate
        '
        Me.rbtnCreate.BackColor = System.Drawing.Color.Aqua
        Me.rbtnCreate.BackgroundStyle = CType(1, Syncfusion.Windows.Forms.Tools.CheckBoxAdvBackStyle)
        Me.rbtnCreate.Border3DStyle = System.Windows.Forms.Border3DStyle.RaisedOuter
        Me.rbtnCreate.BorderColor = System.Drawing.SystemColors.HotTrack
        Me.rbtnCreate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rbtnCreate.Checked = False
        Me.rbtnCreate.CheckedInt = 1
        Me.rbtnCreate.CheckedString = "Checked"
        Me.rbtnCreate.GradientEnd = System.Drawing.Color.Khaki
        Me.rbtnCreate.GradientStart = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rbtnCreate.HotBorderColor = System.Drawing.Color.Empty
        Me.rbtnCreate.ImageCheckBoxSize = New System.Drawing.Size(13, 13)
        Me.rbtnCreate.Location = New System.Drawing.Point(240, 16)
        Me.rbtnCreate.Name = "rbtnCreate"
        Me.rbtnCreate.ShadowColor = System.Drawing.Color.Black
        Me.rbtnCreate.ShadowOffset = New System.Drawing.Point(2, 2)
        Me.rbtnCreate.Size = New System.Drawing.Size(216, 17)
        Me.rbtnCreate.StretchImage = False
        Me.rbtnCreate.TabIndex = 2
        Me.rbtnCreate.Text = "Create a new 3.1 Main database"
        Me.rbtnCreate.TextContentAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.rbtnCreate.ThemesEnabled = False
        Me.rbtnCreate.UncheckedInt = 0
        Me.rbtnCreate.UncheckedString = "Unchecked"
        '
        'pnlBottom
        '
        Me.pnlBottom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBottom.Controls.Add(Me.btnHelp)
        Me.pnlBottom.Controls.Add(Me.btnClose)
        Me.pnlBottom.Controls.Add(Me.cboStartScreen)
        Me.pnlBottom.Controls.Add(Me.btnProceed)
        Me.pnlBottom.Location = New System.Drawing.Point(0, 344)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(492, 30)
        Me.pnlBottom.TabIndex = 22
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Location = New System.Drawing.Point(11, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(64, 23)
        Me.btnHelp.TabIndex = 21
        Me.btnHelp.Text = "Help"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(429, 5)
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
        Me.btnProceed.Location = New System.Drawing.Point(356, 5)
        Me.btnProceed.Name = "btnProceed"
        Me.btnProceed.Size = New System.Drawing.Size(64, 23)
        Me.btnProceed.TabIndex = 6
        Me.btnProceed.Text = "Proceed"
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
        Me.StatusBarAdv1.Location = New System.Drawing.Point(0, 373)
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
        'ProgressBarAdv1
        '
        Me.ProgressBarAdv1.BackGradientEndColor = System.Drawing.Color.White
        Me.ProgressBarAdv1.BackGradientStartColor = System.Drawing.Color.LightGray
        Me.ProgressBarAdv1.BackMultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.ProgressBarAdv1.BackSegments = False
        Me.ProgressBarAdv1.BackTubeEndColor = System.Drawing.Color.White
        Me.ProgressBarAdv1.BackTubeStartColor = System.Drawing.Color.LightGray
        Me.ProgressBarAdv1.BorderColor = System.Drawing.Color.Black
        Me.ProgressBarAdv1.CustomWaitingRender = False
        Me.ProgressBarAdv1.FontColor = System.Drawing.Color.White
        Me.ProgressBarAdv1.ForegroundImage = Nothing
        Me.ProgressBarAdv1.GradientEndColor = System.Drawing.Color.Lime
        Me.ProgressBarAdv1.GradientStartColor = System.Drawing.Color.Red
        Me.ProgressBarAdv1.Location = New System.Drawing.Point(114, 347)
        Me.ProgressBarAdv1.MultipleColors = New System.Drawing.Color() {System.Drawing.Color.Empty}
        Me.ProgressBarAdv1.Name = "ProgressBarAdv1"
        Me.ProgressBarAdv1.SegmentWidth = 12
        Me.ProgressBarAdv1.Size = New System.Drawing.Size(232, 23)
        Me.ProgressBarAdv1.TabIndex = 26
        Me.ProgressBarAdv1.ThemesEnabled = False
        Me.ProgressBarAdv1.TubeEndColor = System.Drawing.Color.Black
        Me.ProgressBarAdv1.TubeStartColor = System.Drawing.Color.Red
        Me.ProgressBarAdv1.WaitingGradientWidth = 400
        '
        'FolderBrowser1
        '
        Me.FolderBrowser1.Description = "Create 3.1 Database Folder"
        Me.FolderBrowser1.StartLocation = Syncfusion.Windows.Forms.FolderBrowserFolder.Desktop
        Me.FolderBrowser1.Style = CType((((Syncfusion.Windows.Forms.FolderBrowserStyles.RestrictToFilesystem Or Syncfusion.Windows.Forms.FolderBrowserStyles.ShowTextBox) _
                    Or Syncfusion.Windows.Forms.FolderBrowserStyles.NewDialogStyle) _
                    Or Syncfusion.Windows.Forms.FolderBrowserStyles.BrowseForComputer), Syncfusion.Windows.Forms.FolderBrowserStyles)
        '
        'frmConvertDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(492, 403)
        Me.Controls.Add(Me.ProgressBarAdv1)
        Me.Controls.Add(Me.StatusBarAdv1)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlBottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConvertDatabase"
        Me.Text = "Database Utility"
        Me.pnlTop.ResumeLayout(False)
        Me.grpDBOutDatabase.ResumeLayout(False)
        Me.grpDBOutDatabase.PerformLayout()
        CType(Me.btnLocOutEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnLocOutEdit.ResumeLayout(False)
        Me.grpDBMainDatabase.ResumeLayout(False)
        Me.grpDBMainDatabase.PerformLayout()
        CType(Me.btnDBMainEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.btnDBMainEdit.ResumeLayout(False)
        CType(Me.htmTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAction.ResumeLayout(False)
        CType(Me.rbtnConvert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbtnCreate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.StatusBarAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusBarAdv1.ResumeLayout(False)
        CType(Me.stbLblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stbPnlStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbxNbrScenarios As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWinPstDatabase As System.Windows.Forms.Label
    Friend WithEvents txtPrefix As System.Windows.Forms.TextBox
    Friend WithEvents lblWinPstPrefixMsg As System.Windows.Forms.Label
    Friend WithEvents lblWinPstPrefix As System.Windows.Forms.Label
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cboStartScreen As System.Windows.Forms.ComboBox
    Friend WithEvents StatusBarAdv1 As Syncfusion.Windows.Forms.Tools.StatusBarAdv
    Friend WithEvents ProgressBarAdv1 As Syncfusion.Windows.Forms.Tools.ProgressBarAdv
    Friend WithEvents stbPnlStatus As Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
    Friend WithEvents stbLblStatus As Syncfusion.Windows.Forms.Tools.StatusBarAdvPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnProceed As System.Windows.Forms.Button
    Friend WithEvents htmTop As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents grpAction As System.Windows.Forms.GroupBox
    Friend WithEvents grpDBMainDatabase As System.Windows.Forms.GroupBox
    Public WithEvents btnDBMainEdit As Syncfusion.Windows.Forms.Tools.ButtonEdit
    Public WithEvents btnDBMainEditChild As Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
    Friend WithEvents tbxDBMainDatabaseDate As System.Windows.Forms.TextBox
    Friend WithEvents tbxDBMainDatabaseSize As System.Windows.Forms.TextBox
    Friend WithEvents lblWinPstDatabaseDate As System.Windows.Forms.Label
    Friend WithEvents lblWinPstDatabaseSize As System.Windows.Forms.Label
    Friend WithEvents grpDBOutDatabase As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnConvert As Syncfusion.Windows.Forms.Tools.RadioButtonAdv
    Friend WithEvents rbtnCreate As Syncfusion.Windows.Forms.Tools.RadioButtonAdv
    Friend WithEvents alblOutLoc As Syncfusion.Windows.Forms.Tools.AutoLabel
    Friend WithEvents txtFileOut As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowser1 As Syncfusion.Windows.Forms.FolderBrowser
    Friend WithEvents btnLocOutEdit As Syncfusion.Windows.Forms.Tools.ButtonEdit
    Friend WithEvents btnLocOutEditChild As Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
    Friend WithEvents btnFind30 As System.Windows.Forms.Button
    Friend WithEvents alblTxtFileOut As Syncfusion.Windows.Forms.Tools.AutoLabel

End Class
