Partial Public Class frmTest
	Inherits System.Windows.Forms.Form

	'Overrides the dispose to clean the component list.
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
	Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents btnBrowseSoilMDB As System.Windows.Forms.Button
    Friend WithEvents lblssurgo As System.Windows.Forms.Label
    Friend WithEvents txtssurgopath As System.Windows.Forms.TextBox
    Friend WithEvents DataBaseFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lstAvailable As System.Windows.Forms.ListBox
    Friend WithEvents btnGO As System.Windows.Forms.Button
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTest))
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.btnBrowseSoilMDB = New System.Windows.Forms.Button
        Me.lblssurgo = New System.Windows.Forms.Label
        Me.txtssurgopath = New System.Windows.Forms.TextBox
        Me.DataBaseFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.lstAvailable = New System.Windows.Forms.ListBox
        Me.btnGO = New System.Windows.Forms.Button
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(16, 136)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(616, 184)
        Me.DataGrid1.TabIndex = 0
        '
        'btnBrowseSoilMDB
        '
        Me.btnBrowseSoilMDB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseSoilMDB.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBrowseSoilMDB.Location = New System.Drawing.Point(32, 32)
        Me.btnBrowseSoilMDB.Name = "btnBrowseSoilMDB"
        Me.btnBrowseSoilMDB.Size = New System.Drawing.Size(72, 24)
        Me.btnBrowseSoilMDB.TabIndex = 12
        Me.btnBrowseSoilMDB.Text = "Browse"
        Me.btnBrowseSoilMDB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblssurgo
        '
        Me.lblssurgo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblssurgo.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lblssurgo.Location = New System.Drawing.Point(32, 8)
        Me.lblssurgo.Name = "lblssurgo"
        Me.lblssurgo.Size = New System.Drawing.Size(288, 16)
        Me.lblssurgo.TabIndex = 11
        Me.lblssurgo.Text = "Location and  name of the SSURGO Database:"
        '
        'txtssurgopath
        '
        Me.txtssurgopath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtssurgopath.Location = New System.Drawing.Point(120, 32)
        Me.txtssurgopath.Name = "txtssurgopath"
        Me.txtssurgopath.Size = New System.Drawing.Size(200, 20)
        Me.txtssurgopath.TabIndex = 10
        '
        'lstAvailable
        '
        Me.lstAvailable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAvailable.HorizontalExtent = 400
        Me.lstAvailable.HorizontalScrollbar = True
        Me.lstAvailable.Location = New System.Drawing.Point(360, 8)
        Me.lstAvailable.Name = "lstAvailable"
        Me.lstAvailable.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstAvailable.Size = New System.Drawing.Size(256, 121)
        Me.lstAvailable.TabIndex = 13
        '
        'btnGO
        '
        Me.btnGO.Location = New System.Drawing.Point(312, 96)
        Me.btnGO.Name = "btnGO"
        Me.btnGO.Size = New System.Drawing.Size(32, 24)
        Me.btnGO.TabIndex = 14
        Me.btnGO.Text = "GO"
        '
        'frmTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(648, 341)
        Me.Controls.Add(Me.btnGO)
        Me.Controls.Add(Me.lstAvailable)
        Me.Controls.Add(Me.btnBrowseSoilMDB)
        Me.Controls.Add(Me.lblssurgo)
        Me.Controls.Add(Me.txtssurgopath)
        Me.Controls.Add(Me.DataGrid1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTest"
        Me.Text = "frmTest"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
