' Stands in for Syncfusion's ButtonEdit, ButtonEditChildButton, ButtonTypes and ButtonAppearance;
' it is not Syncfusion. Written from what WINPST's code uses: a text box with buttons on its right.

Namespace Syncfusion.Windows.Forms.Tools

    ''' <summary>
    ''' A bordered box holding a TextBox (placed by the form) and the child buttons, which stand at
    ''' the right edge. Text is the TextBox's text, read and written, and TextChanged is raised
    ''' whenever that text changes.
    ''' </summary>
    Public Class ButtonEdit
        Inherits UserControl
        Implements ISupportInitialize

        Public ReadOnly Property TextBox As New System.Windows.Forms.TextBox
        Public ReadOnly Property Buttons As New List(Of ButtonEditChildButton)

        Public Sub New()
            BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
            BackColor = SystemColors.Window
            Controls.Add(TextBox)
            AddHandler TextBox.TextChanged, Sub(sender As Object, e As EventArgs) OnTextChanged(e)
        End Sub

        Public Overrides Property Text As String
            Get
                Return TextBox.Text
            End Get
            Set(ByVal value As String)
                TextBox.Text = value
            End Set
        End Property

        Public Property SelectionStart As Integer
            Get
                Return TextBox.SelectionStart
            End Get
            Set(ByVal value As Integer)
                TextBox.SelectionStart = value
            End Set
        End Property

        Public Property SelectionLength As Integer
            Get
                Return TextBox.SelectionLength
            End Get
            Set(ByVal value As Integer)
                TextBox.SelectionLength = value
            End Set
        End Property

        ''' <summary>The TextBox's own DataBindings; a value set here is not used.</summary>
        Public Property TextBoxBindings As ControlBindingsCollection
            Get
                Return TextBox.DataBindings
            End Get
            Set(ByVal value As ControlBindingsCollection)
            End Set
        End Property

        Public Property ButtonStyle As Syncfusion.Windows.Forms.ButtonAppearance
        Public Property FlatStyle As FlatStyle
        Public Property UseVisualStyle As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A button docked at the right edge of its ButtonEdit, PreferredWidth wide.</summary>
    Public Class ButtonEditChildButton
        Inherits Button

        Public Sub New()
            Dock = DockStyle.Right
        End Sub

        Public Property PreferredWidth As Integer
            Get
                Return Width
            End Get
            Set(ByVal value As Integer)
                Width = value
            End Set
        End Property

        Public Property ButtonType As ButtonTypes
        Public Property ComboEditBackColor As Color
        Public Property IsMouseDown As Boolean
    End Class

    Public Enum ButtonTypes
        SkipNavigation
    End Enum

End Namespace

Namespace Syncfusion.Windows.Forms

    Public Enum ButtonAppearance
        Metro
    End Enum

End Namespace
