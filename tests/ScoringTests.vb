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

        ' A story of ten lines leaves no room on the certificate; the scores are still written.
        hunter.Story = String.Join(vbCrLf, Enumerable.Repeat("A line.", 11))
        Ui.Run(Sub()
                   Ui.Shown.Clear()
                   dt = RackFunctions.CreateMainDataSet(hunter, True, True, True, True, True, True, True)
                   Assert.Empty(Ui.Shown)
               End Sub)
        Assert.Equal("...", dt.Rows(0)("HunterStory"))
        Assert.Equal("133 4/8", dt.Rows(0)("Score9Value"))
    End Sub

    <Fact>
    Public Sub RescoringAndClassesFollowTheMeasurementsAsRead()
        ' Beams corrected to 17 and 16 cap the 18 4/8 spread at 17: 50 + 39 + 31 - 3 - 3.
        Dim rack As RackData = Racks.Whitetail()
        rack.AddItem(RackItemType.Beam, 0, RackSide.Right, 17)
        rack.AddItem(RackItemType.Beam, 0, RackSide.Left, 16)
        rack.CalculateScore()
        Assert.Equal(17.0, rack.GetItem(RackItemType.LongestBeam))
        Assert.Equal(114.0, rack.Get_BC_NetTypical())

        ' Non-typicals of 1.05 and 5.55 in. on a BTR of 100 fall on the bands' edges.
        For Each pair As String() In {New String() {"1.05", "TYPICAL ("}, New String() {"5.55", "SEMI-IRREGULAR ("}}
            Dim dNonTypical As Double = Double.Parse(pair(0), Globalization.CultureInfo.InvariantCulture)
            rack = New RackData
            rack.AddItem(RackItemType.Beam, 0, RackSide.Left, 50)
            rack.AddItem(RackItemType.Beam, 0, RackSide.Right, 50 - dNonTypical)
            rack.AddItem(RackItemType.NonTypicalTine, 1, RackSide.Left, dNonTypical)
            rack.CalculateScore()
            Assert.StartsWith(pair(1), rack.Get_BTRClass)
        Next

        ' The device's four digits are inches and eighths; a value with a point is plain inches.
        Assert.Equal(123.625, RackFunctions.StringToDouble("1235"))
        Assert.Equal(12.5, RackFunctions.StringToDouble("12.5"))
    End Sub
End Class
