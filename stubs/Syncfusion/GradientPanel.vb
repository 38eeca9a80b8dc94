' Stands in for Syncfusion's GradientPanel, GradientLabel, BrushInfo and GradientStyle; it is not
' Syncfusion. Written from what WINPST's code uses: a panel and a label with a 3D border, the
' label filled with a two-colour gradient.

Namespace Syncfusion.Windows.Forms.Tools

    ''' <summary>A panel that draws a 3D border of the chosen style around its children.</summary>
    Public Class GradientPanel
        Inherits Panel
        Implements ISupportInitialize

        Private mBorder3DStyle As Border3DStyle = Border3DStyle.Sunken

        Public Property Border3DStyle As Border3DStyle
            Get
                Return mBorder3DStyle
            End Get
            Set(ByVal value As Border3DStyle)
                mBorder3DStyle = value
                Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, mBorder3DStyle)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A label on a gradient (BackgroundColor) with a 3D border on the chosen sides.</summary>
    Public Class GradientLabel
        Inherits Label

        Private mBackground As Syncfusion.Drawing.BrushInfo

        Public Property BackgroundColor As Syncfusion.Drawing.BrushInfo
            Get
                Return mBackground
            End Get
            Set(ByVal value As Syncfusion.Drawing.BrushInfo)
                mBackground = value
                Invalidate()
            End Set
        End Property

        Public Property BorderSides As Border3DSide = Border3DSide.All

        ''' <summary>A 3D border style here, where Label's own BorderStyle is a plain one.</summary>
        Public Shadows Property BorderStyle As Border3DStyle = Border3DStyle.Flat

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            If mBackground Is Nothing OrElse ClientRectangle.Width = 0 OrElse ClientRectangle.Height = 0 Then
                MyBase.OnPaintBackground(e)
                Return
            End If
            Using brush As New System.Drawing.Drawing2D.LinearGradientBrush(ClientRectangle, mBackground.StartColor, mBackground.EndColor, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, BorderStyle, BorderSides)
        End Sub
    End Class

End Namespace

Namespace Syncfusion.Drawing

    ''' <summary>The colours a GradientLabel fills its background with, left to right.</summary>
    Public Class BrushInfo
        Friend ReadOnly StartColor As Color
        Friend ReadOnly EndColor As Color

        Public Sub New(ByVal style As GradientStyle, ByVal color1 As Color, ByVal color2 As Color)
            StartColor = color1
            EndColor = color2
        End Sub
    End Class

    Public Enum GradientStyle
        ''' <summary>From the first colour on the left to the second on the right.</summary>
        Horizontal = 0
    End Enum

End Namespace
