''' <summary>
''' Exposes two WinForms progress bars, one for the current area and one for all areas, along with
''' labels and a rows text box. Each property reads or writes its control directly, so no value is
''' kept outside the controls. Set each bar's minimum and maximum before its value, because a
''' ProgressBar rejects an out-of-range value.
''' </summary>
Public Class wcShowProgressbars

    ''' <summary>
    ''' The text properties pass any string, empty included, straight to the control's Text.
    ''' </summary>
    Property WCSSAName() As String
        Get
            Return lblSSArea.Text
        End Get
        Set(ByVal Value As String)
            lblSSArea.Text = Value
        End Set
    End Property
    Property WCNbrOf() As String
        Get
            Return lblNbrOf.Text
        End Get
        Set(ByVal Value As String)
            lblNbrOf.Text = Value
        End Set
    End Property
    Property WCSSARows() As String
        Get
            Return Me.txtRows.Text
        End Get
        Set(ByVal Value As String)
            Me.txtRows.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' A value below WCSSAProgressMin or above WCSSAProgressMax makes the ProgressBar throw
    ''' ArgumentOutOfRangeException; with Maximum 50, setting 51 fails.
    ''' </summary>
    Property WCSSAProgress() As Integer
        Get
            Return pbarSSArea.Value
        End Get
        Set(ByVal Value As Integer)
            pbarSSArea.Value = Value
        End Set
    End Property
    Property WCSSAProgressMin() As Integer
        Get
            Return pbarSSArea.Minimum
        End Get
        Set(ByVal Value As Integer)
            pbarSSArea.Minimum = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter also shows the same number in lblRecordsInSSA by converting the Integer
    ''' implicitly, so setting 120 displays "120".
    ''' </summary>
    Property WCSSAProgressMax() As Integer
        Get
            Return pbarSSArea.Maximum
        End Get
        Set(ByVal Value As Integer)
            pbarSSArea.Maximum = Value
            lblRecordsInSSA.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Step is the amount that PerformStep adds to the bar's value.
    ''' </summary>
    Property WCSSAProgressStep() As Integer
        Get
            Return pbarSSArea.Step
        End Get
        Set(ByVal Value As Integer)
            pbarSSArea.Step = Value
        End Set
    End Property
    Property WCAllProgress() As Integer
        Get
            Return pbarAllSSAreas.Value
        End Get
        Set(ByVal Value As Integer)
            pbarAllSSAreas.Value = Value
        End Set
    End Property
    Property WCAllProgressMin() As Integer
        Get
            Return pbarAllSSAreas.Minimum
        End Get
        Set(ByVal Value As Integer)
            pbarAllSSAreas.Minimum = Value
        End Set
    End Property
    ''' <summary>
    ''' Unlike WCSSAProgressMax, this setter changes only the bar and updates no label.
    ''' </summary>
    Property WCAllProgressMax() As Integer
        Get
            Return pbarAllSSAreas.Maximum
        End Get
        Set(ByVal Value As Integer)
            pbarAllSSAreas.Maximum = Value
        End Set
    End Property
    Property WCAllProgressStep() As Integer
        Get
            Return pbarAllSSAreas.Step
        End Get
        Set(ByVal Value As Integer)
            pbarAllSSAreas.Step = Value
        End Set
    End Property


    Private Sub GradientLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GradientLabel1.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub GradientPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GradientPanel1.Paint

    End Sub
End Class
