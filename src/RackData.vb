''' <summary>
''' Stores measurements for one antler or horn rack and derives several score totals from them.
''' Spread is a single value, and beams, circumferences, typical tines and non-typical tines are
''' kept as collections of RackTines entries holding a left and a right value per index. AddItem and
''' the AddTo routines write these values, GetItem and the private lookups read them, and
''' CalculateScore runs CalculateBTR, CalculateSCI and CalculateBandC in that order to refresh the
''' cached C_ totals, counts, side totals and percentage lines. Setting Species recalculates, but
''' AddItem does not, so callers must call CalculateScore after entering measurements before reading
''' any Get_ property.
''' </summary>
Public Class RackData
    ''' <summary>
    ''' Inside spread. It is kept as one number, not in a collection, and is written only through
    ''' AddItem with RackItemType.Spread.
    ''' </summary>
    Private m_Spread As Double = 0
    ''' <summary>
    ''' Each collection holds RackTines entries keyed by Index. The AddTo routines keep one entry
    ''' per index when a Left or Right side is given.
    ''' </summary>
    Private Beams As Collection = New Collection
    Private Circumferences As Collection = New Collection
    Private TypicalTines As Collection = New Collection
    Private NonTypicalTines As Collection = New Collection
    ''' <summary>
    ''' Cached results of the last CalculateScore. They stay at their previous values until the
    ''' calculation runs again.
    ''' </summary>
    Private C_BTR As Double = 0
    Private C_BTRS As Double = 0
    Private C_BTRClass As String = 0
    Private C_SCI_Typical As Double = 0
    Private C_SCI_Nontypical As Double = 0
    Private C_BC_GrossTypical As Double = 0
    Private C_BC_GrossNonTypical As Double = 0
    Private C_BC_NetTypical As Double = 0
    Private C_BC_NetNonTypical As Double = 0
    ''' <summary>
    ''' Longer of the two beams, set by CalculateBandC. It is 0 when both beams are 0.
    ''' GetItemDifference and GetItem(LongestBeam) read it without recalculating it.
    ''' </summary>
    Private nLongAntler As Double = 0
    ''' <summary>
    ''' Two summary lines from CalculateBandC that give each component's share of the gross
    ''' non-typical score. They are read through GetPercentages(1) and GetPercentages(2).
    ''' </summary>
    Private sPercentages1 As String = ""
    Private sPercentages2 As String = ""
    ''' <summary>
    ''' Per-side sums of beam, typical tines 1 to 50, circumferences 1 to 4 and non-typical tines 1
    ''' to 50, rebuilt by CalculateBTR.
    ''' </summary>
    Private nLeftSideTotal As Double = 0
    Private nRightSideTotal As Double = 0
    ''' <summary>
    ''' nTypTineCount counts indexes where either side is non-zero, while the side counts count only
    ''' positive values. For example, L=3 and R=0 adds 1 to the typical count and 1 to the left
    ''' count only.
    ''' </summary>
    Private nTypTineCount As Int32 = 0
    Private nLeftTineCount As Int32 = 0
    Private nRightTineCount As Int32 = 0
    Private nNonTypTineCount As Int32 = 0
    ''' <summary>
    ''' True only when the rack has no spread, no typical tine, no circumference beyond the first
    ''' and no positive non-typical total. In other words, only beams and circumference 1 are
    ''' measured.
    ''' </summary>
    Private bSimpleHorn As Boolean = False
    Private sSpecies As String = ""

