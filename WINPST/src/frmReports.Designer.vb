<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpReports = New System.Windows.Forms.GroupBox
        Me.lstReports = New System.Windows.Forms.CheckedListBox
        Me.grpChoices = New System.Windows.Forms.GroupBox
        Me.chkRatings = New System.Windows.Forms.CheckBox
        Me.chkProperties = New System.Windows.Forms.CheckBox
        Me.chkManagement = New System.Windows.Forms.CheckBox
        Me.chkFish = New System.Windows.Forms.CheckBox
        Me.chkHuman = New System.Windows.Forms.CheckBox
        Me.chkPCCode = New System.Windows.Forms.CheckBox
        Me.chkCasNo = New System.Windows.Forms.CheckBox
        Me.chkRegNo = New System.Windows.Forms.CheckBox
        Me.chkUserData = New System.Windows.Forms.CheckBox
        Me.lblTract = New System.Windows.Forms.Label
        Me.txtTract = New System.Windows.Forms.TextBox
        Me.lblFieldOffice = New System.Windows.Forms.Label
        Me.txtFieldOffice = New System.Windows.Forms.TextBox
        Me.lblCooperator = New System.Windows.Forms.Label
        Me.txtCooperator = New System.Windows.Forms.TextBox
        Me.grpExports = New System.Windows.Forms.GroupBox
        Me.rdoText = New System.Windows.Forms.RadioButton
        Me.rdoExcel = New System.Windows.Forms.RadioButton
        Me.rdoBoth = New System.Windows.Forms.RadioButton
        Me.chkExpPesticides = New System.Windows.Forms.CheckBox
        Me.chkExpSoils = New System.Windows.Forms.CheckBox
        Me.chkExpInteractions = New System.Windows.Forms.CheckBox
        Me.lblExportFolder = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.grpReports.SuspendLayout()
        Me.grpChoices.SuspendLayout()
        Me.grpExports.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpReports
        '
        Me.grpReports.Controls.Add(Me.lstReports)
        Me.grpReports.Controls.Add(Me.grpChoices)
        Me.grpReports.Controls.Add(Me.chkUserData)
        Me.grpReports.Controls.Add(Me.lblTract)
        Me.grpReports.Controls.Add(Me.txtTract)
        Me.grpReports.Controls.Add(Me.lblFieldOffice)
        Me.grpReports.Controls.Add(Me.txtFieldOffice)
        Me.grpReports.Controls.Add(Me.lblCooperator)
        Me.grpReports.Controls.Add(Me.txtCooperator)
        Me.grpReports.Location = New System.Drawing.Point(8, 8)
        Me.grpReports.Name = "grpReports"
        Me.grpReports.Size = New System.Drawing.Size(464, 232)
        Me.grpReports.TabIndex = 0
        Me.grpReports.TabStop = False
        Me.grpReports.Text = "Reports to show"
        '
        'lstReports
        '
        Me.lstReports.CheckOnClick = True
        Me.lstReports.Items.AddRange(New Object() {"Pesticides", "Pesticides and Soils", "Interactions", "ILPHR"})
        Me.lstReports.Location = New System.Drawing.Point(16, 24)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(160, 124)
        Me.lstReports.TabIndex = 0
        '
        'grpChoices
        '
        Me.grpChoices.Controls.Add(Me.chkRatings)
        Me.grpChoices.Controls.Add(Me.chkProperties)
        Me.grpChoices.Controls.Add(Me.chkManagement)
        Me.grpChoices.Controls.Add(Me.chkFish)
        Me.grpChoices.Controls.Add(Me.chkHuman)
        Me.grpChoices.Controls.Add(Me.chkPCCode)
        Me.grpChoices.Controls.Add(Me.chkCasNo)
        Me.grpChoices.Controls.Add(Me.chkRegNo)
        Me.grpChoices.Location = New System.Drawing.Point(192, 16)
        Me.grpChoices.Name = "grpChoices"
        Me.grpChoices.Size = New System.Drawing.Size(256, 132)
        Me.grpChoices.TabIndex = 1
        Me.grpChoices.TabStop = False
        Me.grpChoices.Text = "Show"
        '
        'chkRatings
        '
        Me.chkRatings.Location = New System.Drawing.Point(12, 20)
        Me.chkRatings.Name = "chkRatings"
        Me.chkRatings.Size = New System.Drawing.Size(112, 24)
        Me.chkRatings.TabIndex = 0
        Me.chkRatings.Text = "Ratings"
        '
        'chkProperties
        '
        Me.chkProperties.Location = New System.Drawing.Point(12, 46)
        Me.chkProperties.Name = "chkProperties"
        Me.chkProperties.Size = New System.Drawing.Size(112, 24)
        Me.chkProperties.TabIndex = 1
        Me.chkProperties.Text = "Properties"
        '
        'chkManagement
        '
        Me.chkManagement.Location = New System.Drawing.Point(12, 72)
        Me.chkManagement.Name = "chkManagement"
        Me.chkManagement.Size = New System.Drawing.Size(112, 24)
        Me.chkManagement.TabIndex = 2
        Me.chkManagement.Text = "Management"
        '
        'chkFish
        '
        Me.chkFish.Location = New System.Drawing.Point(12, 98)
        Me.chkFish.Name = "chkFish"
        Me.chkFish.Size = New System.Drawing.Size(112, 24)
        Me.chkFish.TabIndex = 3
        Me.chkFish.Text = "Fish toxicity"
        '
        'chkHuman
        '
        Me.chkHuman.Location = New System.Drawing.Point(132, 20)
        Me.chkHuman.Name = "chkHuman"
        Me.chkHuman.Size = New System.Drawing.Size(112, 24)
        Me.chkHuman.TabIndex = 4
        Me.chkHuman.Text = "Human toxicity"
        '
        'chkPCCode
        '
        Me.chkPCCode.Location = New System.Drawing.Point(132, 46)
        Me.chkPCCode.Name = "chkPCCode"
        Me.chkPCCode.Size = New System.Drawing.Size(112, 24)
        Me.chkPCCode.TabIndex = 5
        Me.chkPCCode.Text = "PC Code"
        '
        'chkCasNo
        '
        Me.chkCasNo.Location = New System.Drawing.Point(132, 72)
        Me.chkCasNo.Name = "chkCasNo"
        Me.chkCasNo.Size = New System.Drawing.Size(112, 24)
        Me.chkCasNo.TabIndex = 6
        Me.chkCasNo.Text = "CAS No"
        '
        'chkRegNo
        '
        Me.chkRegNo.Location = New System.Drawing.Point(132, 98)
        Me.chkRegNo.Name = "chkRegNo"
        Me.chkRegNo.Size = New System.Drawing.Size(112, 24)
        Me.chkRegNo.TabIndex = 7
        Me.chkRegNo.Text = "EPA Reg No"
        '
        'chkUserData
        '
        Me.chkUserData.Location = New System.Drawing.Point(16, 160)
        Me.chkUserData.Name = "chkUserData"
        Me.chkUserData.Size = New System.Drawing.Size(160, 24)
        Me.chkUserData.TabIndex = 2
        Me.chkUserData.Text = "Show user data"
        '
        'lblTract
        '
        Me.lblTract.Location = New System.Drawing.Point(192, 164)
        Me.lblTract.Name = "lblTract"
        Me.lblTract.Size = New System.Drawing.Size(72, 20)
        Me.lblTract.TabIndex = 3
        Me.lblTract.Text = "Tract"
        '
        'txtTract
        '
        Me.txtTract.Location = New System.Drawing.Point(272, 160)
        Me.txtTract.Name = "txtTract"
        Me.txtTract.Size = New System.Drawing.Size(176, 20)
        Me.txtTract.TabIndex = 4
        '
        'lblFieldOffice
        '
        Me.lblFieldOffice.Location = New System.Drawing.Point(192, 186)
        Me.lblFieldOffice.Name = "lblFieldOffice"
        Me.lblFieldOffice.Size = New System.Drawing.Size(72, 20)
        Me.lblFieldOffice.TabIndex = 5
        Me.lblFieldOffice.Text = "Field Office"
        '
        'txtFieldOffice
        '
        Me.txtFieldOffice.Location = New System.Drawing.Point(272, 182)
        Me.txtFieldOffice.Name = "txtFieldOffice"
        Me.txtFieldOffice.Size = New System.Drawing.Size(176, 20)
        Me.txtFieldOffice.TabIndex = 6
        '
        'lblCooperator
        '
        Me.lblCooperator.Location = New System.Drawing.Point(192, 208)
        Me.lblCooperator.Name = "lblCooperator"
        Me.lblCooperator.Size = New System.Drawing.Size(72, 20)
        Me.lblCooperator.TabIndex = 7
        Me.lblCooperator.Text = "Cooperator"
        '
        'txtCooperator
        '
        Me.txtCooperator.Location = New System.Drawing.Point(272, 204)
        Me.txtCooperator.Name = "txtCooperator"
        Me.txtCooperator.Size = New System.Drawing.Size(176, 20)
        Me.txtCooperator.TabIndex = 8
        '
        'grpExports
        '
        Me.grpExports.Controls.Add(Me.rdoText)
        Me.grpExports.Controls.Add(Me.rdoExcel)
        Me.grpExports.Controls.Add(Me.rdoBoth)
        Me.grpExports.Controls.Add(Me.chkExpPesticides)
        Me.grpExports.Controls.Add(Me.chkExpSoils)
        Me.grpExports.Controls.Add(Me.chkExpInteractions)
        Me.grpExports.Controls.Add(Me.lblExportFolder)
        Me.grpExports.Location = New System.Drawing.Point(8, 248)
        Me.grpExports.Name = "grpExports"
        Me.grpExports.Size = New System.Drawing.Size(464, 104)
        Me.grpExports.TabIndex = 1
        Me.grpExports.TabStop = False
        Me.grpExports.Text = "Exports to write"
        '
        'rdoText
        '
        Me.rdoText.Location = New System.Drawing.Point(16, 20)
        Me.rdoText.Name = "rdoText"
        Me.rdoText.Size = New System.Drawing.Size(96, 24)
        Me.rdoText.TabIndex = 0
        Me.rdoText.Text = "Text"
        '
        'rdoExcel
        '
        Me.rdoExcel.Location = New System.Drawing.Point(16, 44)
        Me.rdoExcel.Name = "rdoExcel"
        Me.rdoExcel.Size = New System.Drawing.Size(96, 24)
        Me.rdoExcel.TabIndex = 1
        Me.rdoExcel.Text = "Excel"
        '
        'rdoBoth
        '
        Me.rdoBoth.Location = New System.Drawing.Point(16, 68)
        Me.rdoBoth.Name = "rdoBoth"
        Me.rdoBoth.Size = New System.Drawing.Size(96, 24)
        Me.rdoBoth.TabIndex = 2
        Me.rdoBoth.Text = "Both"
        '
        'chkExpPesticides
        '
        Me.chkExpPesticides.Location = New System.Drawing.Point(128, 20)
        Me.chkExpPesticides.Name = "chkExpPesticides"
        Me.chkExpPesticides.Size = New System.Drawing.Size(112, 24)
        Me.chkExpPesticides.TabIndex = 3
        Me.chkExpPesticides.Text = "Pesticides"
        '
        'chkExpSoils
        '
        Me.chkExpSoils.Location = New System.Drawing.Point(128, 44)
        Me.chkExpSoils.Name = "chkExpSoils"
        Me.chkExpSoils.Size = New System.Drawing.Size(112, 24)
        Me.chkExpSoils.TabIndex = 4
        Me.chkExpSoils.Text = "Soils"
        '
        'chkExpInteractions
        '
        Me.chkExpInteractions.Location = New System.Drawing.Point(128, 68)
        Me.chkExpInteractions.Name = "chkExpInteractions"
        Me.chkExpInteractions.Size = New System.Drawing.Size(112, 24)
        Me.chkExpInteractions.TabIndex = 5
        Me.chkExpInteractions.Text = "Interactions"
        '
        'lblExportFolder
        '
        Me.lblExportFolder.Location = New System.Drawing.Point(256, 24)
        Me.lblExportFolder.Name = "lblExportFolder"
        Me.lblExportFolder.Size = New System.Drawing.Size(192, 68)
        Me.lblExportFolder.TabIndex = 6
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(316, 360)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(397, 360)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'frmReports
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(480, 392)
        Me.Controls.Add(Me.grpReports)
        Me.Controls.Add(Me.grpExports)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReports"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reports and Exports"
        Me.grpReports.ResumeLayout(False)
        Me.grpReports.PerformLayout()
        Me.grpChoices.ResumeLayout(False)
        Me.grpExports.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpReports As System.Windows.Forms.GroupBox
    Friend WithEvents lstReports As System.Windows.Forms.CheckedListBox
    Friend WithEvents grpChoices As System.Windows.Forms.GroupBox
    Friend WithEvents chkRatings As System.Windows.Forms.CheckBox
    Friend WithEvents chkProperties As System.Windows.Forms.CheckBox
    Friend WithEvents chkManagement As System.Windows.Forms.CheckBox
    Friend WithEvents chkFish As System.Windows.Forms.CheckBox
    Friend WithEvents chkHuman As System.Windows.Forms.CheckBox
    Friend WithEvents chkPCCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkCasNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegNo As System.Windows.Forms.CheckBox
    Friend WithEvents chkUserData As System.Windows.Forms.CheckBox
    Friend WithEvents lblTract As System.Windows.Forms.Label
    Friend WithEvents txtTract As System.Windows.Forms.TextBox
    Friend WithEvents lblFieldOffice As System.Windows.Forms.Label
    Friend WithEvents txtFieldOffice As System.Windows.Forms.TextBox
    Friend WithEvents lblCooperator As System.Windows.Forms.Label
    Friend WithEvents txtCooperator As System.Windows.Forms.TextBox
    Friend WithEvents grpExports As System.Windows.Forms.GroupBox
    Friend WithEvents rdoText As System.Windows.Forms.RadioButton
    Friend WithEvents rdoExcel As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBoth As System.Windows.Forms.RadioButton
    Friend WithEvents chkExpPesticides As System.Windows.Forms.CheckBox
    Friend WithEvents chkExpSoils As System.Windows.Forms.CheckBox
    Friend WithEvents chkExpInteractions As System.Windows.Forms.CheckBox
    Friend WithEvents lblExportFolder As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
