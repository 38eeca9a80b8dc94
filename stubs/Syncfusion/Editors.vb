' Stands in for Syncfusion's AutoLabel, RadioButtonAdv, CheckBoxAdvBackStyle, IntegerTextBox and
' MultiColumnComboBox; it is not Syncfusion. Written from what WINPST's code uses: each is the
' Windows Forms control of the same kind, keeping the extra appearance settings it is given.

Namespace Syncfusion.Windows.Forms.Tools

    ''' <summary>A label; the control it labels and its offset from it are kept.</summary>
    Public Class AutoLabel
        Inherits Label

        Public Property DX As Integer
        Public Property DY As Integer
        Public Property LabeledControl As Control
    End Class

    ''' <summary>
    ''' A radio button: checking it unchecks the other radio buttons in its container, and every
    ''' change of Checked, by click or by code, raises CheckChanged.
    ''' </summary>
    Public Class RadioButtonAdv
        Inherits RadioButton
        Implements ISupportInitialize

        Public Event CheckChanged As EventHandler

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent CheckChanged(Me, e)
        End Sub

        Public Property BackgroundStyle As CheckBoxAdvBackStyle
        Public Property Border3DStyle As Border3DStyle
        Public Property BorderColor As Color
        Public Property BorderStyle As BorderStyle
        Public Property CheckedInt As Integer
        Public Property UncheckedInt As Integer
        Public Property CheckedString As String
        Public Property UncheckedString As String
        Public Property GradientEnd As Color
        Public Property GradientStart As Color
        Public Property HotBorderColor As Color
        Public Property ImageCheckBoxSize As Size
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Point
        Public Property StretchImage As Boolean
        Public Property TextContentAlignment As ContentAlignment
        Public Property ThemesEnabled As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Enum CheckBoxAdvBackStyle
        Gradient
    End Enum

    ''' <summary>A text box whose IntegerValue is its text read as a whole number.</summary>
    Public Class IntegerTextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Property IntegerValue As Long
            Get
                Dim nValue As Long
                Long.TryParse(Text, nValue)
                Return nValue
            End Get
            Set(ByVal value As Long)
                Text = value.ToString()
            End Set
        End Property

        Public Property Border3DStyle As Border3DStyle
        Public Property MaxValue As Long
        Public Property MinValue As Long
        Public Property NegativeInputPendingOnSelectAll As Boolean
        Public Property NullString As String

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A combo box (DataSource, DisplayMember, SelectedIndex and free Text as usual).</summary>
    Public Class MultiColumnComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Property IgnoreThemeBackground As Boolean
        Public Property SuppressDropDownEvent As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