#Region "PROPERTIES"

    ''' <summary>
    ''' Assigning a species immediately reruns CalculateScore, because the SCI circumference count
    ''' and the moose bonus in CalculateBandC depend on this string.
    ''' </summary>
    Public Property Species() As String
        Get
            Species = sSpecies
        End Get
        Set(ByVal value As String)
            sSpecies = value
            CalculateScore()
        End Set
    End Property

    Public ReadOnly Property GetLeftTineCount() As Int32
        Get
            GetLeftTineCount = nLeftTineCount
        End Get
    End Property

    Public ReadOnly Property GetRightTineCount() As Int32
        Get
            GetRightTineCount = nRightTineCount
        End Get
    End Property

    Public ReadOnly Property IsSimpleHorn() As Boolean
        Get
            IsSimpleHorn = bSimpleHorn
        End Get
    End Property

    ''' <summary>
    ''' No As clause, so the count is returned as Object. CalculateBandC converts it with CLng for
    ''' the moose bonus.
    ''' </summary>
    Public ReadOnly Property GetTypicalTineCount()
        Get
            GetTypicalTineCount = nTypTineCount
        End Get
    End Property

    Public ReadOnly Property GetNonTypicalTineCount()
        Get
            GetNonTypicalTineCount = nNonTypTineCount
        End Get
    End Property

    ''' <summary>
    ''' Formatted through RackFunctions.ConvertDoubleToString. The value is only current after
    ''' CalculateBTR has run.
    ''' </summary>
    Public ReadOnly Property GetLeftSideTotal() As String
        Get
            GetLeftSideTotal = RackFunctions.ConvertDoubleToString(nLeftSideTotal)
        End Get
    End Property

    Public ReadOnly Property GetRightSideTotal() As String
        Get
            GetRightSideTotal = RackFunctions.ConvertDoubleToString(nRightSideTotal)
        End Get
    End Property

    ''' <summary>
    ''' Like the other Get_ score properties, this returns Object: the Double by default, or the
    ''' formatted string when bReturnString is True.
    ''' </summary>
    Public ReadOnly Property Get_BC_NetNonTypical(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_BC_NetNonTypical)
            Else
                Return C_BC_NetNonTypical
            End If

        End Get
    End Property

    Public ReadOnly Property Get_BC_NetTypical(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_BC_NetTypical)
            Else
                Return C_BC_NetTypical
            End If

        End Get
    End Property

    Public ReadOnly Property Get_BC_GrossNonTypical(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_BC_GrossNonTypical)
            Else
                Return C_BC_GrossNonTypical
            End If

        End Get
    End Property
    Public ReadOnly Property Get_BC_GrossTypical(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_BC_GrossTypical)
            Else
                Return C_BC_GrossTypical
            End If
        End Get
    End Property

    Public ReadOnly Property Get_BTR(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_BTR)
            Else
                Return C_BTR
            End If
        End Get
    End Property

    Public ReadOnly Property Get_BTRS(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_BTRS)
            Else
                Return C_BTRS
            End If
        End Get
    End Property
    ''' <summary>
    ''' Classification text built in CalculateBTR. It is empty when the BTR total is 0 or less.
    ''' </summary>
    Public ReadOnly Property Get_BTRClass() As String
        Get
            Get_BTRClass = C_BTRClass
        End Get
    End Property

    Public ReadOnly Property Get_SCI_Typical(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_SCI_Typical)
            Else
                Return C_SCI_Typical
            End If
        End Get
    End Property

    Public ReadOnly Property Get_SCI_NonTypical(Optional ByVal bReturnString As Boolean = False)
        Get
            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(C_SCI_Nontypical)
            Else
                Return C_SCI_Nontypical
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sums every stored entry regardless of its index, unlike the calculations, which only read
    ''' indexes 1 to 50. Any side other than Left or Right yields 0.
    ''' </summary>
    Public ReadOnly Property GetTypicalTinesTotal(ByVal nSide As RackSide, Optional ByVal bReturnString As Boolean = False)
        Get

            Dim nTotal As Double = 0
            Dim myItem As RackTines
            For Each myItem In TypicalTines

                If nSide = RackSide.Left Then
                    nTotal += myItem.LeftTine
                ElseIf nSide = RackSide.Right Then
                    nTotal += myItem.RightTine
                End If

            Next

            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(nTotal)
            Else
                Return nTotal
            End If

        End Get
    End Property

    ''' <summary>
    ''' Same per-entry sum as GetTypicalTinesTotal, but over the non-typical collection.
    ''' </summary>
    Public ReadOnly Property GetNonTypicalTinesTotal(ByVal nSide As RackSide, Optional ByVal bReturnString As Boolean = False)
        Get

            Dim nTotal As Double = 0
            Dim myItem As RackTines
            For Each myItem In NonTypicalTines

                If nSide = RackSide.Left Then
                    nTotal += myItem.LeftTine
                ElseIf nSide = RackSide.Right Then
                    nTotal += myItem.RightTine
                End If

            Next

            If bReturnString Then
                Return RackFunctions.ConvertDoubleToString(nTotal)
            Else
                Return nTotal
            End If

        End Get
    End Property

#End Region

