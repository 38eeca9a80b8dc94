Imports CrystalDecisions.Windows.Forms
Imports WINPST

' The tests share the program's folder, where the queue and the reports keep their files.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The Reports dialog shows and exports what the queue wrote, and the rules of the code it runs.</summary>
Public Class ReportsDialogTests
    Implements IDisposable

    ''' <summary>
    ''' The startup folder, where the queue XML files, RptOptions.xml, the ILPHR files and the
    ''' Exports folder are written and looked for.
    ''' </summary>
    Private ReadOnly sDir As String = Application.StartupPath

    ''' <summary>Two soils and two pesticides queued, with their ratings, as the selection screen writes them.</summary>
    Private Shared Sub WriteQueue()
        ' Two soils and two pesticides; rebuilding the interactions from them gives 2 × 2 = 4
        ' ratings. Each collection's CreateXMLFile then writes the file the dialog reads.
        Dim colSoils As New clsSoilsCollection
        Dim colAIs As New clsAIsCollection
        Dim colInters As New clsInteractionsCollection
        For Each sMusym As String In {"152A", "154A"}
            colSoils.Add(New clsSoil With {.COMP_NAME = "Drummer", .MUSYM = sMusym, .SSAID = "IL999", .SLP = "HIGH", .SSRP = "LOW", .SARP = "LOW"})
        Next
        For Each sName As String In {"ATRAZINE", "SIMAZINE"}
            colAIs.Add(New clsActiveIngredient With {.Name = sName, .RegNum = "099999-0001", .PLP = "HIGH", .PSRP = "LOW", .PARP = "LOW", .EATHuman = "HIGH",
                .HL = "", .KOC = "", .SOL = "", .APPAREA = "", .APPMETH = "", .APPRATE = ""})
        Next
        ' The interactions are built from the two filled collections, so the rebuild must come
        ' after both loops.
        colInters.ReBuildInteractionCollection(colSoils, colAIs)
        colSoils.CreateXMLFile()
        colAIs.CreateXMLFile()
        colInters.CreateXMLFile()
    End Sub

    ''' <summary>The rows a report window shows, one string per row, cells joined by "|".</summary>
    Private Shared Function ShownRows(ByVal frmView As Form) As IEnumerable(Of String)
        ' Walks each CrystalReportViewer, its single TabControl (Single throws if there is none or
        ' more than one), every page's grids and every row. For example, cells "A", "ATRAZINE", "I
        ' (<dry>)", "B" give "A|ATRAZINE|I (<dry>)|B".
        Return From viewer In frmView.Controls.OfType(Of CrystalReportViewer)
               From page In viewer.Controls.OfType(Of TabControl).Single().TabPages.Cast(Of TabPage)
               From grid In page.Controls.OfType(Of DataGridView)
               From row In grid.Rows.Cast(Of DataGridViewRow)
               Select String.Join("|", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)))
    End Function

    ''' <summary>Clicks OK on the dialog and closes each window it opens, returning their rows and titles.</summary>
    Private Shared Function RunDialog() As List(Of String)
        ' Each window's rows go in first and its title after. Titles are therefore the entries
        ' without "|", which the first test uses to count the windows that opened.
        Dim colSeen As New List(Of String)
        Using tmr As New Timer With {.Interval = 200}, frm As frmReports = frmReports.GetInstance()
            AddHandler tmr.Tick, Sub()
                                     ' Every open form other than the dialog counts as a report
                                     ' window. ToList snapshots the list because Close removes
                                     ' forms from OpenForms.
                                     For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot frm).ToList()
                                         colSeen.AddRange(ShownRows(frmOpen))
                                         colSeen.Add(frmOpen.Text)
                                         frmOpen.Close()
                                     Next
                                 End Sub
            ' Started before OK is clicked, so its ticks can read and close windows that open
            ' while the click is still running.
            tmr.Start()
            frm.mnNotify = New MNMsgNotify
            frm.Show()
            frm.AcceptButton.PerformClick()
        End Using
        Return colSeen
    End Function

    <Fact>
    Public Sub ChosenReportShowsTheQueuedPesticidesAndRatings()
        WriteQueue()
        ' xxRptOptions is shared through frmMDI, so it is cleared first. Only ILPHR has ShowReport
        ' set; the Interactions entry asks only for ratings and the other columns.
        frmMDI.xxRptOptions.Clear()
        frmMDI.xxRptOptions.Add(New clsRptOption With {.ReportName = "ILPHR", .ShowReport = True})
        frmMDI.xxRptOptions.Add(New clsRptOption With {.ReportName = "Interactions", .ShowRatings = True, .ShowTheOther = True})
        frmMDI.bExportPesticides = False
        frmMDI.bExportSoils = False
        frmMDI.bExportInteractions = False
        Dim colSeen As List(Of String) = RunDialog()
        ' The one title is ILPHR, so the Interactions entry, without ShowReport, opened no window.
        Assert.Equal({"ILPHR"}, colSeen.Where(Function(s) Not s.Contains("|")))
        Assert.Contains(colSeen, Function(s) s.Contains("|ATRAZINE|I (<dry>)|"))
        Assert.Contains(colSeen, Function(s) s.Contains("|SIMAZINE|I (<dry>)|"))
        Assert.Contains(colSeen, Function(s) s.Contains("|Reg No: 099999-0001|"))
        ' OK also writes the chosen options to RptOptions.xml.
        Assert.Contains("<ReportName>ILPHR</ReportName>", File.ReadAllText(Path.Combine(sDir, "RptOptions.xml")))
    End Sub

    <Fact>
    Public Sub CancelLeavesTheChoicesOfTheLastOK()
        frmMDI.xxRptOptions.Clear()
        ' The options written here are the choices of the last OK, which the dialog loads when it
        ' opens.
        frmMDI.xxRptOptions.Add(New clsRptOption With {.ReportName = "Pesticides", .ReportXPos = 2})
        frmMDI.xxRptOptions.CreateXMLFile()
        Using frm As frmReports = frmReports.GetInstance()
            frm.mnNotify = New MNMsgNotify
            ' BeginInvoke from Shown makes the edits run inside ShowDialog's loop, after the form
            ' has loaded its options. Cancel then ends the dialog.
            AddHandler frm.Shown, Sub() frm.BeginInvoke(New MethodInvoker(Sub()
                                                                              frm.chkRatings.Checked = True
                                                                              frm.lstReports.SelectedIndex = 1
                                                                              frm.btnCancel.PerformClick()
                                                                          End Sub))
            frm.ShowDialog()
        End Using
        ' The next instance shows ratings unchecked, and Pesticides still at position 2. Neither
        ' the shared list nor the file took what Cancel dropped.
        Using frm As frmReports = frmReports.GetInstance()
            frm.Show()
            Assert.False(frm.chkRatings.Checked)
            Assert.Equal(2S, frmMDI.xxRptOptions.Cast(Of clsRptOption).Single(Function(o) o.ReportName = "Pesticides").ReportXPos)
        End Using
    End Sub

    <Fact>
    Public Sub ChosenExportsHoldTheInteractionRatings()
        WriteQueue()
        frmMDI.xxRptOptions.Clear()
        ' No report options and only the interaction export, so no window opens and RunDialog
        ' returns nothing.
        frmMDI.bExportBoth = True
        frmMDI.bExportInteractions = True
        frmMDI.bExportPesticides = False
        frmMDI.bExportSoils = False
        Assert.Empty(RunDialog())
        Dim sLines() As String = File.ReadAllLines(Path.Combine(sDir, "Exports", "InteractionData.txt"))
        ' Five lines: the 2 × 2 = 4 ratings plus one more line.
        Assert.Equal(5, sLines.Length)
        ' Columns are tab-separated, and each rating line holds its pesticide name and soil
        ' symbol.
        Assert.Contains(sLines, Function(s) s.Contains(vbTab & "SIMAZINE" & vbTab) And s.Contains(vbTab & "152A" & vbTab))
        ' With bExportBoth set, an .xls is written beside the text file.
        Assert.True(File.Exists(Path.Combine(sDir, "Exports", "InteractionData.xls")))
    End Sub

    <Fact>
    Public Sub ILPHRFilesNeedQueuedSoils()
        WriteQueue()
        ' Overwrites Soils.xml with an empty collection after WriteQueue, so only the soils are
        ' missing while pesticides and interactions remain.
        Call New clsSoilsCollection().CreateXMLFile()
        Call New clsRptOptionCollection() From {New clsRptOption With {.ReportName = "Interactions"}}.CreateXMLFile()
        ' CreateILPHRFiles returns a message naming the empty file and writes no ILPHR1.xml.
        Assert.Equal("File: Soils.xml is empty", New putILPHRFiles().CreateILPHRFiles())
        Assert.False(File.Exists(Path.Combine(sDir, "ILPHR1.xml")))
    End Sub

    <Fact>
    Public Sub InteractionExportNeedsARatingForEachSoilAndPesticide()
        WriteQueue()
        Dim colInters As New clsInteractionsCollection
        ' One empty rating replaces the four written by WriteQueue, so the interactions no longer
        ' cover each soil and pesticide pair.
        colInters.Add(New clsInteractionRating)
        colInters.CreateXMLFile()
        Dim sFile As String = Path.Combine(sDir, "InteractionData.txt")
        Assert.Equal("Export data source files are invalid.", New putExportInteractionFiles().PutInteractionExports("", sFile))
        Assert.False(File.Exists(sFile))
    End Sub

    ''' <summary>
    ''' Runs after each test and removes everything these tests can leave in the startup folder,
    ''' including the whole Exports folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each sFile As String In {"Soils.xml", "Pesticides.xml", "Interactions.xml", "RptOptions.xml", "ILPHR1.xml", "ILPHR2.xml"}
            File.Delete(Path.Combine(sDir, sFile))
        Next
        If Directory.Exists(Path.Combine(sDir, "Exports")) Then Directory.Delete(Path.Combine(sDir, "Exports"), True)
    End Sub
End Class
