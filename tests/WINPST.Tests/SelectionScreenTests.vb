Imports System.Reflection
Imports WINPST

''' <summary>
''' The program started as its users start it, on a copy of the shipped main database and the sample
''' soil database, with its selection screen open.
''' </summary>
Public Class StartedProgram
    Implements IDisposable

    ''' <summary>
    ''' An xUnit class fixture: one instance is built once, shared by every test in
    ''' SelectionScreenTests, and disposed after them.
    ''' </summary>
    Public ReadOnly frmMain As frmMDI
    Public ReadOnly frmSelect As frmQUE
    Public ReadOnly sMainDB As String

    Public Sub New()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sDir)
        ' The main database is copied into a folder of its own under its shipped name.
        sMainDB = Path.Combine(sDir, "WinPst31.mdb")
        File.Copy(Path.Combine(Application.StartupPath, "WinPst31.mdb"), sMainDB)
        ' The program reads the main and soil database paths from these two files in the startup
        ' folder. The first test checks that sgblMainDBPath equals this copy.
        File.WriteAllText(Path.Combine(Application.StartupPath, "setmaindbpath.txt"), sMainDB)
        File.WriteAllText(Path.Combine(Application.StartupPath, "setssurgodbpath.txt"), Path.Combine(Application.StartupPath, "Sample", "SSURGO.mdb"))
        frmMain = New frmMDI
        frmMain.Show()
        ' Lets the messages queued by Show run before the selection screen instance is taken.
        Application.DoEvents()
        frmSelect = frmQUE.GetInstance()
    End Sub

    ''' <summary>Raises a handler the form joins to a control, such as a tab click.</summary>
    Public Sub Raise(ByVal sHandler As String)
        ' Handlers are non-public instance methods found by name. One with no parameters gets
        ' none; any other gets the form as sender and empty EventArgs. An unknown name leaves mi
        ' as Nothing, and the Invoke then throws.
        Dim mi As MethodInfo = frmSelect.GetType().GetMethod(sHandler, BindingFlags.NonPublic Or BindingFlags.Instance)
        mi.Invoke(frmSelect, If(mi.GetParameters().Length = 0, Nothing, {frmSelect, EventArgs.Empty}))
    End Sub

    Public Sub ShowTab(ByVal tabPage As TabPage)
        frmSelect.TabControl1.SelectedTab = tabPage
        ' The tab's click handler is raised by hand after the tab is set, as a user's click would
        ' raise it.
        Raise("TabControl1_Click")
    End Sub

    ''' <summary>Adds the rows at the given positions of the current tab's grid.</summary>
    Public Sub AddRows(ByVal grid As WINPSTGrid, ByVal ParamArray aRows() As Integer)
        ' For each position the row is made current and selected, Add is clicked, and the row is
        ' unselected, so each Add sees only that one row selected.
        For Each iRow As Integer In aRows
            grid.CurrentRowIndex = iRow
            grid.Select(iRow)
            frmSelect.btnAdd.PerformClick()
            grid.UnSelect(iRow)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        frmMain.Close()
        File.Delete(Path.Combine(Application.StartupPath, "setmaindbpath.txt"))
        File.Delete(Path.Combine(Application.StartupPath, "setssurgodbpath.txt"))
    End Sub
End Class

