' Relays program-wide notifications by raising events: callers invoke SendMessage or
' SetMDIIndicator, and every handler of MNMsg or MNStatusIndicator receives their arguments as
' given.
Option Strict Off
Option Explicit On 
Imports System
Imports System.Drawing
Public Class MNMsgNotify

    Public Enum MNMsgType
        AppClosing = 0
        FormClosing = 1
        StatusBarMsg = 2
        TextMessage = 3
        Special = 4
    End Enum

    Public Enum MNMsgTarget
        Any = 0
        MainMDI = 1
        ActiveForm = 2

    End Enum
    Public Enum MNStatusIndicatorEnum
        csiBusy = 1
        csiStatusMessage = 2


    End Enum

    '---Default behavior is Windows OS busy hourglass cursor---
    Public Event MNStatusIndicator(ByVal Sender As Object, ByVal Indicator As MNStatusIndicatorEnum, ByVal Enable As Boolean, ByVal Message As String, ByVal Details As Object)

    Public Event MNMsg(ByVal Sender As Object, ByVal Target As MNMsgTarget, ByVal MsgType As MNMsgType, ByVal Details As Object)


    ''' <summary>
    ''' Raises MNMsg synchronously, so handlers run before this returns. Target is passed through
    ''' only and does not filter which handlers receive the event.
    ''' </summary>
    Public Sub SendMessage(ByVal Sender As Object, ByVal Target As MNMsgTarget, ByVal MsgType As MNMsgType, ByVal Details As Object)
        RaiseEvent MNMsg(Sender, Target, MsgType, Details)
    End Sub


    Public Sub SetMDIIndicator(ByVal Sender As Object, ByVal Indicator As MNStatusIndicatorEnum, ByVal Enable As Boolean, Optional ByVal StatusMessage As String = "", Optional ByVal MsgColors() As Color = Nothing)
        ' The MsgColors array arrives at handlers typed as Object in Details, and is Nothing when
        ' omitted.
        RaiseEvent MNStatusIndicator(Sender, Indicator, Enable, StatusMessage, MsgColors)
    End Sub

End Class
