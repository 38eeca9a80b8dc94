Imports WINPST

''' <summary>Check for Updated Pesticides: the page the hidden browser loads is read by the program's parser.</summary>
Public Class UpdatePageTests
    <Theory>
    <InlineData("2031-03-01", True)>
    <InlineData("2019-03-01", False)>
    Public Sub PageDatesLaterThanTheMainDatabaseMarkAnUpdate(ByVal sDate As String, ByVal bNewer As Boolean)
        ' All four database dates are fixed at 2025. MSFPUNewer starts opposite to the expected
        ' result, so only the parser can make the check pass.
        MSFPDVPestPropDate = #1/1/2025# : MSFPDVHumanToxDate = #1/1/2025# : MSFPDVFishToxDate = #1/1/2025# : MSFPDVEPARegDate = #1/1/2025#
        MSFPUNewer = Not bNewer
        Dim sPage As String = Path.GetTempFileName()
        ' One "pinfo-key: value" line per key inside the pinfo div, all dates equal: 2031 is later
        ' than 2025 and marks an update, 2019 does not.
        File.WriteAllText(sPage, "<html><body><p>PstUpd File Info</p>" & vbCrLf & "<div class=""pinfo"">" & vbCrLf &
            String.Join(vbCrLf, {"releasedate", "pestproperties", "humantox", "fishtox", "eparegistration"}.Select(Function(k) "pinfo-" & k & ": " & sDate)) & vbCrLf &
            "pinfo-dataversion: 3.1.7" & vbCrLf & "pinfo-message: New EPA registrations" & vbCrLf & "</div></body></html>")
        ' The program's WebBrowser is the stand-in compiled into WINPST; here the name is ambiguous.
        Dim wb As Object = Activator.CreateInstance(GetType(frmQUE).Assembly.GetType("System.Windows.Forms.WebBrowser"))
        Dim sResult As String = Nothing
        ' wb is typed Object, so the event is joined through reflection and Navigate is
        ' late-bound. DocumentCompleted hands the loaded page to the parser.
        wb.GetType().GetEvent("DocumentCompleted").AddEventHandler(wb, New WebBrowserDocumentCompletedEventHandler(Sub(s, e) sResult = GetUpdPestWebPageInfo(wb.DocumentText)))
        wb.Navigate(sPage)
        ' Messages are pumped until the parser has run or 10 seconds pass; a result still Nothing
        ' then fails the check.
        Dim dtEnd As Date = Now.AddSeconds(10)
        Do While sResult Is Nothing And Now < dtEnd
            Application.DoEvents()
        Loop
        File.Delete(sPage)
        Assert.Equal("OK", sResult)
        Assert.Equal(bNewer, MSFPUNewer)
        Assert.Equal("New EPA registrations", MSFPUMessage)
    End Sub
End Class
