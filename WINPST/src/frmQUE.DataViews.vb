' Declares three public DataView fields on the form; WithEvents lets methods handle their events
' through Handles clauses.
Imports System.Data.OleDb

Partial Public Class frmQUE
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public WithEvents dvSoil As System.Data.DataView
    Public WithEvents dvAI As System.Data.DataView
    Public WithEvents dvProducts As System.Data.DataView

#End Region

End Class
