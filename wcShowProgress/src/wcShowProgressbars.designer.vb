<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wcShowProgressbars
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.GradientPanel1 = New Syncfusion.Windows.Forms.Tools.GradientPanel
        Me.lblRecordsInSSA = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblNbrOf = New System.Windows.Forms.Label
        Me.GradientLabel1 = New Syncfusion.Windows.Forms.Tools.GradientLabel
        Me.lblSSArea = New System.Windows.Forms.Label
        Me.pbarAllSSAreas = New System.Windows.Forms.ProgressBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtRows = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pbarSSArea = New System.Windows.Forms.ProgressBar
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GradientPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GradientPanel1
        '
        Me.GradientPanel1.Border3DStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.GradientPanel1.BorderColor = System.Drawing.Color.Black
        Me.GradientPanel1.Controls.Add(Me.lblRecordsInSSA)
        Me.GradientPanel1.Controls.Add(Me.Label4)
        Me.GradientPanel1.Controls.Add(Me.Label1)
        Me.GradientPanel1.Controls.Add(Me.lblNbrOf)
        Me.GradientPanel1.Controls.Add(Me.GradientLabel1)
        Me.GradientPanel1.Controls.Add(Me.lblSSArea)
        Me.GradientPanel1.Controls.Add(Me.pbarAllSSAreas)
        Me.GradientPanel1.Controls.Add(Me.Label3)
        Me.GradientPanel1.Controls.Add(Me.txtRows)
        Me.GradientPanel1.Controls.Add(Me.Label2)
        Me.GradientPanel1.Controls.Add(Me.pbarSSArea)
        Me.GradientPanel1.Location = New System.Drawing.Point(0, 0)
        Me.GradientPanel1.Name = "GradientPanel1"
        Me.GradientPanel1.Size = New System.Drawing.Size(426, 163)
        Me.GradientPanel1.TabIndex = 20
        '
        'lblRecordsInSSA
        '
        Me.lblRecordsInSSA.AutoSize = True
        Me.lblRecordsInSSA.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblRecordsInSSA.Location = New System.Drawing.Point(284, 48)
        Me.lblRecordsInSSA.MinimumSize = New System.Drawing.Size(20, 0)
        Me.lblRecordsInSSA.Name = "lblRecordsInSSA"
        Me.lblRecordsInSSA.Size = New System.Drawing.Size(20, 13)
        Me.lblRecordsInSSA.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label4.Location = New System.Drawing.Point(176, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Soil records to cache:"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label1.Location = New System.Drawing.Point(216, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Soil Survey Areas being cached"
        '
        'lblNbrOf
        '
        Me.lblNbrOf.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNbrOf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbrOf.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblNbrOf.Location = New System.Drawing.Point(106, 86)
        Me.lblNbrOf.Name = "lblNbrOf"
        Me.lblNbrOf.Size = New System.Drawing.Size(104, 16)
        Me.lblNbrOf.TabIndex = 27
        '
        'GradientLabel1
        '
        Me.GradientLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.GradientLabel1.BackgroundColor = New Syncfusion.Drawing.BrushInfo(CType(0, Syncfusion.Drawing.GradientStyle), System.Drawing.Color.FromArgb(237, 240, 247), System.Drawing.SystemColors.Desktop)
        Me.GradientLabel1.BorderSides = System.Windows.Forms.Border3DSide.Left Or System.Windows.Forms.Border3DSide.Top Or System.Windows.Forms.Border3DSide.Right Or System.Windows.Forms.Border3DSide.Bottom
        Me.GradientLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.GradientLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GradientLabel1.ForeColor = System.Drawing.Color.White
        Me.GradientLabel1.Location = New System.Drawing.Point(5, 0)
        Me.GradientLabel1.Name = "GradientLabel1"
        Me.GradientLabel1.Size = New System.Drawing.Size(392, 23)
        Me.GradientLabel1.TabIndex = 26
        Me.GradientLabel1.Text = "Soils Caching Status"
        Me.GradientLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSSArea
        '
        Me.lblSSArea.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSSArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSArea.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblSSArea.Location = New System.Drawing.Point(7, 30)
        Me.lblSSArea.Name = "lblSSArea"
        Me.lblSSArea.Size = New System.Drawing.Size(387, 16)
        Me.lblSSArea.TabIndex = 22
        Me.lblSSArea.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pbarAllSSAreas
        '
        Me.pbarAllSSAreas.Location = New System.Drawing.Point(24, 105)
        Me.pbarAllSSAreas.Name = "pbarAllSSAreas"
        Me.pbarAllSSAreas.Size = New System.Drawing.Size(344, 20)
        Me.pbarAllSSAreas.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(354, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Records"
        '
        'txtRows
        '
        Me.txtRows.BackColor = System.Drawing.SystemColors.Info
        Me.txtRows.Location = New System.Drawing.Point(312, 65)
        Me.txtRows.Name = "txtRows"
        Me.txtRows.Size = New System.Drawing.Size(40, 20)
        Me.txtRows.TabIndex = 24
        Me.txtRows.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(24, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Overall Progress"
        '
        'pbarSSArea
        '
        Me.pbarSSArea.Location = New System.Drawing.Point(24, 65)
        Me.pbarSSArea.Name = "pbarSSArea"
        Me.pbarSSArea.Size = New System.Drawing.Size(280, 20)
        Me.pbarSSArea.TabIndex = 20
        '
        'wcShowProgressbars
        '
        Me.Controls.Add(Me.GradientPanel1)
        Me.Name = "wcShowProgressbars"
        Me.Size = New System.Drawing.Size(408, 128)
        CType(Me.GradientPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GradientPanel1.ResumeLayout(False)
        Me.GradientPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GradientPanel1 As Syncfusion.Windows.Forms.Tools.GradientPanel
    Friend WithEvents lblSSArea As System.Windows.Forms.Label
    Friend WithEvents pbarAllSSAreas As System.Windows.Forms.ProgressBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRows As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pbarSSArea As System.Windows.Forms.ProgressBar
    Friend WithEvents GradientLabel1 As Syncfusion.Windows.Forms.Tools.GradientLabel
    Friend WithEvents lblNbrOf As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblRecordsInSSA As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
