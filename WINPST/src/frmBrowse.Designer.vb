Partial Class frmBrowse
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents rdoBee As System.Windows.Forms.RadioButton
    Friend WithEvents grpBeeSort As System.Windows.Forms.GroupBox
    Friend WithEvents cboBeeSort As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoFish As System.Windows.Forms.RadioButton
    Friend WithEvents rdoHuman As System.Windows.Forms.RadioButton
    Friend WithEvents DataView1 As System.Data.DataView
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents grpFilterAI As System.Windows.Forms.GroupBox
    Friend WithEvents cboFind As System.Windows.Forms.ComboBox
    Friend WithEvents txtContains As System.Windows.Forms.TextBox
    Friend WithEvents rdoBeginsWith As System.Windows.Forms.RadioButton
    Friend WithEvents rdoContains As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBrowse))
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rdoBee = New System.Windows.Forms.RadioButton
        Me.rdoHuman = New System.Windows.Forms.RadioButton
        Me.rdoFish = New System.Windows.Forms.RadioButton
        Me.DataView1 = New System.Data.DataView
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
        Me.grpFilterAI = New System.Windows.Forms.GroupBox
        Me.rdoBeginsWith = New System.Windows.Forms.RadioButton
        Me.rdoContains = New System.Windows.Forms.RadioButton
        Me.cboFind = New System.Windows.Forms.ComboBox
        Me.txtContains = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.grpBeeSort = New System.Windows.Forms.GroupBox
        Me.cboBeeSort = New System.Windows.Forms.ComboBox
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFilterAI.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBeeSort.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Location = New System.Drawing.Point(572, 308)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rdoBee)
        Me.GroupBox1.Controls.Add(Me.rdoHuman)
        Me.GroupBox1.Controls.Add(Me.rdoFish)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 249)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 45)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Toxicity Type:"
        '
        'rdoBee
        '
        Me.rdoBee.Checked = True
        Me.rdoBee.Location = New System.Drawing.Point(124, 20)
        Me.rdoBee.Name = "rdoBee"
        Me.rdoBee.Size = New System.Drawing.Size(47, 16)
        Me.rdoBee.TabIndex = 2
        Me.rdoBee.TabStop = True
        Me.rdoBee.Text = "Bee"
        '
        'rdoHuman
        '
        Me.rdoHuman.Location = New System.Drawing.Point(58, 20)
        Me.rdoHuman.Name = "rdoHuman"
        Me.rdoHuman.Size = New System.Drawing.Size(62, 16)
        Me.rdoHuman.TabIndex = 1
        Me.rdoHuman.Text = "Human"
        '
        'rdoFish
        '
        Me.rdoFish.Checked = True
        Me.rdoFish.Location = New System.Drawing.Point(6, 20)
        Me.rdoFish.Name = "rdoFish"
        Me.rdoFish.Size = New System.Drawing.Size(47, 16)
        Me.rdoFish.TabIndex = 0
        Me.rdoFish.TabStop = True
        Me.rdoFish.Text = "Fish"
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = resources.GetString("OleDbConnection1.ConnectionString")
        '
        'grpFilterAI
        '
        Me.grpFilterAI.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFilterAI.Controls.Add(Me.rdoBeginsWith)
        Me.grpFilterAI.Controls.Add(Me.rdoContains)
        Me.grpFilterAI.Controls.Add(Me.cboFind)
        Me.grpFilterAI.Controls.Add(Me.txtContains)
        Me.grpFilterAI.Location = New System.Drawing.Point(203, 249)
        Me.grpFilterAI.Name = "grpFilterAI"
        Me.grpFilterAI.Size = New System.Drawing.Size(448, 45)
        Me.grpFilterAI.TabIndex = 13
        Me.grpFilterAI.TabStop = False
        Me.grpFilterAI.Text = "Show Records Where:"
        '
        'rdoBeginsWith
        '
        Me.rdoBeginsWith.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoBeginsWith.Checked = True
        Me.rdoBeginsWith.Location = New System.Drawing.Point(207, 19)
        Me.rdoBeginsWith.Name = "rdoBeginsWith"
        Me.rdoBeginsWith.Size = New System.Drawing.Size(88, 16)
        Me.rdoBeginsWith.TabIndex = 12
        Me.rdoBeginsWith.TabStop = True
        Me.rdoBeginsWith.Text = "Begins With"
        '
        'rdoContains
        '
        Me.rdoContains.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rdoContains.Location = New System.Drawing.Point(128, 19)
        Me.rdoContains.Name = "rdoContains"
        Me.rdoContains.Size = New System.Drawing.Size(76, 16)
        Me.rdoContains.TabIndex = 11
        Me.rdoContains.Text = "Contains"
        '
        'cboFind
        '
        Me.cboFind.Items.AddRange(New Object() {"CHEMICAL", "PC_CODE", "CHEM_ID"})
        Me.cboFind.Location = New System.Drawing.Point(11, 16)
        Me.cboFind.Name = "cboFind"
        Me.cboFind.Size = New System.Drawing.Size(104, 21)
        Me.cboFind.TabIndex = 7
        Me.cboFind.Text = "CHEMICAL"
        '
        'txtContains
        '
        Me.txtContains.Location = New System.Drawing.Point(312, 16)
        Me.txtContains.Name = "txtContains"
        Me.txtContains.Size = New System.Drawing.Size(128, 20)
        Me.txtContains.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(11, 8)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersWidth = 35
        Me.DataGridView1.Size = New System.Drawing.Size(637, 240)
        Me.DataGridView1.TabIndex = 14
        '
        'grpBeeSort
        '
        Me.grpBeeSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpBeeSort.Controls.Add(Me.cboBeeSort)
        Me.grpBeeSort.Location = New System.Drawing.Point(11, 294)
        Me.grpBeeSort.Name = "grpBeeSort"
        Me.grpBeeSort.Size = New System.Drawing.Size(154, 40)
        Me.grpBeeSort.TabIndex = 15
        Me.grpBeeSort.TabStop = False
        Me.grpBeeSort.Text = "Sort:"
        '
        'cboBeeSort
        '
        Me.cboBeeSort.Items.AddRange(New Object() {"CHEMICAL", "TOXICITY"})
        Me.cboBeeSort.Location = New System.Drawing.Point(11, 15)
        Me.cboBeeSort.Name = "cboBeeSort"
        Me.cboBeeSort.Size = New System.Drawing.Size(104, 21)
        Me.cboBeeSort.TabIndex = 8
        Me.cboBeeSort.Text = "CHEMICAL"
        '
        'frmBrowse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(656, 334)
        Me.Controls.Add(Me.grpBeeSort)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.grpFilterAI)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBrowse"
        Me.Text = "Browse Toxicity"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFilterAI.ResumeLayout(False)
        Me.grpFilterAI.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBeeSort.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
