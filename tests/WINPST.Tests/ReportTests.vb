Imports CrystalDecisions.Windows.Forms
Imports WINPST

''' <summary>A report built by the program shows the rows the queue wrote beside the program.</summary>
Public Class ReportTests
    <Fact>
    Public Sub PesticidesReportShowsTheQueuedPesticides()
        Dim colAIs As New clsAIsCollection
        For Each sName As String In {"ATRAZINE", "SIMAZINE"}
            Dim objAI As New clsActiveIngredient
            objAI.Name = sName
            colAIs.Add(objAI)
        Next
        colAIs.CreateXMLFile()
        Try
            Using frm As New Form
                Dim viewer As New CrystalReportViewer With {.ReportSource = New CachedPesticides().CreateReport()}
                frm.Controls.Add(viewer)
                frm.Show()
                Dim page As TabPage = viewer.Controls.OfType(Of TabControl).Single().TabPages.Cast(Of TabPage).Single(Function(p) p.Text = "Pesticides")
                Dim grid As DataGridView = page.Controls.OfType(Of DataGridView).Single()
                Assert.Equal({"ATRAZINE", "SIMAZINE"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Name").Value)))
            End Using
        Finally
            File.Delete(Path.Combine(Application.StartupPath, "Pesticides.xml"))
        End Try
    End Sub
End Class
