Imports WINPST

''' <summary>Toxicity Data opened on its own: fish, human and bee rows from the main database and BeeTox.xml, and its search.</summary>
Public Class ToxicityTests
    <Fact>
    Public Sub ShowsEachToxicitySetAndNarrowsItWithoutAnotherScreenOpenedFirst()
        ' GetTempFileName creates an empty file, so the copy must overwrite it.
        Dim sDB As String = Path.GetTempFileName()
        File.Copy(Path.Combine(Application.StartupPath, "WinPst31.mdb"), sDB, True)
        sgblMainDBPath = sDB
        ' Clearing the cached connection and bee data makes the form load both itself, as if no
        ' other screen had opened first.
        _sconnect = Nothing
        dsBeeToxData = Nothing
        Dim sLog As String = Path.Combine(Application.StartupPath, "WinPstErrorLog.txt")
        ' Deleting the log first means the last check sees only errors this test caused.
        File.Delete(sLog)
        Using frm As New frmBrowse With {.mnNotify = New MNMsgNotify}
            frm.Show()
            Dim Shown = Function() CType(frm.DataGridView1.DataSource, DataView).Cast(Of DataRowView).Select(Function(r) CStr(r("CHEMICAL")))
            Assert.Equal({"Samplazine", "Mockachlor", "Exampleron", "Demophos", "Placebomate"}, Shown())
            frm.txtContains.Text = "demo"
            Assert.Equal({"Demophos"}, Shown())
            ' "*" is matched literally, so "de*m" finds nothing even though a name starts with
            ' "Dem".
            frm.txtContains.Text = "de*m"
            Assert.Empty(Shown())
            frm.rdoHuman.Checked = True
            frm.rdoContains.Checked = True
            frm.txtContains.Text = "o"
            Assert.Equal({"Demophos", "Exampleron", "Mockachlor", "Placebomate"}, Shown())
            ' The third search column narrows the human rows to one match for "9002".
            frm.cboFind.SelectedIndex = 2
            frm.txtContains.Text = "9002"
            Assert.Equal({"Mockachlor"}, Shown())
            frm.rdoBee.Checked = True
            frm.txtContains.Text = ""
            ' The bee data from BeeTox.xml lists four of the five chemicals.
            Assert.Equal({"Samplazine", "Mockachlor", "Demophos", "Placebomate"}, Shown())
        End Using
        File.Delete(sDB)
        Assert.False(File.Exists(sLog) AndAlso File.ReadAllText(sLog).Contains("frmBrowse"))
    End Sub
End Class
