' Binds a Crystal Reports document to the embedded "ILPHR.rpt" layout and exposes its eight
' sections by position. It also supplies a companion component that a report cache or viewer can
' use to build fresh copies of that report. ILPHR derives from ReportClass: ResourceName tells the
' engine which layout to load, and each section property then reads ReportDefinition.Sections by
' index. CachedILPHR implements ICachedReport with fixed settings that ignore assignment, and
' CreateReport hands out a new ILPHR each time.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel


Public Class ILPHR
    Inherits ReportClass

    ''' <summary>
    ''' The setter discards any value, so the report always loads ILPHR.rpt; pointing at another
    ''' layout means changing the getter.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "ILPHR.rpt"
        End Get
        Set(ByVal value As String)
            ' do nothing
        End Set
    End Property

    ''' <summary>
    ''' Every section property reads by position, so its index must match the section order stored
    ''' in the .rpt. The attributes hide it from the property grid and from designer serialization.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    ''' <summary>
    ''' The names do not follow the order: PageHeaderSection1 is index 2, after PageHeaderSection2
    ''' at index 1, so go by the index.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property ReportFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property

    ''' <summary>
    ''' The page footer comes last, at index 7, after the report footer at index 6.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PageFooterSection1() As Section
        Get
            Return Me.ReportDefinition.Sections(7)
        End Get
    End Property

End Class

<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedILPHR
    Inherits Component
    Implements CrystalDecisions.ReportSource.ICachedReport

    ''' <summary>
    ''' Always reports True; assignments are silently ignored.
    ''' </summary>
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' Always False, so each created report keeps its own database logon; the setter does nothing.
    ''' </summary>
    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' do nothing here
        End Set
    End Property

    ''' <summary>
    ''' Returns the library's default timeout whatever is assigned.
    ''' </summary>
    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As TimeSpan)
            ' do nothing here
        End Set
    End Property

    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim oRpt As New ILPHR
        ' Passing on this component's Site places the new report in the same container as the
        ' component that created it.
        oRpt.Site = Me.Site
        Return oRpt
    End Function

    ''' <summary>
    ''' Always returns Nothing, so no request-specific cache key is supplied.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function

End Class
