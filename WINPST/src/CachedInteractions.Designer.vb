Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine

Imports CrystalDecisions.ReportSource

Imports CrystalDecisions.Shared
Imports System.Drawing

<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")> _
Public Class CachedInteractions
    Inherits Component
    Implements ICachedReport

	'Constructor
	Public Sub New()

	End Sub

   #Region "Interface implementation for cached reports"
	Public Overridable Function CreateReport() As ReportDocument _
		Implements ICachedReport.CreateReport
	Dim report As New WINPST.Interactions

	report.Site = Me.Site

	Return report

	End Function

	Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String _
		Implements ICachedReport.GetCustomizedCacheKey
		' The default is to return Nothing which tells the
		' Cache Manager to use the default cache key.
		' Return a non-null value to supply a custom value.

		Dim key As String = Nothing

		Return key
	End Function

	Public Overridable Property IsCacheable() As Boolean _
		  Implements ICachedReport.IsCacheable
		Get
			Return true
		End Get
		Set
			' do nothing
		End Set
	End Property

	Public Overridable Property ShareDBLogonInfo() As Boolean _
	 Implements ICachedReport.ShareDBLogonInfo
		Get
			Return False
		End Get
		Set
			' do nothing
		End Set
	End Property

	Public Overridable Property CacheTimeOut() As TimeSpan _
		Implements ICachedReport.CacheTimeOut

		Get
			Return CachedReportConstants.DEFAULT_TIMEOUT
		End Get
		Set
			' do nothing
		End Set
	End Property

#End Region

End Class
