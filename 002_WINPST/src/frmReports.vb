''' <summary>
''' The Reports dialog: which reports to show and which exports to write for the queued soils and
''' pesticides.
''' </summary>
Public Class frmReports
    Inherits System.Windows.Forms.Form

    Private Shared m_frmReports As frmReports
    Public mnNotify As MNMsgNotify

    ''' <summary>
    ''' Returns the single allowed instance of the form, making a new one when it was closed.
    ''' </summary>
    Public Shared Function GetInstance() As frmReports
        If m_frmReports Is Nothing OrElse m_frmReports.IsDisposed Then
            m_frmReports = New frmReports
        End If
        Return m_frmReports
    End Function
End Class
