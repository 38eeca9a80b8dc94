' Shows a report file, named through SetReport relative to the startup folder, in the viewer;
' Button1 closes the form, and the viewer's load makes sure a Reports subfolder exists.
Option Strict Off
Option Explicit On
Imports System.IO
Public Class frmReportView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Public Sub SetReport(ByVal sReportName As String)
        ' The name is appended as given, so a relative path like Reports\Sales.rpt points into
        ' that subfolder.
        Me.CrystalReportViewer1.ReportSource = Application.StartupPath & "\" & sReportName
    End Sub

    Private Sub frmReportView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub frmReportView_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub CrystalReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CrystalReportViewer1.Load
        Dim Dirname As String = Application.StartupPath & "\Reports"
        ' The folder is created only when it is absent.
        If Not Directory.Exists(Dirname) Then
            Directory.CreateDirectory(Application.StartupPath & "\Reports")
        End If
    End Sub

End Class
