''' <summary>
''' The program's message box, shown by WinPstCommon.MDMsgBox: a title, an HTML message, OK for
''' Msg or Yes and No for MsgYesNo, and Help when a help topic is given.
''' </summary>
Public Class frmMsgDialog

    Private _HelpTopic As String = ""
    Private _DialogStyle As MDMsgBoxStyleEnum = MDMsgBoxStyleEnum.Msg

    Public Property HelpTopic() As String
        Get
            Return _HelpTopic
        End Get
        Set(ByVal Value As String)
            _HelpTopic = Value
        End Set
    End Property

    Public Property DialogStyle() As MDMsgBoxStyleEnum
        Get
            Return _DialogStyle
        End Get
        Set(ByVal Value As MDMsgBoxStyleEnum)
            _DialogStyle = Value
        End Set
    End Property

    Private Sub frmMsgDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim bYesNo As Boolean = (_DialogStyle = MDMsgBoxStyleEnum.MsgYesNo)
            btnYes.Visible = bYesNo
            btnNo.Visible = bYesNo
            btnOK.Visible = Not bYesNo
            btnHelp.Visible = (_HelpTopic.Length > 0)
            If bYesNo Then
                Me.AcceptButton = btnYes
                Me.CancelButton = btnNo
            Else
                Me.AcceptButton = btnOK
                Me.CancelButton = btnOK
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+frmMsgDialog_Load")
        End Try
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            Dim fullHelpPathName As String = Application.StartupPath & "\WinPstHelp.chm"
            ' Help opens only when WinPstHelp.chm sits beside the executable.
            If System.IO.File.Exists(fullHelpPathName) Then
                Help.ShowHelp(Me, fullHelpPathName, _HelpTopic)
            End If
        Catch ex As Exception
            WriteToErrorLogFile(ex.Message, ex, Me.ToString & "+btnHelp_Click")
        End Try
    End Sub
End Class
