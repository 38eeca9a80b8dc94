#Region " Imports "
Imports System
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Windows.Forms.Form
Imports System.Data.OleDb.OleDbDataAdapter

Imports WINPST.modADO
Imports Microsoft.Win32
Imports System.Collections.CollectionBase
Imports System.Drawing.Drawing2D
Imports System.Math

Imports WINPST.modUtility
Imports WINPST.frmMain
Imports WINPST.frmSplash
Imports System.Resources

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports WINPST.modMetaUnit
Imports wcShowProgress
#End Region
Partial Public Class frmQUE
   Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
End Class
