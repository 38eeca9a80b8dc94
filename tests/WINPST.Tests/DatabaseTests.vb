Imports WINPST

''' <summary>
''' The program's database checks and queries on the shipped databases, through the OleDb stand-in.
''' </summary>
Public Class DatabaseTests
    ''' <summary>
    ''' Copies a database the build ships into a folder of its own, since the checks write to it.
    ''' </summary>
    Private Shared Function CopyOfShipped(ByVal sName As String) As String
        Dim sDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(sDir)
        Dim sCopy As String = Path.Combine(sDir, Path.GetFileName(sName))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, sName), sCopy)
        Return sCopy
    End Function

    <Fact>
    Public Sub MainDatabaseIsNotTakenForASoilDatabase()
        Assert.Equal("Not a SSURGO database.", modScreenFunctions.TestDBSSURGO4Valid(CopyOfShipped("WinPst31.mdb")))
    End Sub

    <Fact>
    Public Sub CachedSoilAreaJoinsStateAndSsaid()
        Dim ds As DataSet = modScreenFunctions.GetCachedSSURGOInfo(CopyOfShipped("WinPst31.mdb"))
        Assert.Equal("ma999", ds.Tables("CACHEDInfo").Rows(0)("Area"))
    End Sub
End Class
