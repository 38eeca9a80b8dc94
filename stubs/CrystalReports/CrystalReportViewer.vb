' Stands in for Crystal Reports' CrystalDecisions.Windows.Forms.CrystalReportViewer; it is not Crystal
' Reports. It shows the report's title and, on one tab per data file, the rows of that file as a table.
' The data files are read from the program's folder, where the program writes them.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private m_ReportSource As Object
        Private ReadOnly lblTitle As New Label
        Private ReadOnly tabData As New TabControl

        Public Property ActiveViewIndex() As Integer
        Public Property DisplayGroupTree() As Boolean
        Public Property SelectionFormula() As String
        Public Property ShowCloseButton() As Boolean
        Public Property ViewTimeSelectionFormula() As String

        Public Sub New()
            lblTitle.Dock = DockStyle.Top
            lblTitle.Height = 28
            lblTitle.TextAlign = ContentAlignment.MiddleLeft
            tabData.Dock = DockStyle.Fill
            Controls.Add(tabData)
            Controls.Add(lblTitle)
        End Sub

        ''' <summary>A report (ReportDocument) or the path of a report file; "" shows nothing.</summary>
        Public Property ReportSource() As Object
            Get
                Return m_ReportSource
            End Get
            Set(ByVal value As Object)
                m_ReportSource = value
                ShowReport()
            End Set
        End Property

        Private Sub ShowReport()
            tabData.TabPages.Clear()
            lblTitle.Text = ""
            Dim report As ReportDocument = TryCast(m_ReportSource, ReportDocument)
            Try
                If report Is Nothing AndAlso TypeOf m_ReportSource Is String AndAlso CStr(m_ReportSource) <> "" Then
                    report = New ReportDocument
                    Using stream As New FileStream(CStr(m_ReportSource), FileMode.Open, FileAccess.Read)
                        report.Load(stream)
                    End Using
                End If
                If report Is Nothing Then Return
                report.LoadReport()
            Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is InvalidOperationException
                lblTitle.Text = "The report could not be loaded: " & ex.Message
                Return
            End Try
            lblTitle.Font = New Font(Font.FontFamily, Font.Size + 4, FontStyle.Bold)
            lblTitle.Text = report.Title
            For Each sFile As String In report.DataFiles
                tabData.TabPages.Add(DataPage(sFile))
            Next
        End Sub

        ''' <summary>A tab with the rows of one data file, or a note that the file is not there.</summary>
        Private Function DataPage(ByVal sFile As String) As TabPage
            Dim page As New TabPage(Path.GetFileNameWithoutExtension(sFile))
            Dim sPath As String = Path.Combine(Application.StartupPath, sFile)
            If Not File.Exists(sPath) Then
                page.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = sFile & " was not found in " & Application.StartupPath & "."})
                Return page
            End If
            Dim ds As New DataSet
            ds.ReadXml(sPath)
            Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}
            If ds.Tables.Count > 0 Then grid.DataSource = ds.Tables(0)
            page.Controls.Add(grid)
            Return page
        End Function

    End Class

End Namespace
