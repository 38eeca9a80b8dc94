' Stands in for Crystal Reports' CrystalDecisions.CrystalReports.Engine; it is not Crystal Reports.
' A report here is a small XML file: <Report Title="..."> with one <Data File="x.xml"/> per data file
' it shows and one <Section Name="..."/> per section.
Namespace CrystalDecisions.CrystalReports.Engine

    ''' <summary>A loaded report: its title, the data files it shows and its sections.</summary>
    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private m_Definition As ReportDefinition
        Friend Title As String
        Friend DataFiles As New List(Of String)

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                LoadReport()
                Return m_Definition
            End Get
        End Property

        ''' <summary>Reads a report file from the stream.</summary>
        Friend Sub Load(ByVal stream As Stream)
            Dim doc As New XmlDocument
            doc.Load(stream)
            Title = doc.DocumentElement.GetAttribute("Title")
            DataFiles.Clear()
            For Each node As XmlElement In doc.DocumentElement.SelectNodes("Data")
                DataFiles.Add(node.GetAttribute("File"))
            Next
            Dim colSections As New List(Of Section)
            For i As Integer = 1 To doc.DocumentElement.SelectNodes("Section").Count
                colSections.Add(New Section)
            Next
            m_Definition = New ReportDefinition(New Sections(colSections))
        End Sub

        ''' <summary>A document loaded from a file already holds its report.</summary>
        Friend Overridable Sub LoadReport()
            If m_Definition Is Nothing Then Throw New InvalidOperationException("No report is loaded.")
        End Sub

        Friend ReadOnly Property IsLoaded() As Boolean
            Get
                Return m_Definition IsNot Nothing
            End Get
        End Property
    End Class

    ''' <summary>A report built into the program: it loads the embedded resource named ResourceName.</summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName() As String

        Friend Overrides Sub LoadReport()
            If IsLoaded Then Return
            Using stream As Stream = Me.GetType().Assembly.GetManifestResourceStream(ResourceName)
                If stream Is Nothing Then
                    Throw New InvalidOperationException("The report " & ResourceName & " is not embedded in " & Me.GetType().Assembly.GetName().Name & ".")
                End If
                Load(stream)
            End Using
        End Sub
    End Class

    Public Class ReportDefinition
        Private ReadOnly m_Sections As Sections

        Friend Sub New(ByVal colSections As Sections)
            m_Sections = colSections
        End Sub

        Public ReadOnly Property Sections() As Sections
            Get
                Return m_Sections
            End Get
        End Property
    End Class

    Public Class Sections
        Private ReadOnly m_List As List(Of Section)

        Friend Sub New(ByVal colSections As List(Of Section))
            m_List = colSections
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return m_List(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

End Namespace
