Option Explicit On

Imports System.IO
Imports System.Configuration

''' <summary>
''' The program's logging. Errors go to WinPstErrorLog.txt while the appSetting Errorlevel is 1;
''' trace lines ("E>" entry, "X>" exit, "D>" detail) go to WinPstDebugLog.txt when their level is
''' no higher than the appSetting Debuglevel (0 = off). Both files lie beside the program.
''' Logging never throws, since every caller calls it from a Catch.
''' </summary>
Public Module putLogFunctions
    Public Const LogErrorFileName As String = "WinPstErrorLog.txt"
    Public Const LogDebugFileName As String = "WinPstDebugLog.txt"

    Public Sub WriteToErrorLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sSource As String)
        If GetLogLevel("Errorlevel", 1) < 1 Then Exit Sub
        Dim sDetail As String = String.Empty
        If ex IsNot Nothing Then sDetail = vbCrLf & ex.ToString
        AppendToLog(LogErrorFileName, sSource & " : " & sMessage & sDetail)
    End Sub

    Public Sub WriteToLogFile(ByVal sMessage As String, ByVal nLevel As Integer)
        If nLevel > GetLogLevel("Debuglevel", 0) Then Exit Sub
        AppendToLog(LogDebugFileName, sMessage)
    End Sub

    Private Function GetLogLevel(ByVal sKey As String, ByVal nDefault As Integer) As Integer
        Dim nLevel As Integer
        Try
            If Integer.TryParse(ConfigurationManager.AppSettings(sKey), nLevel) Then Return nLevel
        Catch
        End Try
        Return nDefault
    End Function

    Private Sub AppendToLog(ByVal sFileName As String, ByVal sText As String)
        Try
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sFileName), _
                Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & sText & vbCrLf)
        Catch
        End Try
    End Sub
End Module
