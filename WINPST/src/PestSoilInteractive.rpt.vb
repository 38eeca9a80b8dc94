''' <summary>
''' Strongly typed Crystal Reports wrapper for one report. ResourceName always returns
''' "PestSoilInteractive.rpt" and discards any value assigned to it, so the base ReportClass always
''' looks up that one report definition. Section1 through Section5 return the report's sections by
''' position only, Sections(0) to Sections(4). They stay correct only while the layout keeps at
''' least five sections in that order. Adding, removing or reordering sections in the design changes
''' which section each property returns. The attributes keep the properties out of designer
''' serialization and the property browser, and each value is read from the loaded definition on
''' every call.
''' </summary>
Public Class PestSoilInteractive
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "PestSoilInteractive.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Section Controls"
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(0)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(1)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(2)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(3)
        End Get
    End Property
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(4)
        End Get
    End Property

#End Region

End Class
