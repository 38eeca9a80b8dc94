Option Strict On
Option Explicit On

Partial Public Class frmSrchCriteria
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Overloads Public Sub Dispose()
        MyBase.Dispose()
        components.Dispose()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents butNoColumns As System.Windows.Forms.Button
    Private WithEvents butNoTables As System.Windows.Forms.Button
    Private WithEvents butAllColumns As System.Windows.Forms.Button
    Private WithEvents butAllTables As System.Windows.Forms.Button
    Private WithEvents ADOConnection1 As System.Data.OleDb.OleDbConnection
    Private WithEvents butResetCriteria As System.Windows.Forms.Button
    Private WithEvents butStartSearch As System.Windows.Forms.Button
    Private WithEvents clbxColumns As System.Windows.Forms.CheckedListBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents clbxTables As System.Windows.Forms.CheckedListBox
    Private WithEvents txtSearchValue As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents cbxDataType As System.Windows.Forms.ComboBox
    Private WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSrchCriteria))
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.butAllColumns = New System.Windows.Forms.Button
        Me.butNoTables = New System.Windows.Forms.Button
        Me.butNoColumns = New System.Windows.Forms.Button
        Me.cbxDataType = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.clbxTables = New System.Windows.Forms.CheckedListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.clbxColumns = New System.Windows.Forms.CheckedListBox
        Me.txtSearchValue = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.butAllTables = New System.Windows.Forms.Button
        Me.ADOConnection1 = New System.Data.OleDb.OleDbConnection
        Me.butStartSearch = New System.Windows.Forms.Button
        Me.butResetCriteria = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(440, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Columns"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(360, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Data Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Visible = False
        '
        'butAllColumns
        '
        Me.butAllColumns.Enabled = False
        Me.butAllColumns.Location = New System.Drawing.Point(352, 64)
        Me.butAllColumns.Name = "butAllColumns"
        Me.butAllColumns.Size = New System.Drawing.Size(75, 23)
        Me.butAllColumns.TabIndex = 13
        Me.butAllColumns.Text = "Select All"
        Me.butAllColumns.Visible = False
        '
        'butNoTables
        '
        Me.butNoTables.Enabled = False
        Me.butNoTables.Location = New System.Drawing.Point(208, 39)
        Me.butNoTables.Name = "butNoTables"
        Me.butNoTables.Size = New System.Drawing.Size(75, 23)
        Me.butNoTables.TabIndex = 14
        Me.butNoTables.Text = "DeSelect All"
        Me.butNoTables.Visible = False
        '
        'butNoColumns
        '
        Me.butNoColumns.Enabled = False
        Me.butNoColumns.Location = New System.Drawing.Point(552, 64)
        Me.butNoColumns.Name = "butNoColumns"
        Me.butNoColumns.Size = New System.Drawing.Size(75, 23)
        Me.butNoColumns.TabIndex = 15
        Me.butNoColumns.Text = "DeSelect All"
        Me.butNoColumns.Visible = False
        '
        'cbxDataType
        '
        Me.cbxDataType.DropDownWidth = 121
        Me.cbxDataType.Enabled = False
        Me.cbxDataType.Items.AddRange(New Object() {"ANY", "String", "Whole Number", "Real Number", "Date/Time"})
        Me.cbxDataType.Location = New System.Drawing.Point(448, 24)
        Me.cbxDataType.Name = "cbxDataType"
        Me.cbxDataType.Size = New System.Drawing.Size(121, 21)
        Me.cbxDataType.TabIndex = 0
        Me.cbxDataType.Visible = False
        '
        'Label3
        '
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(24, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Tables:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'clbxTables
        '
        Me.clbxTables.CheckOnClick = True
        Me.clbxTables.Location = New System.Drawing.Point(24, 71)
        Me.clbxTables.Name = "clbxTables"
        Me.clbxTables.Size = New System.Drawing.Size(256, 199)
        Me.clbxTables.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Search Value"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'clbxColumns
        '
        Me.clbxColumns.CheckOnClick = True
        Me.clbxColumns.Location = New System.Drawing.Point(352, 96)
        Me.clbxColumns.Name = "clbxColumns"
        Me.clbxColumns.Size = New System.Drawing.Size(272, 199)
        Me.clbxColumns.TabIndex = 7
        '
        'txtSearchValue
        '
        Me.txtSearchValue.Location = New System.Drawing.Point(112, 11)
        Me.txtSearchValue.Name = "txtSearchValue"
        Me.txtSearchValue.Size = New System.Drawing.Size(176, 20)
        Me.txtSearchValue.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.Location = New System.Drawing.Point(208, 287)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'butAllTables
        '
        Me.butAllTables.Enabled = False
        Me.butAllTables.Location = New System.Drawing.Point(128, 39)
        Me.butAllTables.Name = "butAllTables"
        Me.butAllTables.Size = New System.Drawing.Size(75, 23)
        Me.butAllTables.TabIndex = 12
        Me.butAllTables.Text = "Select All"
        Me.butAllTables.Visible = False
        '
        'butStartSearch
        '
        Me.butStartSearch.Location = New System.Drawing.Point(16, 287)
        Me.butStartSearch.Name = "butStartSearch"
        Me.butStartSearch.Size = New System.Drawing.Size(88, 23)
        Me.butStartSearch.TabIndex = 8
        Me.butStartSearch.Text = "Search"
        '
        'butResetCriteria
        '
        Me.butResetCriteria.Location = New System.Drawing.Point(112, 287)
        Me.butResetCriteria.Name = "butResetCriteria"
        Me.butResetCriteria.Size = New System.Drawing.Size(88, 23)
        Me.butResetCriteria.TabIndex = 9
        Me.butResetCriteria.Text = "Reset "
        '
        'frmSrchCriteria
        '
        Me.AcceptButton = Me.butStartSearch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(642, 326)
        Me.Controls.Add(Me.butNoColumns)
        Me.Controls.Add(Me.butNoTables)
        Me.Controls.Add(Me.butAllColumns)
        Me.Controls.Add(Me.butAllTables)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.butResetCriteria)
        Me.Controls.Add(Me.butStartSearch)
        Me.Controls.Add(Me.clbxColumns)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.clbxTables)
        Me.Controls.Add(Me.txtSearchValue)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbxDataType)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(654, 358)
        Me.Name = "frmSrchCriteria"
        Me.Text = "Database Search Tool"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
