' Stands in for the Windows Forms WebBrowser control; it is not that browser, and it neither shows
' nor runs a page. Written from what WINPST's code uses: a hidden browser is sent to a page and its
' text is read when DocumentCompleted comes. It is compiled into WINPST as source, so the designer's
' System.Windows.Forms.WebBrowser binds to this class rather than to Mono's, which has no engine.
Namespace Global.System.Windows.Forms

    ''' <summary>
    ''' Reads the page Navigate names and then raises DocumentCompleted with its text in DocumentText.
    ''' A page is a file (a path, a path relative to the program's folder, or a file: URL) or an
    ''' http(s) URL on this machine (localhost, 127.0.0.1). Any other page, or one that can't be read,
    ''' never completes.
    ''' </summary>
    Public Class WebBrowser
        Inherits Control

        Private WithEvents tmrLoad As New Timer With {.Interval = 1}
        Private sUrl As String

        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler

        ''' <summary>Kept as set; there are no scripts to report errors from.</summary>
        Public Property ScriptErrorsSuppressed As Boolean

        ''' <summary>The text of the page last loaded.</summary>
        Public ReadOnly Property DocumentText As String = String.Empty

        ''' <summary>Returns at once; the page is read and DocumentCompleted raised from the message loop.</summary>
        Public Sub Navigate(ByVal urlString As String)
            sUrl = urlString
            tmrLoad.Start()
        End Sub

        Private Sub tmrLoad_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLoad.Tick
            Dim uriPage As Uri = Nothing
            tmrLoad.Stop()
            Try
                If Not Uri.TryCreate(sUrl, UriKind.Absolute, uriPage) Then
                    uriPage = New Uri(IO.Path.Combine(Application.StartupPath, sUrl))
                End If
                If uriPage.IsFile Then
                    _DocumentText = IO.File.ReadAllText(uriPage.LocalPath)
                ElseIf (uriPage.Scheme = Uri.UriSchemeHttp Or uriPage.Scheme = Uri.UriSchemeHttps) And uriPage.IsLoopback Then
                    Using client As New Net.WebClient
                        _DocumentText = client.DownloadString(uriPage)
                    End Using
                Else
                    Return
                End If
            Catch ex As Exception
                Return
            End Try
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(uriPage))
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then tmrLoad.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
