' Declares two Syncfusion button-edit boxes and two child buttons as public WithEvents fields of
' the options form, so other partial parts can handle their events.
#Region " Imports "

Imports System.Environment
Imports Microsoft.Win32
Imports Syncfusion.Windows.Forms.Tools

#End Region

Partial Public Class dfrmOptions
  Inherits System.Windows.Forms.Form

#Region "  Designer "

  ''' <summary>
  ''' Assigning a new control here automatically rebinds any Handles clauses.
  ''' </summary>
  Public WithEvents btnDBMainEdit As Syncfusion.Windows.Forms.Tools.ButtonEdit
  Public WithEvents btnDBMainEditChild As Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
  Public WithEvents btnDBSSURGOEdit As Syncfusion.Windows.Forms.Tools.ButtonEdit
  Public WithEvents btnDBSSURGOEditChild As Syncfusion.Windows.Forms.Tools.ButtonEditChildButton
#End Region

End Class
