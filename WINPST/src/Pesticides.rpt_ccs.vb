' Adapts the Pesticides report to the ReportSource caching interface the same way the
' PestSoilInteractive adapter does: fixed policy answers, a fresh Pesticides object for each
' CreateReport call, and no custom cache key. A subclass can change any of these through the
' Overridable members, since every setter here drops its value.
Option Explicit On
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Drawing.Design
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Drawing

<ToolboxBitmapAttribute(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedPesticides
    Inherits Component
    Implements ICachedReport

#Region " Constructors "
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        MyClass.New()
        ' MyClass.New runs this class's own parameterless constructor before the container takes
        ' ownership of the component.
        container.Add(Me)
    End Sub
#End Region

#Region " ICachedReport Implementation "
    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' ignore
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' ignore
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' The timeout comes from the library's shared constant, and assigning CacheTimeOut has
            ' no effect.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Ignore
        End Set
    End Property

    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As Pesticides
        rpt = New Pesticides
        ' A new report object is built on each call, and Site is passed on so the report sees the
        ' same designer site as this component.
        rpt.Site = Site
        Return rpt
    End Function

    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey

        Dim key As String
        key = Nothing

        Return key

        ' if key is null, the ReportSource layer will
        ' generate one automatically...otherwise it will
        ' use this key for cache.
    End Function

#End Region


End Class