#Region "PUBLIC SUBS AND FUNCTIONS"

    'CalculateBTR
    '   1. Determine Beam Total
    '   2. Tally each Typical Tine
    '   3. Tally circumferences
    '   4. Non-Typical Tines Totals
    '   5. Formula Beam Total + Typical Totals + Circumference Totals + NonTyp Totals
    '   6. Determine Typical Object

    Private Sub CalculateBTR()

        ' The rack starts as simple and each later check can only clear the flag. A spread above
        ' zero clears it at once.
        bSimpleHorn = True
        If m_Spread > 0 Then bSimpleHorn = False

        Dim nIndex As Int32
        Dim nBTR As Double
        Dim nPercent As Double
        Dim nBTRS As Double
        Dim sBTRClass As String

        Dim dCircumferenceTotal As Double
        Dim dLeftCircumference As Double
        Dim dLeftNonTypTinesTotal As Double
        Dim dLeftTine As Double
        Dim dLeftTypTinesTotal As Double
        Dim dNonTypTinesTotal As Double
        Dim dRightCircumference As Double
        Dim dRightNonTypTinesTotal As Double
        Dim dRightTine As Double
        Dim dRightTypTinesTotal As Double

        ' Side totals start from the beams here, then the loops below add tines, circumferences
        ' and non-typicals to them.
        nLeftSideTotal = 0
        nRightSideTotal = 0

        nLeftSideTotal = GetItem(RackItemType.Beam, 0, RackSide.Left, False)
        nRightSideTotal = GetItem(RackItemType.Beam, 0, RackSide.Right, False)

        Dim dTypTinesTotal As Double
        Dim dBeamTotal As Double = GetItem(RackItemType.Beam, 0, RackSide.Right, False) + GetItem(RackItemType.Beam, 0, RackSide.Left, False)

        ' The counts are reset on every run so repeated CalculateScore calls do not accumulate.
        nTypTineCount = 0
        nLeftTineCount = 0
        nRightTineCount = 0


        'Tally all of the Typical Tines
        For nIndex = 1 To 50
            ' Indexes 1 to 50 are read. Missing indexes come back as 0 from GetTypicalTines, so
            ' gaps neither count nor add.
            dRightTine = GetItem(RackItemType.TypicalTine, nIndex, RackSide.Right, False)
            dLeftTine = GetItem(RackItemType.TypicalTine, nIndex, RackSide.Left, False)

            nLeftSideTotal += dLeftTine
            nRightSideTotal += dRightTine

            ' A negative value on either side still counts as a tine here, but it is not counted
            ' in the per-side counts below, which require a positive value.
            If (dRightTine <> 0) Or (dLeftTine <> 0) Then
                nTypTineCount += 1
                bSimpleHorn = False
            End If

            If dRightTine > 0 Then nRightTineCount += 1

            If dLeftTine > 0 Then nLeftTineCount += 1

            'Increment Typical Totals
            dRightTypTinesTotal += dRightTine
            dLeftTypTinesTotal += dLeftTine

        Next nIndex

        dTypTinesTotal = dRightTypTinesTotal + dLeftTypTinesTotal

        'Tally up all of the Circumference Tines
        For nIndex = 1 To 4

            ' Circumferences 1 to 4 all go into the BTR total and the side totals. Only positions
            ' 2 to 4 clear the simple-horn flag.
            dRightCircumference = GetItem(RackItemType.Circumference, nIndex, RackSide.Right, False)
            dLeftCircumference = GetItem(RackItemType.Circumference, nIndex, RackSide.Left, False)

            'Increment Circumference Totals
            dCircumferenceTotal = dCircumferenceTotal + dRightCircumference + dLeftCircumference
            nLeftSideTotal += dLeftCircumference
            nRightSideTotal += dRightCircumference

            If nIndex > 1 AndAlso (dRightCircumference > 0 Or dLeftCircumference > 0) Then
                bSimpleHorn = False
            End If
        Next nIndex


        'Add totals together
        dBeamTotal = dBeamTotal + dTypTinesTotal + dCircumferenceTotal

        ' Non-typical tines are summed per side for indexes 1 to 50. Unlike typical tines they are
        ' not counted here; CalculateBandC does that.
        For nIndex = 1 To 50

            'Get amount for each side
            dLeftNonTypTinesTotal += GetItem(RackItemType.NonTypicalTine, nIndex, RackSide.Left, False)
            dRightNonTypTinesTotal += GetItem(RackItemType.NonTypicalTine, nIndex, RackSide.Right, False)

        Next nIndex

        dNonTypTinesTotal = dLeftNonTypTinesTotal + dRightNonTypTinesTotal


        If dNonTypTinesTotal > 0 Then
            bSimpleHorn = False
        End If

        nLeftSideTotal += dLeftNonTypTinesTotal
        nRightSideTotal += dRightNonTypTinesTotal

        'Calculate BTR
        nBTR = dBeamTotal + dLeftNonTypTinesTotal + dRightNonTypTinesTotal

        ' Spread 
        nBTRS = nBTR + m_Spread

        'Determine Typical Object
        sBTRClass = ""

        ' Percent is the non-typical share of the BTR total. For example, non-typicals of 6
        ' against a BTR of 120 give 5 percent, which falls in the TYPICAL band of 1 to 5.5. The
        ' ranges meet at 1, 5.5 and 10, so every positive total gets a label. The label shows the
        ' ratio formatted as a percentage.
        If nBTR > 0 Then
            nPercent = (dLeftNonTypTinesTotal + dRightNonTypTinesTotal) / nBTR * 100

            If nPercent < 1 Then
                sBTRClass = "PERFECT (" + Format((dLeftNonTypTinesTotal + dRightNonTypTinesTotal) / nBTR, "percent") + ")"

            ElseIf nPercent >= 1 And nPercent <= 5.5 Then
                sBTRClass = "TYPICAL (" + Format((dLeftNonTypTinesTotal + dRightNonTypTinesTotal) / nBTR, "percent") + ")"

            ElseIf nPercent > 5.5 And nPercent <= 10 Then
                sBTRClass = "SEMI-IRREGULAR (" + Format((dLeftNonTypTinesTotal + dRightNonTypTinesTotal) / nBTR, "percent") + ")"

            ElseIf nPercent > 10 Then
                sBTRClass = "IRREGULAR (" + Format((dLeftNonTypTinesTotal + dRightNonTypTinesTotal) / nBTR, "percent") + ")"
            End If
        Else
            ' A zero or negative total leaves the class empty, which also avoids dividing by zero.
            sBTRClass = ""
        End If

        ' Save data
        C_BTR = nBTR
        C_BTRS = nBTRS
        C_BTRClass = sBTRClass

    End Sub

    'SCI calculation for any rack
    '   1. Find Beam Total with the Spread
    '   2. Tally total Typical Tines
    '   3. Tally Circumferences
    '   4. Tally total of Non Typicals
    '   5. Add everything together

    Private Sub CalculateSCI()

        ' SCI typical is beams + spread + typical tines + circumferences. SCI non-typical adds the
        ' non-typical tines on top. No side differences are deducted.
        Dim nIndex As Int32
        Dim nSCIT As Double
        Dim nSCIN As Double
        Dim dLeftTine As Double
        Dim dRightTine As Double
        Dim dLeftTypTinesTotal As Double
        Dim dRightTypTinesTotal As Double
        Dim nCircTotal As Double
        Dim dLeftCircumference As Double
        Dim dRightCircumference As Double
        Dim dLeftNonTypTinesTotal As Double
        Dim dRightNonTypTinesTotal As Double
        Dim nBeamTotal As Double
        Dim dSCIT As Double

        'STEP 1: Beam and Spread Total
        nBeamTotal = GetItem(RackItemType.Beam, 0, RackSide.Left, False) + GetItem(RackItemType.Beam, 0, RackSide.Right, False) + m_Spread

        'STEP 2: Totals of Typical Tines for each side
        For nIndex = 1 To 50

            dRightTine = GetItem(RackItemType.TypicalTine, nIndex, RackSide.Right, False)
            dLeftTine = GetItem(RackItemType.TypicalTine, nIndex, RackSide.Left, False)

            dRightTypTinesTotal += dRightTine
            dLeftTypTinesTotal += dLeftTine
        Next nIndex

        dSCIT = dRightTypTinesTotal + dLeftTypTinesTotal

        ' STEP 3: Circumference Tines on both sides
        'Mountain goats use only the first circumference
        Dim nIterations As Int32 = 4
        ' The species is lowercased and must contain "north", "goat", and either "mountain" or
        ' "mtn" to be matched. For example, "North American Mountain Goat" matches, and only
        ' circumference 1 is then summed.
        If InStr(sSpecies.ToLower, "north", CompareMethod.Binary) > 0 And (InStr(sSpecies.ToLower, "mountain", CompareMethod.Binary) > 0 Or InStr(sSpecies.ToLower, "mtn", CompareMethod.Binary) > 0) And InStr(sSpecies.ToLower, "goat", CompareMethod.Binary) > 0 Then
            nIterations = 1
        End If

        dRightCircumference = 0
        dLeftCircumference = 0
        For nIndex = 1 To nIterations

            dRightCircumference = GetItem(RackItemType.Circumference, nIndex, RackSide.Right, False)
            dLeftCircumference = GetItem(RackItemType.Circumference, nIndex, RackSide.Left, False)

            ' nCircTotal starts at 0 because VB initialises local Doubles to 0, so the running sum
            ' needs no explicit reset.
            nCircTotal = nCircTotal + dRightCircumference + dLeftCircumference
        Next nIndex

        'STEP 4: Tally Non Typical tines
        dLeftNonTypTinesTotal = 0
        dRightNonTypTinesTotal = 0

        For nIndex = 1 To 50
            dLeftNonTypTinesTotal += GetItem(RackItemType.NonTypicalTine, nIndex, RackSide.Left, False)
            dRightNonTypTinesTotal += GetItem(RackItemType.NonTypicalTine, nIndex, RackSide.Right, False)
        Next nIndex

        'STEP 5: Add totals together
        nBeamTotal = nBeamTotal + dSCIT + nCircTotal
        nSCIT = nBeamTotal
        nSCIN = nBeamTotal + dLeftNonTypTinesTotal + dRightNonTypTinesTotal

        ' populate
        C_SCI_Typical = nSCIT
        C_SCI_Nontypical = nSCIN

    End Sub

    Private Sub CalculateBandC()

        ' Works out gross and net totals. Gross uses the measured spread, while net uses the
        ' spread capped at the longest beam and deducts side differences. The moose tine bonus is
        ' added to all four results.
        Dim nBS As Double
        Dim nBCS As Double
        Dim nIndex As Int32
        Dim nCalculatedInsideSpread As Double
        Dim dMainBeams As Double
        Dim dCircumferenceTotal As Double
        Dim dTypDiffTotal As Double
        Dim nBaseTypical As Double
        Dim nBaseNonTypical As Double
        Dim dLeftCircumference As Double
        Dim dLeftNonTypTinesTotal As Double
        Dim dLeftNonTypTine As Double
        Dim dLeftTypTinesNum As Double
        Dim dLeftTypTinesTotal As Double
        Dim nMooseTineBonus As Int64
        Dim dRightCircumference As Double
        Dim dRightNonTypTinesTotal As Double
        Dim dRightNonTypTine As Double
        Dim dRightTypTinesNum As Double
        Dim dRightTypTinesTotal As Double

        Dim nInsideSpread As Double = m_Spread

        'Get Longest Antler Measurements, from this scoring's beams only
        nLongAntler = 0
        ' Each beam replaces nLongAntler only when it is larger and non-zero, so the result is the
        ' longer beam, or 0 if both are 0.
        If nLongAntler < GetItem(RackItemType.Beam, 0, RackSide.Left, False) And GetItem(RackItemType.Beam, 0, RackSide.Left, False) <> 0 Then
            nLongAntler = GetItem(RackItemType.Beam, 0, RackSide.Left, False)
        End If
        If nLongAntler < GetItem(RackItemType.Beam, 0, RackSide.Right, False) And GetItem(RackItemType.Beam, 0, RackSide.Right, False) <> 0 Then
            nLongAntler = GetItem(RackItemType.Beam, 0, RackSide.Right, False)
        End If


        'STEP 1. Find Smallest Spread
        If nInsideSpread > nLongAntler Then
            nCalculatedInsideSpread = nLongAntler
        Else
            nCalculatedInsideSpread = nInsideSpread
        End If

        nInsideSpread = m_Spread
        'STEP 2. Calculate main beam and circ differences
        dMainBeams = GetItem(RackItemType.Beam, 0, RackSide.Right, False) + GetItem(RackItemType.Beam, 0, RackSide.Left, False)

        Dim dTypTinesTotal As Double
        Dim nBC As Double
        ' The difference total starts with the absolute beam difference. Each typical tine pair
        ' and each circumference pair below adds its own absolute difference.
        dTypDiffTotal = Math.Abs(GetItem(RackItemType.Beam, 0, RackSide.Right, False) - GetItem(RackItemType.Beam, 0, RackSide.Left, False))

        For nIndex = 1 To 50
            dRightTypTinesNum = GetItem(RackItemType.TypicalTine, nIndex, RackSide.Right, False)
            dLeftTypTinesNum = GetItem(RackItemType.TypicalTine, nIndex, RackSide.Left, False)
            dRightTypTinesTotal += dRightTypTinesNum
            dLeftTypTinesTotal += dLeftTypTinesNum
            dTypDiffTotal += Math.Abs(dRightTypTinesNum - dLeftTypTinesNum)

        Next nIndex

        dTypTinesTotal = dRightTypTinesTotal + dLeftTypTinesTotal

        For nIndex = 1 To 4
            dRightCircumference = GetItem(RackItemType.Circumference, nIndex, RackSide.Right, False)
            dLeftCircumference = GetItem(RackItemType.Circumference, nIndex, RackSide.Left, False)
            dCircumferenceTotal = dCircumferenceTotal + dRightCircumference + dLeftCircumference

            dTypDiffTotal += Math.Abs(dRightCircumference - dLeftCircumference)
        Next nIndex

        ' STEP 3. Calculate Non-Typicals
        nNonTypTineCount = 0
        For nIndex = 1 To 50
            dLeftNonTypTine = GetItem(RackItemType.NonTypicalTine, nIndex, RackSide.Left, False)
            dRightNonTypTine = GetItem(RackItemType.NonTypicalTine, nIndex, RackSide.Right, False)

            If dRightNonTypTine > 0 Then
                nNonTypTineCount += 1
            End If

            If dLeftNonTypTine > 0 Then
                nNonTypTineCount += 1
            End If

            dLeftNonTypTinesTotal += dLeftNonTypTine
            dRightNonTypTinesTotal += dRightNonTypTine
        Next nIndex

        ' The gross totals use the uncapped measured spread. nBS is the gross typical and nBCS
        ' adds the non-typicals to it.
        nBC = GetItem(RackItemType.Beam, 0, RackSide.Left, False) + GetItem(RackItemType.Beam, 0, RackSide.Right, False) + nInsideSpread

        nBC = nBC + dTypTinesTotal + dCircumferenceTotal

        ' STEP 4: Add totals together
        nBS = nBC
        nBCS = nBC + dLeftNonTypTinesTotal + dRightNonTypTinesTotal


        'STEP 5 Calculate Boone and Crockett style
        nBC = GetItem(RackItemType.Beam, 0, RackSide.Left, False) + GetItem(RackItemType.Beam, 0, RackSide.Right, False) + nCalculatedInsideSpread
        nBC = nBC + dTypTinesTotal + dCircumferenceTotal

        'Net typical: deduct the differences and the non-typicals
        nBaseTypical = nBC - dTypDiffTotal - dLeftNonTypTinesTotal - dRightNonTypTinesTotal

        'Net non-typical: add the non-typicals and deduct the differences
        nBaseNonTypical = nBC + dLeftNonTypTinesTotal + dRightNonTypTinesTotal - dTypDiffTotal

        'Moose add the numbers of the tines to the score
        If sSpecies.ToLower = "moose" Then
            ' The match is an exact case-insensitive comparison with "moose". The bonus is the
            ' typical count from CalculateBTR plus the non-typical count from step 3, so
            ' CalculateBTR must run first.
            nMooseTineBonus = CLng(GetTypicalTineCount + GetNonTypicalTineCount)
        Else
            nMooseTineBonus = 0
        End If

        ' Save data
        C_BC_GrossTypical = nBS + nMooseTineBonus
        C_BC_GrossNonTypical = nBCS + nMooseTineBonus
        C_BC_NetTypical = nBaseTypical + nMooseTineBonus
        C_BC_NetNonTypical = nBaseNonTypical + nMooseTineBonus

        ' Each component is shown in inches with its share of the gross non-typical total nBCS,
        ' formatted as a whole-number percentage.
        sPercentages1 = "Inside Spread: " & RackFunctions.ConvertDoubleToString(nInsideSpread) & " in. "
        sPercentages1 += FormatPercent(nInsideSpread / nBCS, 0)
        sPercentages1 = sPercentages1 + "     Circumferences: " & RackFunctions.ConvertDoubleToString(dCircumferenceTotal) & " in. "
        sPercentages1 += FormatPercent(dCircumferenceTotal / nBCS, 0)
        sPercentages1 = sPercentages1 + "     Main Beams: " & RackFunctions.ConvertDoubleToString(dMainBeams) & " in. "
        sPercentages1 += FormatPercent(dMainBeams / nBCS, 0)

        sPercentages2 = "Typical Tines: " & RackFunctions.ConvertDoubleToString(dRightTypTinesTotal + dLeftTypTinesTotal) & " in. "
        sPercentages2 += FormatPercent((dRightTypTinesTotal + dLeftTypTinesTotal) / nBCS, 0)
        sPercentages2 = sPercentages2 + "     Non Typical Tines: " & RackFunctions.ConvertDoubleToString(dLeftNonTypTinesTotal + dRightNonTypTinesTotal) & " in. "
        sPercentages2 += FormatPercent((dLeftNonTypTinesTotal + dRightNonTypTinesTotal) / nBCS, 0)

    End Sub

    ''' <summary>
    ''' The order matters: CalculateBTR sets nTypTineCount, which CalculateBandC uses for the moose
    ''' bonus. An exception is handed to RackFunctions.handleError, and any step already finished
    ''' keeps its new values.
    ''' </summary>
    Public Sub CalculateScore()

        Try

            CalculateBTR()
            CalculateSCI()
            CalculateBandC()

        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the summary lines built by CalculateBandC. Any line number other than 1 or 2 gives
    ''' an empty string.
    ''' </summary>
    Public Function GetPercentages(ByVal nLine As Int32)

        If nLine = 1 Then
            Return sPercentages1
        ElseIf nLine = 2 Then
            Return sPercentages2
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Returns the difference as a formatted string, or an empty string for item types it does not
    ''' handle.
    ''' </summary>
    Public Function GetItemDifference(ByVal RackItem As RackItemType, Optional ByVal Index As Int32 = 0)
        Dim nAmount1, nAmount2 As Double
        Dim Antler As RackTines

        Select Case RackItem

            Case RackItemType.Spread, RackItemType.LongestBeam
                ' Uses nLongAntler from the last CalculateBandC. The result is empty when the
                ' longest beam exceeds the spread; otherwise it is spread minus longest beam. For
                ' example, a spread of 22 with a longest beam of 21 gives 1.
                If nLongAntler > GetItem(RackItemType.Spread, 0, RackSide.NONE, False) Then
                    Return ""
                Else
                    Return RackFunctions.ConvertDoubleToString(GetItem(RackItemType.Spread, 0, RackSide.NONE, False) - nLongAntler)
                End If

            Case RackItemType.Beam

                Return RackFunctions.ConvertDoubleToString(Math.Abs(GetBeam(RackSide.Left) - GetBeam(RackSide.Right)))

            Case RackItemType.Circumference

                Return RackFunctions.ConvertDoubleToString(Math.Abs(GetCircumference(Index, RackSide.Left) - GetCircumference(Index, RackSide.Right)))

            ' Index is not used here: all non-typical entries are summed per side, and the
            ' absolute left-minus-right difference is returned.
            Case RackItemType.NonTypicalTine

                nAmount1 = 0
                nAmount2 = 0
                For Each Antler In NonTypicalTines
                    nAmount1 += Antler.LeftTine
                    nAmount2 += Antler.RightTine
                Next

                Return RackFunctions.ConvertDoubleToString(Math.Abs(nAmount1 - nAmount2))

            Case RackItemType.TypicalTine

                Return RackFunctions.ConvertDoubleToString(Math.Abs(GetTypicalTines(Index, RackSide.Left) - GetTypicalTines(Index, RackSide.Right)))

            Case RackItemType.AllTypicalTines

                nAmount1 = 0
                nAmount2 = 0
                For Each Antler In TypicalTines
                    nAmount1 += Antler.LeftTine
                    nAmount2 += Antler.RightTine
                Next

                Return RackFunctions.ConvertDoubleToString(Math.Abs(nAmount1 - nAmount2))

            Case Else
                Return ""

        End Select

    End Function

    ''' <summary>
    ''' Central reader for stored measurements. It returns Object: a Double, or the formatted string
    ''' when bReturnString is True. The calculations all call it with False, and unknown types give
    ''' 0 or an empty string.
    ''' </summary>
    Public Function GetItem(ByVal RackItem As RackItemType, Optional ByVal Index As Int32 = 0, Optional ByVal sSide As RackSide = RackSide.NONE, Optional ByVal bReturnString As Boolean = False)

        Select Case RackItem

            Case RackItemType.Spread

                If bReturnString Then
                    Return RackFunctions.ConvertDoubleToString(m_Spread)
                Else
                    Return m_Spread
                End If

            Case RackItemType.LongestBeam

                If bReturnString Then
                    Return RackFunctions.ConvertDoubleToString(nLongAntler)
                Else
                    Return nLongAntler
                End If

            Case RackItemType.Beam

                If bReturnString Then
                    Return RackFunctions.ConvertDoubleToString(GetBeam(sSide))
                Else
                    Return GetBeam(sSide)
                End If

            Case RackItemType.Circumference

                If bReturnString Then
                    Return RackFunctions.ConvertDoubleToString(GetCircumference(Index, sSide))
                Else
                    Return GetCircumference(Index, sSide)
                End If

            Case RackItemType.NonTypicalTine

                If bReturnString Then
                    Return RackFunctions.ConvertDoubleToString(GetNonTypicalTines(Index, sSide))
                Else
                    Return GetNonTypicalTines(Index, sSide)
                End If

            Case RackItemType.TypicalTine

                If bReturnString Then
                    Return RackFunctions.ConvertDoubleToString(GetTypicalTines(Index, sSide))
                Else
                    Return GetTypicalTines(Index, sSide)
                End If

            Case Else
                'no item type or something...
                If bReturnString Then
                    Return ""
                Else
                    Return 0
                End If

        End Select

    End Function

    ''' <summary>
    ''' Finds the first entry with this index. A missing index, or a side other than Left or Right,
    ''' gives 0.
    ''' </summary>
    Private Function GetNonTypicalTines(ByVal nIndex As Int32, ByVal sSide As RackSide) As Double

        Dim Antler As RackTines
        Dim nAmount As Double = 0

        For Each Antler In NonTypicalTines
            If Antler.Index = nIndex Then
                If sSide = RackSide.Right Then nAmount = Antler.RightTine
                If sSide = RackSide.Left Then nAmount = Antler.LeftTine

                Exit For
            End If
        Next

        Return nAmount

    End Function

    Private Function GetTypicalTines(ByVal nIndex As Int32, ByVal sSide As RackSide) As Double

        Dim Antler As RackTines
        Dim nAmount As Double = 0

        For Each Antler In TypicalTines
            If Antler.Index = nIndex Then
                If sSide = RackSide.Left Then nAmount = Antler.LeftTine
                If sSide = RackSide.Right Then nAmount = Antler.RightTine

                Exit For
            End If
        Next

        Return nAmount

    End Function

    Private Function GetCircumference(ByVal nIndex As Int32, ByVal sSide As RackSide) As Double

        Dim Antler As RackTines
        Dim nAmount As Double = 0

        For Each Antler In Circumferences
            If Antler.Index = nIndex Then
                If sSide = RackSide.Left Then nAmount = Antler.LeftTine
                If sSide = RackSide.Right Then nAmount = Antler.RightTine

                Exit For
            End If
        Next

        Return nAmount

    End Function

    ''' <summary>
    ''' Index is ignored: every entry in Beams is visited, so the value from the last entry for that
    ''' side is the one returned. With no entries the result is 0.
    ''' </summary>
    Private Function GetBeam(ByVal sSide As RackSide) As Double

        Dim Antler As RackTines
        Dim nAmount As Double = 0

        For Each Antler In Beams
            If sSide = RackSide.Left Then nAmount = Antler.LeftTine
            If sSide = RackSide.Right Then nAmount = Antler.RightTine
        Next

        GetBeam = nAmount

    End Function

    ''' <summary>
    ''' Only the five listed types are stored; others, such as LongestBeam or AllTypicalTines, are
    ''' ignored. No recalculation happens here, so CalculateScore must be called afterwards.
    ''' </summary>
    Public Sub AddItem(ByVal RackItem As RackItemType, ByVal nIndexItem As Int32, ByVal sSide As RackSide, ByVal dValue As Double)

        Select Case RackItem
            Case RackItemType.Spread
                m_Spread = dValue
            Case RackItemType.Beam
                AddToBeam(nIndexItem, sSide, dValue)
            Case RackItemType.Circumference
                AddToCircumference(nIndexItem, sSide, dValue)
            Case RackItemType.TypicalTine
                AddToTypicalTines(nIndexItem, sSide, dValue)
            Case RackItemType.NonTypicalTine
                AddToNonTypicalTines(nIndexItem, sSide, dValue)
        End Select

    End Sub

