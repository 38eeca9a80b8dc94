' Stands in for Syncfusion's HTMLUIControl; it is not Syncfusion, and it renders no HTML. Written
' from what WINPST's code uses: it shows the text of the message loaded, read-only, breaking lines
' where the markup does.

Imports System.Net
Imports System.Text.RegularExpressions

Namespace Syncfusion.Windows.Forms.HTMLUI

    ''' <summary>
    ''' A read-only text box showing the text of the HTML it is given (LoadFromString or Text):
    ''' tags are dropped, entities decoded, and &lt;br&gt;, paragraphs, list items and table rows
    ''' start new lines.
    ''' </summary>
    Public Class HTMLUIControl
        Inherits TextBox
        Implements ISupportInitialize

        Public ReadOnly Property DefaultFormat As New HTMLUIFormat

        Public Sub New()
            [ReadOnly] = True
            Multiline = True
            WordWrap = True
            ScrollBars = ScrollBars.Vertical
            BorderStyle = BorderStyle.None
            TabStop = False
        End Sub

        Public Sub LoadFromString(ByVal html As String)
            Text = html
        End Sub

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = ToReadableText(value)
            End Set
        End Property

        Public Property EnableMultithreading As Boolean
        Public Property IsOriginalTextCached As Boolean
        Public Property ShowTitle As Boolean
        Public Property StartupDocument As String
        Public Property StartupFolder As String

        ''' <summary>For example "&lt;b&gt;A&amp;amp;B&lt;/b&gt;&lt;br&gt;next" gives "A&amp;B", a line break, "next".</summary>
        Friend Shared Function ToReadableText(ByVal html As String) As String
            If html Is Nothing Then Return ""
            Const Break As String = ChrW(1)
            ' The markup's own line breaks and runs of spaces count as one space, as in a browser.
            Dim s As String = Regex.Replace(html, "\s+", " ")
            s = Regex.Replace(s, "<br\b[^>]*>", vbLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<li\b[^>]*>", Break & "- ", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</?(p|div|tr|table|ol|ul|h\d)\b[^>]*>", Break, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</t[dh]>", "  ", RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<[^>]*>", "")
            s = WebUtility.HtmlDecode(s)
            ' Block tags next to each other (a paragraph's end and the next one's start) make one
            ' line break; each <br> stays one.
            s = Regex.Replace(s, " *" & Break & "[" & Break & " ]*", vbLf)
            Dim lines As String() = s.Trim(" "c, ChrW(10)).Split(ChrW(10))
            For i As Integer = 0 To lines.Length - 1
                lines(i) = lines(i).Trim()
            Next
            Return String.Join(vbCrLf, lines)
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The default colour and font settings the form gives the control.</summary>
    Public Class HTMLUIFormat
        Public Property BackgroundColor As Color
        Public Property Font As Font
    End Class

End Namespace
