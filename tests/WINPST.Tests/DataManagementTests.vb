Imports WINPST

''' <summary>
''' Data Management on copies of the shipped databases: a soil survey area read from the soil
''' database into SoilLoaded, the cached-area delete, Save and Cancel, an AI's name and the user's
''' products.
''' </summary>
Public Class DataManagementTests
    Implements IDisposable

    Private ReadOnly sMain As String
    Private ReadOnly sSoil As String
    Private ReadOnly aGlobals() As String = {sgblMainDBPath, sgblSSURGODBPath, sgblstssaid, sgblSiteName}
    ''' <summary>The files beside the program that closing the dialog writes, with their content before the test.</summary>
    Private ReadOnly dicWritten As New Dictionary(Of String, String)
    Private nAsked As Integer

    Public Sub New()
        Dim sDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sDir)
        sMain = Path.Combine(sDir, "WinPst31.mdb")
        sSoil = Path.Combine(sDir, "SSURGO.mdb")
        File.Copy(Path.Combine(Application.StartupPath, "WinPst31.mdb"), sMain)
        File.Copy(Path.Combine(Application.StartupPath, "Sample", "SSURGO.mdb"), sSoil)
        For Each sFile As String In {"setmaindbpath.txt", "setssurgodbpath.txt", "UserOptions.xml"}
            sFile = Path.Combine(Application.StartupPath, sFile)
            dicWritten(sFile) = If(File.Exists(sFile), File.ReadAllText(sFile), Nothing)
        Next
        sgblMainDBPath = sMain
        sgblSSURGODBPath = sSoil
        SetGlobalUserOptions(sMain)
    End Sub

    ''' <summary>Reads the chosen survey areas (sgblstssaid) as the selection screen does.</summary>
    Private Function LoadSoils() As DataTable
        Dim objSoil As New WinPstSoil With {.DBPath = sSoil, .WINPSTDBPath = sMain}
        Return objSoil.chkForSoilLoaded(New dsSoils, Split(sgblstssaid, "|")).Tables("Soil_ma")
    End Function

    Private Function CachedAreas() As DataTable
        Return GetCachedSSURGOInfo(sMain).Tables("CACHEDInfo")
    End Function

    Private Shared Function Shown(ByVal lst As ListBox) As String()
        Return lst.Items.Cast(Of Object).Select(Function(o) lst.GetItemText(o)).ToArray()
    End Function

    ''' <summary>
    ''' Opens Data Management as the menu does, runs the action once it shows, answers Yes to what it
    ''' asks (counted in nAsked; a timer of its own, as a timer does not tick inside its own handler),
    ''' closes it if the action did not, and rethrows what the action threw.
    ''' </summary>
    Private Function RunDataManagement(ByVal actDo As Action(Of frmDataManagement)) As DialogResult
        Dim exThrown As Exception = Nothing
        Using tmrDo As New Timer With {.Interval = 100}, tmrAsk As New Timer With {.Interval = 100},
              frm As New frmDataManagement With {.mnNotify = New MNMsgNotify}
            AddHandler tmrAsk.Tick, Sub()
                                        For Each dlgAsk As frmMsgDialog In Application.OpenForms.OfType(Of frmMsgDialog).ToList()
                                            nAsked += 1
                                            dlgAsk.btnYes.PerformClick()
                                        Next
                                    End Sub
            AddHandler tmrDo.Tick, Sub()
                                       tmrDo.Stop()
                                       Try
                                           actDo(frm)
                                       Catch ex As Exception
                                           exThrown = ex
                                       End Try
                                       If frm.Visible Then frm.Close()
                                   End Sub
            tmrAsk.Start()
            tmrDo.Start()
            RunDataManagement = frm.ShowDialog()
        End Using
        If exThrown IsNot Nothing Then Throw exThrown
    End Function

    <Fact>
    Public Sub AreaIsReadFromTheSoilDatabaseOnlyWhenNotCached()
        ' The shipped main database holds the sample area, with no date added: it is not read again.
        Assert.Equal(7, LoadSoils().Rows.Count)
        Assert.Equal("", CachedAreas().Rows(0)("AddDate"))

        DeleteCachedSSURGOInfo(sMain, "ma", "999")
        Dim colSoils = From r In LoadSoils().Rows.Cast(Of DataRow)
                       Order By r("COMP_NAME"), r("HYDRO")
                       Select String.Join("|", {"COMP_NAME", "HYDRO", "TEXTURE", "KFACT", "USER_OM", "WTKIND", "WTBEG", "WTEND", "WTDEPL", "WTDEPH", "HWT_LT_24"}.Select(Function(sCol) r(sCol).ToString))
        Assert.Equal({"Alderbrook|B|FSL|0.28|2|PERCH|APR|APR|1|2|False",
                      "Peatmeadow|D|MUCK|0.02|60|APPAR|JAN|DEC|0|2|True",
                      "Rock outcrop|D|||||||||False",
                      "Sandhollow|A|LS|0.17|1||||||False",
                      "Stonyridge|C|GR-L|0.24|3||||||False",
                      "Wetspot|B|SIL|0.24|5|APPAR|MAR|MAY|0|1.5|False",
                      "Wetspot|D|SIL|0.24|5|APPAR|MAR|MAY|0|1.5|True"}, colSoils)
        Assert.NotEqual("", CachedAreas().Rows(0)("AddDate"))
    End Sub

    <Fact>
    Public Sub DeleteCachedRemovesTheTickedArea()
        RunDataManagement(Sub(frm)
                              frm.TabControl1.SelectedTab = frm.tabMainDB
                              DirectCast(frm.grdSelect.DataSource, DataTable).Rows(0)("Selected") = 1
                              ' As a check box click does: the grid moves to the cell it changed.
                              frm.grdSelect.CurrentCell.MoveTo(1, frm.grdSelect.NameToColIndex("Selected"))
                              frm.btnDeleteCache.PerformClick()
                              Assert.Equal(0, frm.grdSelect.Binder.RecordCount)
                              ' The Soils tab no longer shows the area as cached.
                              Assert.Equal("", frm.lvSurveyAreas.Items(0).SubItems(3).Text)
                          End Sub)
        Assert.Equal(1, nAsked)
        Assert.Equal(0, CachedAreas().Rows.Count)
    End Sub

    <Fact>
    Public Sub SaveKeepsTheChosenSoilDatabaseAndAreasAndCancelDoesNot()
        Dim sPathFile As String = Path.Combine(Application.StartupPath, "setssurgodbpath.txt")
        ' The path file as the first start leaves it.
        File.WriteAllText(sPathFile, sSoil)
        Assert.Equal(DialogResult.Cancel, RunDataManagement(Sub(frm)
                                                                frm.cbxDBSSURGODatabaseDefault.Checked = True
                                                                frm.btnCancel.PerformClick()
                                                            End Sub))
        Assert.Equal(sSoil, File.ReadAllText(sPathFile))
        ' With no area ticked and one not cached, Save asks first.
        DeleteCachedSSURGOInfo(sMain, "ma", "999")
        Assert.Equal(DialogResult.OK, RunDataManagement(Sub(frm)
                                                            frm.cbxDBSSURGODatabaseDefault.Checked = True
                                                            frm.btnClose.PerformClick()
                                                        End Sub))
        Assert.Equal(1, nAsked)
        Assert.Equal(sDatabaseSSURGO, File.ReadAllText(sPathFile))
        sgblstssaid = Nothing
        SetGlobalUserOptions(sMain)
        Assert.Equal("", sgblstssaid)
    End Sub

    <Fact>
    Public Sub SetNameGivesAnAIItsAlternateName()
        RunDataManagement(Sub(frm)
                              frm.TabControl1.SelectedTab = frm.tabAI
                              frm.lstAI.SelectedIndex = frm.lstAI.FindStringExact("Exampleron")
                              Assert.Equal({"Exampleron", "Exampleuron"}, Shown(frm.lstAltNames))
                              frm.lstAltNames.SelectedIndex = 1
                              frm.btnSetName.PerformClick()
                          End Sub)
        RunDataManagement(Sub(frm) Assert.Contains("Exampleuron", Shown(frm.lstAI)))
    End Sub

    <Fact>
    Public Sub ArrowsMoveProductsIntoAndOutOfTheUsersList()
        RunDataManagement(Sub(frm)
                              frm.TabControl1.SelectedTab = frm.tabChemical
                              frm.lstProducts.ClearSelected()
                              frm.lstProducts.SetSelected(frm.lstProducts.FindStringExact("Placebo 2F"), True)
                              frm.btnAddProduct.PerformClick()
                              frm.lstUserProducts.ClearSelected()
                              frm.lstUserProducts.SetSelected(frm.lstUserProducts.FindStringExact("Examplex 50 WP"), True)
                              frm.btnRemoveProduct.PerformClick()
                          End Sub)
        RunDataManagement(Sub(frm) Assert.Equal({"Placebo 2F"}, Shown(frm.lstUserProducts)))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        sgblMainDBPath = aGlobals(0)
        sgblSSURGODBPath = aGlobals(1)
        sgblstssaid = aGlobals(2)
        sgblSiteName = aGlobals(3)
        For Each kv As KeyValuePair(Of String, String) In dicWritten
            If kv.Value Is Nothing Then File.Delete(kv.Key) Else File.WriteAllText(kv.Key, kv.Value)
        Next
    End Sub
End Class
