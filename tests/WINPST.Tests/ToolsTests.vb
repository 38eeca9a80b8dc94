Imports WINPST

''' <summary>
''' Tools: the Database Utility's scenario import and new main database, and Update Pesticides, on
''' copies of the shipped main database.
''' </summary>
Public Class ToolsTests
    Private Shared Function CopyOfMain(ByVal sName As String) As String
        ' Each copy gets its own temp folder, so several copies can carry the same file name.
        Dim sDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sDir)
        File.Copy(Path.Combine(Application.StartupPath, "WinPst31.mdb"), Path.Combine(sDir, sName))
        Return Path.Combine(sDir, sName)
    End Function

    Friend Shared Sub Sqlite(ByVal sFile As String, ByVal sSql As String)
        ' Runs the sqlite3 command-line tool on the file and feeds the SQL on standard input.
        ' Closing the input ends its reading, and WaitForExit makes the changes complete before
        ' returning.
        Using p As Process = Process.Start(New ProcessStartInfo("sqlite3", """" & sFile & """") With {.UseShellExecute = False, .RedirectStandardInput = True})
            p.StandardInput.Write(sSql)
            p.StandardInput.Close()
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>An update database: the eleven pesticide tables of the main database, their data changed.</summary>
    Private Shared Function UpdateDatabase() As String
        Dim sUpd As String = CopyOfMain("WinPstUpdPest.mdb")
        ' Drops the nine tables that are not pesticide data, sets a new data version and renames
        ' one type description, so the update's effect can be seen afterward.
        Sqlite(sUpd, "DROP TABLE SiteOptions; DROP TABLE JobSafe; DROP TABLE JobChems; DROP TABLE JobSoils; DROP TABLE Soil_ma; " &
               "DROP TABLE TALA; DROP TABLE SoilLoaded; DROP TABLE SoilLoadedDB; DROP TABLE USERProducts; " &
               "UPDATE PesticideDataVersion SET PDVersionDataVersion = '2025.2'; UPDATE TYPENAME SET TYPE_DESC = 'Fungicides' WHERE TYPE_CODE = 'F';")
        Return sUpd
    End Function

    <Theory>
    <InlineData("", "Sample scenario-1")>
    <InlineData("3.0-", "3.0-Sample scenario")>
    Public Sub ImportedScenariosGetThePrefixAndANameNotInUse(ByVal sPrefix As String, ByVal sImported As String)
        sgblMainDBPath = CopyOfMain("WinPst31.mdb")
        ' The older database holds the main database's scenario, under the same name, and one more.
        Dim sOld As String = CopyOfMain("WinPst30.mdb")
        Sqlite(sOld, "INSERT INTO JobSafe (JobName) VALUES ('Bean field'); INSERT INTO JobChems (JobName, AI_NAME) VALUES ('Bean field', 'Demophos');")
        ' With True, validation counts the older database's scenarios: the shared one plus the one
        ' just inserted makes 2.
        Assert.Equal("OK", TestDBMain4Valid(sOld, True))
        Assert.Equal(2, MSFCntScenariosAfter30)
        ' A comma as the decimal separator, as regional settings may have it.
        Dim ciUser As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE writes decimals with a comma. The Finally restores the user's culture even when
        ' the import fails.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Assert.Equal("OK", Upd30Scenarios(sgblMainDBPath, sPrefix, Get30Scenarios(sOld)))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = ciUser
        End Try
        Dim ds As DataSet = Get30Scenarios(sgblMainDBPath)
        ' "Sample scenario" already exists. With no prefix, the import becomes "Sample
        ' scenario-1"; with "3.0-", the prefixed name is free and kept as is.
        Assert.Equal({"Sample scenario", sImported, sPrefix & "Bean field"}, ds.Tables("JobSafeInfo").Rows.Cast(Of DataRow).Select(Function(dr) dr("JobName")))
        ' The renamed scenario brings its 2 soil rows and 2 chemical rows under the new name.
        Assert.Equal(2, ds.Tables("JobSoilsInfo").Select("JobName = '" & sImported & "'").Length)
        Assert.Equal(2, ds.Tables("JobChemsInfo").Select("JobName = '" & sImported & "'").Length)
    End Sub

    <Fact>
    Public Sub NewMainDatabaseIsTheEmptyOneUnderAFreeName()
        Dim sDir As String = Path.GetDirectoryName(CopyOfMain("New.mdb"))
        ' New.mdb already exists in the folder, so given the base "New", CreateNewDBMain picks
        ' New1.mdb.
        Dim sNew As String = CreateNewDBMain(sDir & "\New")
        Assert.Equal(sDir & "\New1.mdb", sNew)
        Assert.Equal("OK", TestDBMain4Valid(sNew))
        Assert.False(MSFFoundScenariosAfter30)
    End Sub

    <Fact>
    Public Sub PesticideUpdateReplacesThePesticideTablesOfTheMainDatabase()
        sgblMainDBPath = CopyOfMain("WinPst31.mdb")
        LoadPstUpdTables()
        Using frm As New frmUpdatePesticides
            frm.btnUPDatabaseEdit.Text = UpdateDatabase()
            ' The update database is validated first, then applied to the main database.
            Assert.Equal("OK", frm.testUPDatabase4Valid(frm.btnUPDatabaseEdit.Text))
            Assert.Equal("OK", frm.doUPDatabase())
        End Using
        ' The main database stays valid and now carries the update's data version and type
        ' description.
        Assert.Equal("OK", TestDBMain4Valid(sgblMainDBPath))
        Assert.Equal("2025.2", MSFPDVDataVersion)
        Assert.Equal("Fungicides", GetProdTypes(sgblMainDBPath).Tables(0).Rows(0)("TYPE_DESC"))
    End Sub

    <Fact>
    Public Sub UpdateDatabaseWithATableMissingIsRefused()
        LoadPstUpdTables()
        Dim sUpd As String = UpdateDatabase()
        ' Without one of the pesticide tables, the update database is refused.
        Sqlite(sUpd, "DROP TABLE FISHTOX;")
        Using frm As New frmUpdatePesticides
            Assert.Equal("Not a valid Update Pesticides database.", frm.testUPDatabase4Valid(sUpd))
        End Using
    End Sub
End Class
