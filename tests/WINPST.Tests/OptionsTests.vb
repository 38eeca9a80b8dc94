Imports WINPST

''' <summary>
''' Options on copies of the shipped databases: Save writes what was changed, Close drops what was
''' not saved, a missing main database is shown as missing, and checked cached areas are deleted.
''' </summary>
Public Class OptionsTests
    Implements IDisposable

    ''' <summary>
    ''' The program's startup folder. Save writes setmaindbpath.txt, UserOptions.xml,
    ''' PstUpdTables.xml and the test assembly's config file here, so every test in this class and
    ''' Dispose read and restore files in it.
    ''' </summary>
    Private ReadOnly sDir As String = Application.StartupPath
    ''' <summary>The shared files Save writes, as they were before the test.</summary>
    Private ReadOnly colKept As New Dictionary(Of String, String)
    ''' <summary>
    ''' Shared so the Shared CopyOfShipped can record each copy it makes; Dispose deletes every
    ''' entry and clears the list, so each test's constructor starts with an empty list.
    ''' </summary>
    Private Shared ReadOnly colCopies As New List(Of String)

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this runs before every test. It keeps the text
    ''' of the two shared files Save overwrites, points both database globals at fresh copies, sets
    ''' rainfall to LOW, and loads options and update tables before any form opens.
    ''' </summary>
    Public Sub New()
        For Each sFile As String In {"PstUpdTables.xml", "WINPST.Tests.dll.config"}
            colKept(sFile) = File.ReadAllText(Path.Combine(sDir, sFile))
        Next
        sgblMainDBPath = CopyOfShipped("WinPst31.mdb")
        sgblSSURGODBPath = CopyOfShipped("Sample/SSURGO.mdb")
        ' LOW is the starting value that SaveWritesTheChangedSettings later sees turned into HIGH
        ' through rbtnSCondHigh.
        sgblRain = "LOW"
        LoadOptionSettings()
        LoadPstUpdTables()
    End Sub

    Private Shared Function CopyOfShipped(ByVal sName As String) As String
        ' A randomly named .mdb placed straight in the temp folder, not in a folder of its own;
        ' colCopies keeps its full path for Dispose.
        Dim sCopy As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".mdb")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sName), sCopy)
        colCopies.Add(sCopy)
        Return sCopy
    End Function

    ''' <summary>Shows the form on its tab, answering Yes to the questions it asks.</summary>
    Private Shared Function ShowOptions(ByVal tabShown As Func(Of dfrmOptions, TabPage)) As dfrmOptions
        Dim frm As New dfrmOptions With {.mnNotify = New MNMsgNotify}
        ' Every 100 ms the timer clicks Yes on each open frmMsgDialog. WinForms timer ticks still
        ' arrive while a modal dialog runs its own message loop, so a question asked during a
        ' button click is answered without a person.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 ' ToList takes a snapshot, because clicking Yes closes the dialog
                                 ' and removes it from OpenForms while the loop is running.
                                 For Each dlg As frmMsgDialog In Application.OpenForms.OfType(Of frmMsgDialog).ToList()
                                     dlg.btnYes.PerformClick()
                                 Next
                             End Sub
        ' The timer lives as long as the form; disposing the form at the end of each Using stops
        ' the polling.
        AddHandler frm.Disposed, Sub() tmr.Dispose()
        tmr.Start()
        ' The tab is chosen before Show so the form opens on it. The Func lets each test pick a
        ' tab from the form instance just created.
        frm.tabOptions.SelectedTab = tabShown(frm)
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub SaveWritesTheChangedSettings()
        Dim sOtherMain As String = CopyOfShipped("WinPst31.mdb")
        Using frm As dfrmOptions = ShowOptions(Function(f) f.tabDatabases)
            ' Each line changes one setting on a different tab, so the checks below cover the main
            ' database path, locations, colors, tooltips, the web page, the debug level and
            ' rainfall.
            frm.cbxDBMainDatabaseDefault.Checked = False
            frm.btnDBMainEdit.Text = sOtherMain
            frm.cbxLocExports.Checked = False
            frm.cboDMColorName1.SelectedItem = "Aquamarine"
            frm.txtGridColumnHeadersPopup.Text = "3"
            frm.txtLocWebpage.Text = "file:///mine/PstUpdInfo.htm"
            frm.rbtnLogDTwo.Checked = True
            frm.rbtnSCondHigh.Checked = True
            frm.btnUpdate.PerformClick()
            ' Once btnUpdate has saved, the close button reads &Close; with unsaved changes it
            ' reads &Cancel, as the next test shows.
            Assert.Equal("&Close", frm.btnClose.Text)
        End Using
        ' Each change lands in its own file: the path in setmaindbpath.txt, options in
        ' UserOptions.xml, the URL in PstUpdTables.xml, and the debug level in the appSettings of
        ' the config file.
        Assert.Equal(sOtherMain, File.ReadAllText(Path.Combine(sDir, "setmaindbpath.txt")).Trim())
        Dim sOptions As String = File.ReadAllText(Path.Combine(sDir, "UserOptions.xml"))
        Assert.Contains("<LocUseDefExports>N</LocUseDefExports>", sOptions)
        Assert.Contains("<ColorsDMColor1>Aquamarine</ColorsDMColor1>", sOptions)
        Assert.Contains("<TTGridColumnHeadersPopup>3</TTGridColumnHeadersPopup>", sOptions)
        Assert.Contains("<PWURL>file:///mine/PstUpdInfo.htm</PWURL>", File.ReadAllText(Path.Combine(sDir, "PstUpdTables.xml")))
        Assert.Contains("<add key=""Debuglevel"" value=""2"" />", File.ReadAllText(Path.Combine(sDir, "WINPST.Tests.dll.config")))
        ' With sgblRain cleared, HIGH can only come from SetGlobalUserOptions reading the saved
        ' settings back.
        sgblRain = ""
        Assert.Equal("OK", SetGlobalUserOptions(sOtherMain))
        Assert.Equal("HIGH", sgblRain)
    End Sub

    <Fact>
    Public Sub CloseAsksAndDropsWhatWasNotSaved()
        Using frm As dfrmOptions = ShowOptions(Function(f) f.tabLocations)
            frm.cbxLocExports.Checked = False
            ' The change is not saved, so the button reads &Cancel. ShowOptions' timer answers the
            ' question that Close asks.
            Assert.Equal("&Cancel", frm.btnClose.Text)
            frm.btnClose.PerformClick()
            Assert.False(frm.Visible)
        End Using
        ' The global flag and the loaded option row both still hold the default, so the unchecked
        ' box was dropped.
        Assert.True(bLocationUseDefaultExports)
        Assert.Equal("Y", dsOptionSettings.Tables(0).Rows(0)("LocUseDefExports"))
    End Sub

    <Fact>
    Public Sub MissingMainDatabaseIsShownAsMissing()
        ' A random name that is never created, so the main database path points at no file.
        sgblMainDBPath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".mdb")
        Using frm As dfrmOptions = ShowOptions(Function(f) f.tabDatabases)
            Assert.Equal("(... missing ...)", frm.btnDBMainEdit.Text)
            Assert.False(frm.cbxDBMainDatabaseDefault.Checked)
            Assert.Equal("Please locate missing database.", frm.stbPnlStatus.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckedCachedAreaIsDeleted()
        Using frm As dfrmOptions = ShowOptions(Function(f) f.TabCached)
            ' A click on the check box of the first area, the grid's second column.
            Dim dgv As DataGridView = frm.grdSelect.Controls.OfType(Of DataGridView).Single()
            ' OnCellMouseClick is protected, so reflection calls it to raise CellMouseClick as a
            ' real click would, at column 1, row 0.
            GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dgv,
                {New DataGridViewCellMouseEventArgs(1, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
            ' The caption counts the checked areas: one checked gives (1).
            Assert.Equal("&Delete Cached (1)", frm.btnDeleteCache.Text)
            frm.btnDeleteCache.PerformClick()
            Assert.Equal("1 Area(s) deleted OK. Ready ...", frm.stbPnlStatus.Text)
        End Using
        ' The shipped main database has at least one cached area (DatabaseTests reads row 0). With
        ' none left after deleting one, the copy held exactly one.
        Assert.Equal(0, GetCachedSSURGOInfo(sgblMainDBPath).Tables(0).Rows.Count)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each kv As KeyValuePair(Of String, String) In colKept
            File.WriteAllText(Path.Combine(sDir, kv.Key), kv.Value)
        Next
        ' The entries in colCopies are full paths, and Path.Combine returns a rooted second
        ' argument unchanged. So one loop deletes both the temp copies and the three files Save
        ' made in sDir.
        For Each sFile As String In colCopies.Concat({"setmaindbpath.txt", "setssurgodbpath.txt", "UserOptions.xml"})
            File.Delete(Path.Combine(sDir, sFile))
        Next
        colCopies.Clear()
        ' ConfigurationManager caches appSettings. Refreshing it makes the next read see the
        ' restored config file rather than the Debuglevel that Save wrote.
        Configuration.ConfigurationManager.RefreshSection("appSettings")
        ' The defaults again, from a UserOptions.xml made anew and then removed.
        LoadOptionSettings()
        LoadPstUpdTables()
        ' Removing the new file last leaves the folder as it was, while the defaults stay loaded
        ' in memory.
        File.Delete(Path.Combine(sDir, "UserOptions.xml"))
    End Sub
End Class
