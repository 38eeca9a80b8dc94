<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dfrmScenario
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

    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblGroup As System.Windows.Forms.Label
    Friend WithEvents editCategory As System.Windows.Forms.TextBox
    Friend WithEvents editGroup As System.Windows.Forms.TextBox
    Friend WithEvents lblJobName As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents editType As System.Windows.Forms.TextBox
    Friend WithEvents btnNavFirst As System.Windows.Forms.Button
    Friend WithEvents btnNavPrev As System.Windows.Forms.Button
    Friend WithEvents lblNavLocation As System.Windows.Forms.Label
    Friend WithEvents btnNavNext As System.Windows.Forms.Button
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents editScenario As System.Windows.Forms.TextBox
    Friend WithEvents adpSavedJob As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents objdsSavedJob As WINPST.DsSavedJob

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dfrmScenario))
        Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.lblGroup = New System.Windows.Forms.Label()
        Me.editCategory = New System.Windows.Forms.TextBox()
        Me.objdsSavedJob = New WINPST.DsSavedJob()
        Me.editGroup = New System.Windows.Forms.TextBox()
        Me.lblJobName = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.editScenario = New System.Windows.Forms.TextBox()
        Me.editType = New System.Windows.Forms.TextBox()
        Me.btnNavFirst = New System.Windows.Forms.Button()
        Me.btnNavPrev = New System.Windows.Forms.Button()
        Me.lblNavLocation = New System.Windows.Forms.Label()
        Me.btnNavNext = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.adpSavedJob = New System.Data.OleDb.OleDbDataAdapter()
        Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand()
        Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand()
        CType(Me.objdsSavedJob, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OleDbConnection1
        '
        Me.OleDbConnection1.ConnectionString = resources.GetString("OleDbConnection1.ConnectionString")
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(48, 200)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 23)
        Me.btnUpdate.TabIndex = 7
        Me.btnUpdate.Text = "&OK"
        '
        'lblCategory
        '
        Me.lblCategory.Location = New System.Drawing.Point(64, 56)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(100, 23)
        Me.lblCategory.TabIndex = 2
        Me.lblCategory.Text = "Category 1"
        '
        'lblGroup
        '
        Me.lblGroup.Location = New System.Drawing.Point(64, 88)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.Size = New System.Drawing.Size(100, 23)
        Me.lblGroup.TabIndex = 3
        Me.lblGroup.Text = "Category 2"
        '
        'editCategory
        '
        Me.editCategory.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objdsSavedJob, "JobSafe.Category 1", True))
        Me.editCategory.Location = New System.Drawing.Point(176, 56)
        Me.editCategory.Name = "editCategory"
        Me.editCategory.Size = New System.Drawing.Size(100, 20)
        Me.editCategory.TabIndex = 1
        '
        'objdsSavedJob
        '
        Me.objdsSavedJob.DataSetName = "dsUpdateSavedJob"
        Me.objdsSavedJob.Locale = New System.Globalization.CultureInfo("en-US")
        Me.objdsSavedJob.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'editGroup
        '
        Me.editGroup.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objdsSavedJob, "JobSafe.Category 2", True))
        Me.editGroup.Location = New System.Drawing.Point(176, 88)
        Me.editGroup.Name = "editGroup"
        Me.editGroup.Size = New System.Drawing.Size(100, 20)
        Me.editGroup.TabIndex = 2
        '
        'lblJobName
        '
        Me.lblJobName.Location = New System.Drawing.Point(64, 24)
        Me.lblJobName.Name = "lblJobName"
        Me.lblJobName.Size = New System.Drawing.Size(100, 23)
        Me.lblJobName.TabIndex = 6
        Me.lblJobName.Text = "JobName"
        '
        'lblType
        '
        Me.lblType.Location = New System.Drawing.Point(64, 120)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(100, 23)
        Me.lblType.TabIndex = 7
        Me.lblType.Text = "Category 3"
        '
        'editScenario
        '
        Me.editScenario.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objdsSavedJob, "JobSafe.JobName", True))
        Me.editScenario.Location = New System.Drawing.Point(176, 24)
        Me.editScenario.Name = "editScenario"
        Me.editScenario.Size = New System.Drawing.Size(100, 20)
        Me.editScenario.TabIndex = 0
        '
        'editType
        '
        Me.editType.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objdsSavedJob, "JobSafe.Category 3", True))
        Me.editType.Location = New System.Drawing.Point(176, 120)
        Me.editType.Name = "editType"
        Me.editType.Size = New System.Drawing.Size(100, 20)
        Me.editType.TabIndex = 3
        '
        'btnNavFirst
        '
        Me.btnNavFirst.Location = New System.Drawing.Point(56, 176)
        Me.btnNavFirst.Name = "btnNavFirst"
        Me.btnNavFirst.Size = New System.Drawing.Size(40, 23)
        Me.btnNavFirst.TabIndex = 8
        Me.btnNavFirst.Text = "<<"
        '
        'btnNavPrev
        '
        Me.btnNavPrev.Location = New System.Drawing.Point(96, 176)
        Me.btnNavPrev.Name = "btnNavPrev"
        Me.btnNavPrev.Size = New System.Drawing.Size(35, 23)
        Me.btnNavPrev.TabIndex = 11
        Me.btnNavPrev.Text = "<"
        '
        'lblNavLocation
        '
        Me.lblNavLocation.BackColor = System.Drawing.Color.White
        Me.lblNavLocation.Location = New System.Drawing.Point(128, 176)
        Me.lblNavLocation.Name = "lblNavLocation"
        Me.lblNavLocation.Size = New System.Drawing.Size(80, 23)
        Me.lblNavLocation.TabIndex = 12
        Me.lblNavLocation.Text = "No Records"
        Me.lblNavLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNavNext
        '
        Me.btnNavNext.Location = New System.Drawing.Point(208, 176)
        Me.btnNavNext.Name = "btnNavNext"
        Me.btnNavNext.Size = New System.Drawing.Size(35, 23)
        Me.btnNavNext.TabIndex = 10
        Me.btnNavNext.Text = ">"
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(240, 176)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(40, 23)
        Me.btnLast.TabIndex = 9
        Me.btnLast.Text = ">>"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(128, 200)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "&Delete"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(208, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'btnAdd
        '
        Me.btnAdd.Enabled = False
        Me.btnAdd.Location = New System.Drawing.Point(256, 144)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "&Add"
        Me.btnAdd.Visible = False
        '
        'adpSavedJob
        '
        Me.adpSavedJob.DeleteCommand = Me.OleDbDeleteCommand1
        Me.adpSavedJob.InsertCommand = Me.OleDbInsertCommand1
        Me.adpSavedJob.SelectCommand = Me.OleDbSelectCommand1
        Me.adpSavedJob.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "JobSafe", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("JobName", "JobName"), New System.Data.Common.DataColumnMapping("Category 3", "Category 3"), New System.Data.Common.DataColumnMapping("Category 2", "Category 2"), New System.Data.Common.DataColumnMapping("Category 1", "Category 1")})})
        Me.adpSavedJob.UpdateCommand = Me.OleDbUpdateCommand1
        '
        'OleDbDeleteCommand1
        '
        Me.OleDbDeleteCommand1.CommandText = resources.GetString("OleDbDeleteCommand1.CommandText")
        Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
        Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Category_1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 1", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param3", System.Data.OleDb.OleDbType.VarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Category_2", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 2", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param5", System.Data.OleDb.OleDbType.VarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Category_3", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Category 3", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Param7", System.Data.OleDb.OleDbType.VarChar, 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "JobName", System.Data.DataRowVersion.Original, Nothing)})
        '
        'OleDbInsertCommand1
        '
        Me.OleDbInsertCommand1.CommandText = "INSERT INTO JobSafe (JobName, [Category 3], [Category 2], [Category 1], ID) VALUES" & _
    " (?, ?, ?, ?, ?)"
        Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
        Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("Category_3", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 3"), New System.Data.OleDb.OleDbParameter("Category_2", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 2"), New System.Data.OleDb.OleDbParameter("Category_1", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 1"), New System.Data.OleDb.OleDbParameter("ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Current, Nothing)})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT JobName, [Category 3], [Category 2], [Category 1], ID FROM JobSafe"
        Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
        '
        'OleDbUpdateCommand1
        '
        Me.OleDbUpdateCommand1.CommandText = "UPDATE JobSafe SET JobName = ?, [Category 3] = ?, [Category 2] = ?, [Category 1] " & _
    "= ? WHERE (ID = ?)"
        Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
        Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("JobName", System.Data.OleDb.OleDbType.VarWChar, 50, "JobName"), New System.Data.OleDb.OleDbParameter("Category_3", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 3"), New System.Data.OleDb.OleDbParameter("Category_2", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 2"), New System.Data.OleDb.OleDbParameter("Category_1", System.Data.OleDb.OleDbType.VarWChar, 50, "Category 1"), New System.Data.OleDb.OleDbParameter("Original_ID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing)})
        '
        'dfrmScenario
        '
        Me.AcceptButton = Me.btnUpdate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(336, 230)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.lblGroup)
        Me.Controls.Add(Me.editCategory)
        Me.Controls.Add(Me.editGroup)
        Me.Controls.Add(Me.lblJobName)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.editScenario)
        Me.Controls.Add(Me.editType)
        Me.Controls.Add(Me.btnNavFirst)
        Me.Controls.Add(Me.btnNavPrev)
        Me.Controls.Add(Me.lblNavLocation)
        Me.Controls.Add(Me.btnNavNext)
        Me.Controls.Add(Me.btnLast)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.MaximumSize = New System.Drawing.Size(344, 264)
        Me.Name = "dfrmScenario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scenario"
        Me.TopMost = True
        CType(Me.objdsSavedJob, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
