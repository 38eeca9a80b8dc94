Imports WINPST

''' <summary>The queue's rule that a soil already queued is found again, so it is not added twice.</summary>
Public Class QueueTests
    Private Shared Function MakeSoil(ByVal sMusym As String, ByVal nCount As Integer) As clsSoil
        Dim objSoil As New clsSoil
        objSoil.COMP_NAME = "Drummer"
        objSoil.SSANAME = "Sample County"
        objSoil.STATE = "IL"
        objSoil.SSAID = "IL999"
        objSoil.MUSYM = sMusym
        objSoil.SEQNUM = "1"
        objSoil.TEXTURE = "SIL"
        objSoil.MUKEY = "1001"
        objSoil.COUNT = nCount
        Return objSoil
    End Function

    <Fact>
    Public Sub SearchCountFindsAQueuedSoilAndMissesANewOne()
        Dim colSoils As New clsSoilsCollection
        colSoils.Add(MakeSoil("152A", 1))
        colSoils.Add(MakeSoil("154A", 2))
        Assert.Equal(2L, colSoils.SearchCount(MakeSoil("154A", 0)))
        Assert.Equal(-1L, colSoils.SearchCount(MakeSoil("999B", 0)))
    End Sub
End Class
