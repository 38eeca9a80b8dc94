Imports WINPST

''' <summary>Open New > Search: a word is looked for in the text columns of the AI, name and product tables.</summary>
Public Class SearchTests
    <Fact>
    Public Sub SearchListsEachMatchAndRefusesAnEmptyWord()
        ' GetTempFileName creates an empty file, so the copy must overwrite it.
        Dim sDB As String = Path.GetTempFileName()
        File.Copy(Path.Combine(Application.StartupPath, "WinPst31.mdb"), sDB, True)
        sgblMainDBPath = sDB
        Dim colPopups As New List(Of String)
        Using tmr As New Timer With {.Interval = 200}, frm As New frmSrchCriteria
            ' Every 200 ms it records the type name of each modal form and closes it, so a message
            ' about bad input cannot block the search; the list counts the messages.
            AddHandler tmr.Tick, Sub()
                                     For Each frmModal As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                         colPopups.Add(frmModal.GetType().Name)
                                         frmModal.Close()
                                     Next
                                 End Sub
            tmr.Start()
            frm.Show()
            ' Puts the word in the text box, calls the click handler directly, and returns the
            ' result rows as "table|column|value". It returns Nothing when no results window is
            ' open.
            Dim Search = Function(sWord As String) As IEnumerable(Of String)
                             frm.Controls("txtSearchValue").Text = sWord
                             frm.butStartSearch_Click(frm, EventArgs.Empty)
                             Dim frmResults As Form = Application.OpenForms.OfType(Of frmSrchResults).SingleOrDefault()
                             If frmResults Is Nothing Then Return Nothing
                             Return CType(CType(frmResults.Controls("DataGrid1"), DataGrid).DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray))
                         End Function
            ' A blank word opens no results window and exactly one modal message.
            Assert.Null(Search("  "))
            Assert.Single(colPopups)
            ' Matching ignores case. Each match becomes one row naming its table, column and
            ' value.
            Assert.Equal({"Ais|AI_NAME|Samplazine", "Chemname|PC_NAME|Samplazine", "Chemname|PC_NAME|Samplazine technical", "Products|PROD_NAME|Samplazine 4L"}, Search("sampl"))
            Assert.Empty(Search("xyzzy"))
            ' The underscore is matched literally, not as a one-character wildcard, so "zine_4"
            ' misses the product whose name has a space in that place.
            Assert.Empty(Search("zine_4"))
            ' The results window stays open after the last search, so it is closed before the
            ' Using ends.
            Application.OpenForms.OfType(Of frmSrchResults).Single().Close()
        End Using
        File.Delete(sDB)
    End Sub
End Class