#End Region

#Region "PRIVATE SUBS"

    ''' <summary>
    ''' When an entry with this index exists, the given side is assigned on it and the search stops.
    ''' Otherwise a new entry holding only that side is appended.
    ''' </summary>
    Private Sub AddToNonTypicalTines(ByVal Index As Int32, ByVal sSide As RackSide, ByVal dValue As Double)

        Dim bFound As Boolean = False, newAntler As RackTines
        Dim Antler As RackTines

        For Each Antler In NonTypicalTines

            If Antler.Index = Index Then
                If sSide = RackSide.Left Then
                    Antler.LeftTine = dValue
                    bFound = True
                End If
                If sSide = RackSide.Right Then
                    Antler.RightTine = dValue
                    bFound = True
                End If
                Exit For
            End If

        Next

        ' A side other than Left or Right leaves bFound False even on a match. A further entry
        ' with the same index and no side value is then appended, and since lookups stop at the
        ' first match, that entry is not read.
        If bFound = False Then
            newAntler = New RackTines
            newAntler.Index = Index
            If sSide = RackSide.Left Then newAntler.LeftTine = dValue
            If sSide = RackSide.Right Then newAntler.RightTine = dValue

            NonTypicalTines.Add(newAntler)

        End If


    End Sub

    ''' <summary>
    ''' Same upsert by index as AddToNonTypicalTines, applied to the typical tines that the score
    ''' loops read for indexes 1 to 50.
    ''' </summary>
    Private Sub AddToTypicalTines(ByVal Index As Int32, ByVal sSide As RackSide, ByVal dValue As Double)

        Dim bFound As Boolean = False, newAntler As RackTines
        Dim Antler As RackTines

        For Each Antler In TypicalTines

            If Antler.Index = Index Then
                If sSide = RackSide.Left Then
                    Antler.LeftTine = dValue
                    bFound = True
                End If
                If sSide = RackSide.Right Then
                    Antler.RightTine = dValue
                    bFound = True
                End If
                Exit For
            End If

        Next

        If bFound = False Then
            newAntler = New RackTines
            newAntler.Index = Index
            If sSide = RackSide.Left Then newAntler.LeftTine = dValue
            If sSide = RackSide.Right Then newAntler.RightTine = dValue

            TypicalTines.Add(newAntler)

        End If

    End Sub

    ''' <summary>
    ''' Same upsert by index for circumferences. The calculations read indexes 1 to 4, or only index
    ''' 1 for the matched goat species in CalculateSCI.
    ''' </summary>
    Private Sub AddToCircumference(ByVal Index As Int32, ByVal sSide As RackSide, ByVal dValue As Double)

        Dim bFound As Boolean = False, newAntler As RackTines
        Dim Antler As RackTines

        For Each Antler In Circumferences

            If Antler.Index = Index Then
                If sSide = RackSide.Left Then
                    Antler.LeftTine = dValue
                    bFound = True
                End If
                If sSide = RackSide.Right Then
                    Antler.RightTine = dValue
                    bFound = True
                End If
                Exit For
            End If

        Next

        If bFound = False Then
            newAntler = New RackTines
            newAntler.Index = Index
            If sSide = RackSide.Left Then newAntler.LeftTine = dValue
            If sSide = RackSide.Right Then newAntler.RightTine = dValue

            Circumferences.Add(newAntler)

        End If

    End Sub

    ''' <summary>
    ''' Index is matched as for the other collections, but GetBeam ignores it when reading back and
    ''' takes the last entry it visits.
    ''' </summary>
    Private Sub AddToBeam(ByVal Index As Int32, ByVal sSide As RackSide, ByVal dValue As Double)

        Dim bFound As Boolean = False, newAntler As RackTines
        Dim Antler As RackTines

        For Each Antler In Beams

            If Antler.Index = Index Then
                If sSide = RackSide.Left Then
                    Antler.LeftTine = dValue
                    bFound = True
                End If
                If sSide = RackSide.Right Then
                    Antler.RightTine = dValue
                    bFound = True
                End If
                Exit For
            End If

        Next

        If bFound = False Then
            newAntler = New RackTines
            newAntler.Index = Index
            If sSide = RackSide.Left Then newAntler.LeftTine = dValue
            If sSide = RackSide.Right Then newAntler.RightTine = dValue

            Beams.Add(newAntler)

        End If

    End Sub

#End Region

End Class