''' <summary>The selection screen's queue, interactions and scenarios, through its own handlers.</summary>
Public Class SelectionScreenTests
    Implements IClassFixture(Of StartedProgram)

    Private ReadOnly prg As StartedProgram
    Private ReadOnly frm As frmQUE

    ''' <summary>
    ''' Runs before each test on the shared screen. It selects every queued soil and pesticide and
    ''' removes them, so each test starts with an empty queue.
    ''' </summary>
    Public Sub New(ByVal prg As StartedProgram)
        Me.prg = prg
        frm = prg.frmSelect
        frm.lvSoils.Items.Cast(Of ListViewItem).ToList.ForEach(Sub(i) i.Selected = True)
        frm.lvChemicals.Items.Cast(Of ListViewItem).ToList.ForEach(Sub(i) i.Selected = True)
        frm.btnRemove.PerformClick()
    End Sub

    Private Sub QueueTwoSoilsAndTwoPesticides()
        prg.ShowTab(frm.tabSoils)
        ' Soil rows 0 and 3 and pesticide rows 0 and 2: two of each.
        prg.AddRows(frm.grdQUESoil, 0, 3)
        prg.ShowTab(frm.tabAIs)
        prg.AddRows(frm.grdAIs, 0, 2)
    End Sub

    <Fact>
    Public Sub StartChecksBothDatabasesAndShowsTheSampleSoils()
        Assert.Equal(prg.sMainDB, modScreenFunctions.sgblMainDBPath)
        ' The sample soil database gives 7 soils in the view.
        Assert.Equal(7, frm.dvSoil.Count)
        Assert.Equal("Sample County, Massachusetts: MA999", frm.cboChgSurveyArea.Text)
    End Sub

    <Fact>
    Public Sub AddedSoilsAndPesticidesAreRatedTogetherOnceEach()
        QueueTwoSoilsAndTwoPesticides()
        prg.ShowTab(frm.tabSoils)
        ' Soil row 0 is already queued, so adding it again leaves two soils and 2 × 2 = 4
        ' interactions.
        prg.AddRows(frm.grdQUESoil, 0)
        Assert.Equal(2, frm.lvSoils.Items.Count)
        Assert.Equal(2, frm.lvChemicals.Items.Count)
        Assert.Equal(4, frm.lstvwInteractions.Items.Count)
        Assert.True(frm.btnPreview.Enabled)
        Assert.True(modScreenFunctions.bReportsOk)

        frm.lvSoils.Items(0).Selected = True
        ' Removing one soil leaves 1 × 2 = 2 interactions, and xxSoils keeps the same order as the
        ' list.
        frm.btnRemove.PerformClick()
        Assert.Equal(1, frm.lvSoils.Items.Count)
        Assert.Equal(2, frm.lstvwInteractions.Items.Count)
        Assert.Equal(frm.xxSoils(0).MUSYM, frm.lvSoils.Items(0).Text)
    End Sub

    <Fact>
    Public Sub HighRainfallRatesTheInteractionsAgain()
        QueueTwoSoilsAndTwoPesticides()
        ' Starting from Low whatever an earlier test left, the first interaction's ILP changes
        ' under High and comes back under Low. Rainfall is part of the rating, and switching back
        ' undoes the change.
        frm.rdoRainIsLow.Checked = True
        Dim sLow As String = frm.xxInteractions(0).ILP
        frm.rdoRainIsHigh.Checked = True
        Assert.NotEqual(sLow, frm.xxInteractions(0).ILP)
        Assert.Equal("HIGH", modScreenFunctions.sgblRain)
        frm.rdoRainIsLow.Checked = True
        Assert.Equal(sLow, frm.xxInteractions(0).ILP)
    End Sub

    <Fact>
    Public Sub SavedScenarioComesBackIntoTheQueue()
        QueueTwoSoilsAndTwoPesticides()
        Dim dlg As dfrmScenario = dfrmScenario.GetInstance()
        ' BeginInvoke from Shown makes the edits run inside ShowDialog's loop. WriteValue pushes
        ' the text to the bound source at once, before Update is clicked.
        AddHandler dlg.Shown, Sub() dlg.BeginInvoke(New MethodInvoker(Sub()
                                                                        dlg.editScenario.Text = "Test scenario"
                                                                        dlg.editScenario.DataBindings("Text").WriteValue()
                                                                        dlg.btnUpdate.PerformClick()
                                                                    End Sub))
        ' OK ends the modal dialog, as Save Scenario shows it.
        Assert.Equal(DialogResult.OK, dlg.ShowDialog(frm))

        ' The queue is emptied, so whatever comes back comes from the scenario alone.
        frm.lvSoils.Items.Cast(Of ListViewItem).ToList.ForEach(Sub(i) i.Selected = True)
        frm.lvChemicals.Items.Cast(Of ListViewItem).ToList.ForEach(Sub(i) i.Selected = True)
        frm.btnRemove.PerformClick()
        prg.ShowTab(frm.tabScenario)
        ' A click on the new scenario, the second row, picks it.
        Dim rc As Drawing.Rectangle = frm.grdSavedJobs.GetCellBounds(1, 0)
        ' OnMouseUp is protected, so reflection raises it with a left click 2 pixels inside the
        ' top-left corner of row 1, column 0.
        frm.grdSavedJobs.GetType().GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.grdSavedJobs, {New MouseEventArgs(MouseButtons.Left, 1, rc.X + 2, rc.Y + 2, 0)})
        ' Picking the scenario filters the saved soils view to it.
        Assert.Equal("Test scenario", frm.dvSavedSoils(0)("JobName"))
        ' Add brings back its 2 soils and 2 pesticides, and with them 4 interactions.
        frm.btnAdd.PerformClick()
        Assert.Equal(2, frm.lvSoils.Items.Count)
        Assert.Equal(2, frm.lvChemicals.Items.Count)
        Assert.Equal(4, frm.lstvwInteractions.Items.Count)
    End Sub

    <Fact>
    Public Sub MovingOverAFilteredProductGridLeavesOtherProductsManagementAlone()
        ' Clears USERProducts in the fixture's database copy through sqlite3 before the product
        ' grid is filled.
        ToolsTests.Sqlite(prg.sMainDB, "DELETE FROM USERProducts;")
        prg.ShowTab(frm.tabProducts)
        prg.Raise("FillProdTypeCombo")
        ' Herbicides only: Examplex 50 WP comes first in the view, Demo-Phos 8E first in the table.
        frm.cboProdType.SelectedValue = "H"
        frm.grdProducts.CurrentRowIndex = 0
        ' Row 0 of the herbicide view is made current and synced. Leaving the tab must not change
        ' the stored area or method of the product that comes first in the table.
        prg.Raise("syncProductManagement")
        prg.ShowTab(frm.tabSoils)
        ' Read back from PRODUCTS.
        prg.Raise("FillProdTypeCombo")
        Dim drDemo As DataRow = frm.dtProducts.Select("Prod_Name = 'Demo-Phos 8E'")(0)
        Assert.Equal({"Banded", "Foliar"}, {drDemo("App_Area"), drDemo("APP_METH")})
    End Sub

    <Fact>
    Public Sub SoilSearchMatchingNothingAndClearedShowsEverySoilAgain()
        prg.ShowTab(frm.tabSoils)
        frm.rdoSoilContains.Checked = True
        frm.txtSoilsContains.Text = "zz"
        ' "zz" matches no soil; clearing the search brings back all 7.
        Assert.Equal(0, frm.grdQUESoil.VisibleRowCount)
        frm.txtSoilsContains.Text = ""
        Assert.Equal(7, frm.grdQUESoil.VisibleRowCount)
        ' With no survey area chosen, the percent cutoff and the search still filter.
        frm.txtExcludePCT_COMP.Text = "20"
        frm.cboChgSurveyArea.SelectedIndex = -1
        frm.txtSoilsContains.Text = "ridge"
        Assert.Equal(1, frm.grdQUESoil.VisibleRowCount)
        frm.txtSoilsContains.Text = ""
        ' With the 20 percent cutoff, clearing the search leaves 5 of the 7 soils, so the cutoff
        ' alone removes 2.
        Assert.Equal(5, frm.grdQUESoil.VisibleRowCount)
        ' The cutoff and the first survey area are restored for later tests on the shared screen.
        frm.txtExcludePCT_COMP.Text = ""
        frm.cboChgSurveyArea.SelectedIndex = 0
    End Sub
End Class

''' <summary>The rating rules the queue rests on, each on both sides of a threshold.</summary>
Public Class RatingRuleTests
    <Theory>
    <InlineData(3.0, "HIGH")>
    <InlineData(3.1, "INTERMEDIATE")>
    Public Sub SoilLeachingOfGroupAFallsWithMoreOrganicMatter(ByVal dOM As Double, ByVal sRating As String)
        ' For group A, with the other arguments fixed, organic matter 3.0 still rates HIGH and 3.1
        ' rates INTERMEDIATE. StartsWith is used because ratings come as fixed-width text.
        Assert.StartsWith(sRating, Ratings.SLP("A", dOM, 10, 0.3, False, False))
    End Sub

    <Theory>
    <InlineData(9.9, "HIGH")>
    <InlineData(10.0, "INTERMEDIATE")>
    Public Sub HumanToxicityRatingFallsAtTenPpb(ByVal dPpb As Double, ByVal sRating As String)
        ' The boundary value 10.0 already falls in the lower rating; 9.9 stays HIGH.
        Assert.StartsWith(sRating, Ratings.human_rating(dPpb))
    End Sub

    <Fact>
    Public Sub RunoffIsNotRatedForAMissingSolubility()
        ' With -99999 passed as solubility, both runoff ratings come back as twelve blanks.
        Assert.Equal(Space(12), Ratings.PSRP(50, 200, -99999, "Broadcast", "", ""))
        Assert.Equal(Space(12), Ratings.PARP(50, 2000, -99999, "Broadcast", "", ""))
    End Sub
End Class
