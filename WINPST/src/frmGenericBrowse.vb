' Declares a form whose Load and Layout event handlers are both empty, so neither event changes
' its state.
Imports System.Data.OleDb

Public Class frmGenericBrowse
    Inherits System.Windows.Forms.Form

    Private Sub frmGenericBrowse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub frmGenericBrowse_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles MyBase.Layout

    End Sub
End Class
