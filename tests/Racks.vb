''' <summary>
''' The rack that the tests score: a whitetail with spread 18 4/8, beams 22 and 23, four
''' circumferences, three typical tines a side and one left non-typical tine of 3.
''' </summary>
Public Module Racks
    Public Const RackFileText As String =
        "spread - 0 18.5" & vbLf &
        "beam left 0 22" & vbLf & "beam right 0 23" & vbLf &
        "circumference left 1 5" & vbLf & "circumference right 1 5" & vbLf &
        "circumference left 2 4" & vbLf & "circumference right 2 4.5" & vbLf &
        "circumference left 3 3.5" & vbLf & "circumference right 3 3.5" & vbLf &
        "circumference left 4 3" & vbLf & "circumference right 4 2.5" & vbLf &
        "typical left 1 2" & vbLf & "typical right 1 2" & vbLf &
        "typical left 2 9" & vbLf & "typical right 2 10" & vbLf &
        "typical left 3 8" & vbLf & "typical right 3 8" & vbLf &
        "nontypical left 1 3" & vbLf

    ''' <summary>
    ''' The same rack, entered as SetCaldarioData and RetrieveHunterRecord enter it.
    ''' </summary>
    Public Function Whitetail() As RackData
        Dim rack As New RackData
        For Each sLine As String In RackFileText.Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts As String() = sLine.Split(" "c)
            Dim item As RackItemType = CType([Enum].Parse(GetType(RackItemType), parts(0).Replace("typical", "TypicalTine").Replace("nonTypicalTine", "NonTypicalTine"), True), RackItemType)
            Dim side As RackSide = If(parts(1) = "left", RackSide.Left, If(parts(1) = "right", RackSide.Right, RackSide.NONE))
            rack.AddItem(item, CInt(parts(2)), side, Double.Parse(parts(3), Globalization.CultureInfo.InvariantCulture))
        Next
        rack.CalculateScore()
        Return rack
    End Function

    Public Function WriteRackFile() As String
        Dim sFile As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(sFile, RackFileText)
        Return sFile
    End Function
    ''' <summary>
    ''' Saves a record as the hunter entry's Continue does, for this rack with an extra right typical
    ''' tine 4 of the given length (none when 0), so BTR is 118 plus that length.
    ''' </summary>
    Public Sub SaveRecord(ByVal sName As String, ByVal sSpecies As String, ByVal dExtraTine As Double)
        cHunterInfo = New HunterInfo
        cHunterInfo.objRackData = Whitetail()
        If dExtraTine > 0 Then cHunterInfo.objRackData.AddItem(RackItemType.TypicalTine, 4, RackSide.Right, dExtraTine)
        cHunterInfo.HunterName = sName
        cHunterInfo.HDate = "10/05/2026"
        cHunterInfo.Species = sSpecies
        cHunterInfo.Weapon = "Rifle"
        cHunterInfo.HarvestLocation = "Pine Ridge"
        cHunterInfo.Category = "Adult"
        cHunterInfo.SaveInformation()
    End Sub

    ''' <summary>
    ''' The text lines of a PDF that the report renderer wrote.
    ''' </summary>
    Public Function PdfText(ByVal sFile As String) As String
        Dim sPdf As String = Text.Encoding.GetEncoding(28591).GetString(IO.File.ReadAllBytes(sFile))
        Assert.StartsWith("%PDF-", sPdf)
        Dim lines As New List(Of String)
        For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(sPdf, "\((.*)\) Tj")
            lines.Add(m.Groups(1).Value.Replace("\(", "(").Replace("\)", ")").Replace("\\", "\"))
        Next
        Return String.Join(vbLf, lines)
    End Function
End Module
