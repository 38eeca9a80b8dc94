' Stands in for Syncfusion's StatusBarAdv, StatusBarAdvPanel, ProgressBarAdv and their enums; it is
' not Syncfusion. Written from what WINPST's code uses: a status bar that lines its panels up from
' the left, panels that show their text (or today's date or the time), and a progress bar.

Namespace Syncfusion.Windows.Forms.Tools

    ''' <summary>A status bar: its panels stand side by side from the left, in the order added.</summary>
    Public Class StatusBarAdv
        Inherits FlowLayoutPanel
        Implements ISupportInitialize

        Public Sub New()
            WrapContents = False
        End Sub

        Public Property Border3DStyle As Border3DStyle
        Public Property BorderColor As Color
        Public Property BorderSingle As ButtonBorderStyle
        Public Property CustomLayoutBounds As Rectangle
        Public Property Spacing As Size

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A status bar panel that shows its Text, or the date or time for those panel types.</summary>
    Public Class StatusBarAdvPanel
        Inherits GradientPanel

        Private mPanelType As StatusBarAdvPanelType = StatusBarAdvPanelType.Text
        Private mClock As Timer

        Public Property Alignment As HorizontalAlignment = HorizontalAlignment.Left
        Public Property BorderSingle As ButtonBorderStyle
        Public Property HAlign As HorzFlowAlign

        Private mPreferredSize As Size

        ''' <summary>Settable here: the panel is never narrower than this.</summary>
        Public Shadows Property PreferredSize As Size
            Get
                Return mPreferredSize
            End Get
            Set(ByVal value As Size)
                mPreferredSize = value
                MinimumSize = New Size(value.Width, 0)
            End Set
        End Property

        Public Property PanelType As StatusBarAdvPanelType
            Get
                Return mPanelType
            End Get
            Set(ByVal value As StatusBarAdvPanelType)
                mPanelType = value
                If value <> StatusBarAdvPanelType.Text AndAlso mClock Is Nothing Then
                    ' The date or time is redrawn each second so it stays current.
                    mClock = New Timer With {.Interval = 1000}
                    AddHandler mClock.Tick, Sub(sender, e) Invalidate()
                    mClock.Start()
                End If
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim sShown As String = Text
            If mPanelType = StatusBarAdvPanelType.CurrentDate Then sShown = DateTime.Now.ToShortDateString()
            If mPanelType = StatusBarAdvPanelType.CurrentTime Then sShown = DateTime.Now.ToShortTimeString()
            Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
            If Alignment = HorizontalAlignment.Center Then flags = flags Or TextFormatFlags.HorizontalCenter
            If Alignment = HorizontalAlignment.Right Then flags = flags Or TextFormatFlags.Right
            TextRenderer.DrawText(e.Graphics, sShown, Font, Rectangle.Inflate(ClientRectangle, -2, 0), ForeColor, flags)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mClock IsNot Nothing Then mClock.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Enum StatusBarAdvPanelType
        ''' <summary>The panel shows its Text.</summary>
        Text = 0
        ''' <summary>The panel shows today's date.</summary>
        CurrentDate = 5
        ''' <summary>The panel shows the time of day.</summary>
        CurrentTime = 7
    End Enum

    Public Enum HorzFlowAlign
        Left
        Center
    End Enum

    ''' <summary>Windows Forms' progress bar; the colours and images are kept, not drawn.</summary>
    Public Class ProgressBarAdv
        Inherits ProgressBar
        Implements ISupportInitialize

        Public Property BackGradientEndColor As Color
        Public Property BackGradientStartColor As Color
        Public Property BackMultipleColors As Color()
        Public Property BackSegments As Boolean
        Public Property BackTubeEndColor As Color
        Public Property BackTubeStartColor As Color
        Public Property BorderColor As Color
        Public Property CustomWaitingRender As Boolean
        Public Property FontColor As Color
        Public Property ForegroundImage As Image
        Public Property GradientEndColor As Color
        Public Property GradientStartColor As Color
        Public Property MultipleColors As Color()
        Public Property SegmentWidth As Integer
        Public Property ThemesEnabled As Boolean
        Public Property TubeEndColor As Color
        Public Property TubeStartColor As Color
        Public Property WaitingGradientWidth As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
