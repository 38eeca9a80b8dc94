' Stands in for Crystal Reports' CrystalDecisions.ReportSource; it is not Crystal Reports.
Namespace CrystalDecisions.ReportSource

    ''' <summary>What a component that hands out reports implements.</summary>
    Public Interface ICachedReport
        Property IsCacheable() As Boolean
        Property ShareDBLogonInfo() As Boolean
        Property CacheTimeOut() As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        ''' <summary>This stand-in keeps no cache of reports, so nothing is kept for any time.</summary>
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.Zero
    End Class

End Namespace
