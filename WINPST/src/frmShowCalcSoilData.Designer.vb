Partial Class frmShowCalcSoilData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents WcShowProgressbars1 As wcShowProgress.wcShowProgressbars
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.WcShowProgressbars1 = New wcShowProgress.wcShowProgressbars
        Me.SuspendLayout()
        '
        'WcShowProgressbars1
        '
        Me.WcShowProgressbars1.Location = New System.Drawing.Point(0, 0)
        Me.WcShowProgressbars1.Name = "WcShowProgressbars1"
        Me.WcShowProgressbars1.Size = New System.Drawing.Size(408, 144)
        Me.WcShowProgressbars1.TabIndex = 0
        Me.WcShowProgressbars1.WCAllProgress = 0
        Me.WcShowProgressbars1.WCAllProgressMax = 100
        Me.WcShowProgressbars1.WCAllProgressMin = 0
        Me.WcShowProgressbars1.WCAllProgressStep = 10
        Me.WcShowProgressbars1.WCNbrOf = ""
        Me.WcShowProgressbars1.WCSSAName = ""
        Me.WcShowProgressbars1.WCSSAProgress = 0
        Me.WcShowProgressbars1.WCSSAProgressMax = 100
        Me.WcShowProgressbars1.WCSSAProgressMin = 0
        Me.WcShowProgressbars1.WCSSAProgressStep = 10
        Me.WcShowProgressbars1.WCSSARows = ""
        '
        'frmShowCalcSoilData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(408, 144)
        Me.ControlBox = False
        Me.Controls.Add(Me.WcShowProgressbars1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShowCalcSoilData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

End Class
