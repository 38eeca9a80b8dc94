' Strongly typed Crystal Reports wrapper for the Pesticides report. ResourceName pins the base
' ReportClass to the "Pesticides.rpt" definition, and the read-only section properties expose the
' report's ten sections by position. The property names follow the design's group header, detail
' and group footer sections. Each getter only indexes ReportDefinition.Sections, though, so a name
' stays true only while the sections keep their order.
Imports System.ComponentModel

Public Class Pesticides
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Overrides Property ResourceName() As String
        Get
            ' The setter discards assignments, so this name is always the one the base class uses
            ' to find the report definition.
            Return "Pesticides.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Section Controls"
    ''' <summary>
    ''' Hidden from designer serialization and the property browser, so the designer neither stores
    ''' nor shows it, and the value is read from the loaded definition on each call.
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(0)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(1)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' The group header sits third in the section list at index 2, after Section1 and
            ' Section2, and its matching footer is at index 7.
            Return MyBase.ReportDefinition.Sections(2)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(3)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Two detail sections follow each other at indices 3 and 4, with a third at index 6
            ' after Section3. Inserting a section in the design before any of them shifts every
            ' later index.
            Return MyBase.ReportDefinition.Sections(4)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(5)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property DetailSection3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(6)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property GroupFooterSection1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(7)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return MyBase.ReportDefinition.Sections(8)
        End Get
    End Property
    <Browsable(False), _
    DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Index 9 is the highest position read, so this getter assumes the layout has at least
            ' ten sections.
            Return MyBase.ReportDefinition.Sections(9)
        End Get
    End Property

#End Region

End Class
