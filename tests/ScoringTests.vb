Public Class ScoringTests

    <Fact>
    Public Sub RackScoresFollowTheBtrSciAndBooneAndCrockettRules()
        Dim rack As RackData = Racks.Whitetail()
        ' BTR: beams 45 + typical tines 39 + circumferences 31 + non-typical 3.
        Assert.Equal(118.0, rack.Get_BTR())
        Assert.Equal(136.5, rack.Get_BTRS())
        Assert.StartsWith("TYPICAL (", rack.Get_BTRClass)
        ' SCI: beams, spread, tines and circumferences; non-typical adds the 3.
        Assert.Equal(133.5, rack.Get_SCI_Typical())
        Assert.Equal(136.5, rack.Get_SCI_NonTypical())
        ' B & C: differences of 3 (beam 1, tine 1, circumferences 1) and the non-typical 3.
        Assert.Equal(133.5, rack.Get_BC_GrossTypical())
        Assert.Equal(136.5, rack.Get_BC_GrossNonTypical())
        Assert.Equal(127.5, rack.Get_BC_NetTypical())
        Assert.Equal(133.5, rack.Get_BC_NetNonTypical())
    End Sub

    <Fact>
    Public Sub CreateMainDataSetPutsTheScoresInItsColumns()
        Dim hunter As New HunterInfo
        hunter.objRackData = Racks.Whitetail()
        hunter.Species = "Whitetail Deer"
        Dim dt As DataTable = RackFunctions.CreateMainDataSet(hunter, True, True, True, True, True, True, True)
        Dim expected As String()() = {
            New String() {"BTR", "118 "},
            New String() {"BTR Classification", hunter.objRackData.Get_BTRClass},
            New String() {"BTR w/Spread", "136 4/8"},
            New String() {"SCI Typical", "133 4/8"},
            New String() {"SCI Non Typical", "136 4/8"},
            New String() {"B & C GR Typical", "133 4/8"},
            New String() {"B & C Net Typical", "127 4/8"},
            New String() {"B & C GR Non Typical", "136 4/8"},
            New String() {"B & C Net Non Typical", "133 4/8"}}
        For i As Integer = 1 To 9
            Assert.Equal(expected(i - 1)(0), dt.Rows(0)("Score" & i & "Hdr"))
            Assert.Equal(expected(i - 1)(1), dt.Rows(0)("Score" & i & "Value"))
        Next
    End Sub
End Class
