''' <summary>
''' Builds the data for a hunter's score certificate and offers small helpers for scores,
''' measurements and errors. CreateMainDataSet reads a HunterInfo and its rack data into a one-row
''' table. It uses ShowBTRScore and a species table lookup to choose which score headers and values
''' fill up to nine numbered slots, and CRCount to size the story text. StringToDouble reads a
''' four-digit measurement entry as whole inches plus eighths, and ConvertDoubleToString goes the
''' other way. Every method that catches an exception reports it through handleError and then
''' returns a fallback value instead of throwing.
''' </summary>
Public Class RackFunctions


    ''' <summary>
    ''' Returns a table named "dtCert" with exactly one row; the four scoring flags for typical and
    ''' non-typical SCI and B &amp; C, plus bBTR, decide which scores fill the slots. Scores go into
    ''' Score1 onward with no gaps, so a score's slot number depends on which earlier scores were
    ''' written. The scores chosen come from the first of three paths that applies: a simple horn, a
    ''' BTR species from ShowBTRScore, or the species row in tblSpecies; if none of these marks the
    ''' row as handled, it falls back to the caller's flags alone.
    ''' </summary>
    Public Shared Function CreateMainDataSet(ByVal cHI As HunterInfo, ByVal bBTR As Boolean, ByVal bSCITypical As Boolean, ByVal bSCINonTypical As Boolean, ByVal bBCGRTypical As Boolean, ByVal bBCNetTypical As Boolean, ByVal bBCGrNonTypical As Boolean, ByVal bBCNetNonTypical As Boolean) As DataTable

        Dim iCounter As Integer
        Dim dNTCount As Integer
        Dim AlreadyAdded As Boolean
        Dim dt As DataTable = Nothing
        Dim dr As DataRow
        Dim dc As DataColumn
        Dim dDetail As String

        Try
            ' Every column is a string, so each score is written with ToString. The nine header
            ' and value pairs are the most any path can fill: the BTR path writes at most 3 BTR +
            ' 2 SCI + 4 B & C = 9.
            dt = New DataTable("dtCert")
            dc = New DataColumn("HunterName", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("HunterDetail", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("HunterStory", Type.GetType("System.String"))
            dt.Columns.Add(dc)

            dc = New DataColumn("Score1Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score1Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score2Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score2Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score3Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score3Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score4Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score4Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score5Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score5Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score6Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score6Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score7Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score7Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score8Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score8Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score9Hdr", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Score9Value", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Percentage1", Type.GetType("System.String"))
            dt.Columns.Add(dc)
            dc = New DataColumn("Percentage2", Type.GetType("System.String"))
            dt.Columns.Add(dc)

            ' Rows.Add with no values adds an empty row and returns it. Any column not written
            ' below, such as unused score slots, stays DBNull.
            dr = dt.Rows.Add()

            ' Non-empty parts are joined with ", " in the order species, date, location, category,
            ' weapon. For example, species "Whitetail" and weapon "Bow" with the other three empty
            ' give "Whitetail, Bow" and no stray commas.
            dDetail = ""
            If cHI.Species <> "" Then
                dDetail &= cHI.Species
            End If
            If cHI.HDate <> "" Then
                If dDetail <> "" Then
                    dDetail &= ", "
                End If
                dDetail &= cHI.HDate
            End If
            If cHI.HarvestLocation <> "" Then
                If dDetail <> "" Then
                    dDetail &= ", "
                End If
                dDetail &= cHI.HarvestLocation
            End If
            If cHI.Category <> "" Then
                If dDetail <> "" Then
                    dDetail &= ", "
                End If
                dDetail &= cHI.Category
            End If
            If cHI.Weapon <> "" Then
                If dDetail <> "" Then
                    dDetail &= ", "
                End If
                dDetail &= cHI.Weapon
            End If

            dr.Item("HunterName") = cHI.HunterName.ToString
            dr.Item("HunterDetail") = dDetail

            ' Holds the number of CRLF pairs in the story, which feeds the length budget below.
            dNTCount = CRCount(cHI.Story)
            ' Each CRLF is charged as 50 characters against a 450-character budget, so line breaks
            ' count as the space they take on the certificate. For example, a 400-character story
            ' with 2 line breaks costs 400 + 100 = 500, which is over 450, so it is cut to its
            ' first 350 characters plus "...". The cut length is always shorter than the story
            ' whenever this branch runs; nine or more line breaks leave no room, so only "..."
            ' remains.
            If cHI.Story.Length + dNTCount * 50 > 450 Then
                dr.Item("HunterStory") = cHI.Story.Substring(0, Math.Max(0, 450 - (dNTCount * 50))) + "..."
            Else
                dr.Item("HunterStory") = cHI.Story
            End If

            'Regardless of BTR options, a simple Main Beam
            'uses SCI scores

            If cHI.objRackData.IsSimpleHorn Then
                ' The simple-horn path writes only SCI scores; it ignores bBTR and the B & C
                ' flags.
                iCounter = 1
                If bSCITypical = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "SCI Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_Typical(True).ToString
                    iCounter += 1
                End If
                ' Non-typical scores on every path are written only when the rack has at least one
                ' non-typical tine, so with none their slot is not used and later scores move up.
                If bSCINonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                    dr.Item("Score" & iCounter & "Hdr") = "SCI Non Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_NonTypical(True).ToString
                    iCounter += 1
                End If
                ' Set even when both SCI flags are off. This skips both the species lookup and the
                ' fallback, leaving every score slot empty.
                AlreadyAdded = True
            End If

            'BTR Score
            'Only if BTR is selected, the species shows a BTR score
            'and the horn has Typical Beams

            If ShowBTRScore(cHI.Species) And cHI.objRackData.IsSimpleHorn = False Then
                ' This path runs only for species that ShowBTRScore accepts and only when the rack
                ' is not a simple horn. If bBTR is off, the SCI score takes Score1.
                iCounter = 1
                If bBTR = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "BTR"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTR(True).ToString
                    iCounter += 1

                    dr.Item("Score" & iCounter & "Hdr") = "BTR Classification"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTRClass.ToString
                    iCounter += 1

                    dr.Item("Score" & iCounter & "Hdr") = "BTR w/Spread"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTRS(True).ToString
                    iCounter += 1

                End If
                If bSCITypical = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "SCI Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_Typical(True).ToString
                    iCounter += 1
                End If
                If bSCINonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                    dr.Item("Score" & iCounter & "Hdr") = "SCI Non Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_NonTypical(True).ToString
                    iCounter += 1
                End If
                If bBCGRTypical = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C GR Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_GrossTypical(True).ToString
                    iCounter += 1
                End If
                If bBCNetTypical = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C Net Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_NetTypical(True).ToString
                    iCounter += 1
                End If
                If bBCGrNonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C GR Non Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_GrossNonTypical(True).ToString
                    iCounter += 1
                End If
                If bBCNetNonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C Net Non Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_NetNonTypical(True).ToString
                    iCounter += 1
                End If
                ' Set even when every flag is off, so BTR species never reach the database lookup.
                AlreadyAdded = True
            End If

            ' The species table decides which score families apply. Its BTR, SCI and BandC columns
            ' are used as Booleans.
            If Not AlreadyAdded Then

                Dim da As clsDataAccess
                Dim ds As DataSet

                da = New clsDataAccess
                ' Each single quote in the species name is doubled so the name stays inside the
                ' SQL string literal.
                ds = da.ExecuteReturnDataset("Select BTR,SCI,BandC from tblSpecies where Species = '" & cHI.Species.Replace("'", "''") & "'", "Species")

                ' Only the returned DataSet is used after this, so the data access object is
                ' released straight away.
                da.Dispose()
                da = Nothing

                ' Only the first row returned for the species is consulted. If there is no table
                ' or no row, AlreadyAdded stays False and the fallback below runs.
                iCounter = 1
                If ds.Tables.Count > 0 Then
                    If ds.Tables("Species").Rows.Count > 0 Then
                        ' A species marked for BTR counts as handled here only when bBTR is also
                        ' set. With bBTR off, the BTR column alone does not stop the fallback.
                        If ds.Tables("Species").Rows(0).Item("BTR") And bBTR Then
                            dr.Item("Score" & iCounter & "Hdr") = "BTR"
                            dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTR(True).ToString
                            iCounter += 1

                            dr.Item("Score" & iCounter & "Hdr") = "BTR Classification"
                            dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTRClass.ToString
                            iCounter += 1

                            dr.Item("Score" & iCounter & "Hdr") = "BTR w/Spread"
                            dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTRS(True).ToString
                            iCounter += 1
                            AlreadyAdded = True
                        End If
                        ' A true SCI column marks the row as handled even when both SCI flags are
                        ' off and nothing is written.
                        If ds.Tables("Species").Rows(0).Item("SCI") Then
                            If bSCITypical = True Then
                                dr.Item("Score" & iCounter & "Hdr") = "SCI Typical"
                                dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_Typical(True).ToString
                                iCounter += 1
                            End If

                            If bSCINonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                                dr.Item("Score" & iCounter & "Hdr") = "SCI Non Typical"
                                dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_NonTypical(True).ToString
                                iCounter += 1
                            End If

                            AlreadyAdded = True
                        End If

                        ' B & C scores continue from wherever the counter was left by the BTR and
                        ' SCI sections above, so they may start at Score1 or at a later slot.
                        If ds.Tables("Species").Rows(0).Item("BandC") Then
                            If bBCGRTypical = True Then
                                dr.Item("Score" & iCounter & "Hdr") = "B & C GR Typical"
                                dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_GrossTypical(True).ToString
                                iCounter += 1
                            End If
                            If bBCNetTypical = True Then
                                dr.Item("Score" & iCounter & "Hdr") = "B & C Net Typical"
                                dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_NetTypical(True).ToString
                                iCounter += 1
                            End If
                            If bBCGrNonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                                dr.Item("Score" & iCounter & "Hdr") = "B & C GR Non Typical"
                                dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_GrossNonTypical(True).ToString
                                iCounter += 1
                            End If
                            If bBCNetNonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                                dr.Item("Score" & iCounter & "Hdr") = "B & C Net Non Typical"
                                dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_NetNonTypical(True).ToString
                                iCounter += 1
                            End If
                            AlreadyAdded = True
                        End If
                    End If
                End If
            End If

            ' Reached when the species has no row, when all three species columns are false, or
            ' when only BTR is set and bBTR is off. Every score family is then shown purely by the
            ' caller's flags, in the same order as the BTR path.
            If Not AlreadyAdded Then
                iCounter = 1
                If bBTR Then
                    dr.Item("Score" & iCounter & "Hdr") = "BTR"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTR(True).ToString
                    iCounter += 1

                    dr.Item("Score" & iCounter & "Hdr") = "BTR Classification"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTRClass.ToString
                    iCounter += 1

                    dr.Item("Score" & iCounter & "Hdr") = "BTR w/Spread"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BTRS(True).ToString
                    iCounter += 1
                End If

                If bSCITypical = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "SCI Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_Typical(True).ToString
                    iCounter += 1
                End If

                If bSCINonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                    dr.Item("Score" & iCounter & "Hdr") = "SCI Non Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_SCI_NonTypical(True).ToString
                    iCounter += 1
                End If

                If bBCGRTypical = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C GR Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_GrossTypical(True).ToString
                    iCounter += 1
                End If
                If bBCNetTypical = True Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C Net Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_NetTypical(True).ToString
                    iCounter += 1
                End If
                If bBCGrNonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C GR Non Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_GrossNonTypical(True).ToString
                    iCounter += 1
                End If
                If bBCNetNonTypical = True And cHI.objRackData.GetNonTypicalTineCount > 0 Then
                    dr.Item("Score" & iCounter & "Hdr") = "B & C Net Non Typical"
                    dr.Item("Score" & iCounter & "Value") = cHI.objRackData.Get_BC_NetNonTypical(True).ToString
                    iCounter += 1
                End If
            End If
            ' The two percentages are written on every path, whichever scores were chosen.
            dr.Item("Percentage1") = cHI.objRackData.GetPercentages(1).ToString
            dr.Item("Percentage2") = cHI.objRackData.GetPercentages(2).ToString

            Return dt


        Catch ex As Exception
            ' On failure the partly filled table is returned if it was already created, otherwise
            ' a new empty table. The message box appears before the function returns.
            If dt Is Nothing Then
                dt = New DataTable
                CreateMainDataSet = dt
            Else
                CreateMainDataSet = dt
            End If
            handleError(ex)
        End Try
    End Function


    ''' <summary>
    ''' Has no declared return type, so it returns an Object holding a Double. Input that cannot be
    ''' converted, such as "abc", shows the error and gives 0.
    ''' </summary>
    Public Shared Function StringToDouble(ByVal sValue As String)
        Try
            Dim dValue As Double
            Dim iOddFraction As Integer
            ' A four-digit value is read as three digits of whole inches plus one digit of
            ' eighths. For example, "1235" is 123 + 5/8 = 123.625. Any other value, such as
            ' "12.5", is parsed as an ordinary number.
            If sValue Like "####" Then
                ' The fourth character holds eighths and the first three hold whole units. Exactly
                ' four digits are needed, so "0985" reads as 98 + 5/8 = 98.625.
                iOddFraction = CInt(sValue.Substring(3, 1))
                dValue = CInt(sValue.Substring(0, 3)) + (iOddFraction / 8)
                Return dValue
            Else
                Return CDbl(sValue)
            End If
        Catch ex As Exception
            StringToDouble = 0
            handleError(ex)
        End Try
    End Function


    ''' <summary>
    ''' The match ignores case because the name is lowered first. Returns an Object holding True or
    ''' False.
    ''' </summary>
    Public Shared Function ShowBTRScore(ByVal sSpecies As String)
        ShowBTRScore = False
        ' Both words may appear anywhere in the name. For example, "White-tailed Deer" matches,
        ' while "Whitebark" does not because it has no "tail".
        If InStr(sSpecies.ToLower, "white", CompareMethod.Binary) > 0 And InStr(sSpecies.ToLower, "tail", CompareMethod.Binary) > 0 Then
            ShowBTRScore = True
        End If
        ' Any name containing "coues" is accepted without any other word.
        If InStr(sSpecies.ToLower, "coues", CompareMethod.Binary) > 0 Then
            ShowBTRScore = True
        End If
    End Function

    Public Shared Function CRCount(ByVal sValue As String)
        ' The pattern is the literal two-character CRLF sequence, so a bare line feed without a
        ' carriage return is not counted. IgnoreCase has no effect on these characters.
        Dim r As New System.Text.RegularExpressions.Regex(ControlChars.CrLf, System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim iCount As Integer = r.Matches(sValue).Count
        Return iCount
    End Function
    ''' <summary>
    ''' Shows the full exception text, including the stack trace, in an information box titled
    ''' "Caldario".
    ''' </summary>
    Public Shared Sub handleError(ByVal ex As Exception)
        MsgBox(ex.ToString, MsgBoxStyle.Information, "Caldario")
    End Sub
    ''' <summary>
    ''' Shows a caller-supplied message in the same titled box as the exception overload.
    ''' </summary>
    Public Shared Sub handleError(ByVal sMsg As String)
        MsgBox(sMsg, MsgBoxStyle.Information, "Caldario")
    End Sub

    ''' <summary>
    ''' Turns a decimal measurement into whole units followed by eighths. For example, 123.625
    ''' becomes "123 5/8". It splits on "." in the number's default string form, and its return
    ''' value is an Object holding a String.
    ''' </summary>
    Public Shared Function ConvertDoubleToString(ByVal dValue As Double)
        Try
            Dim sTemp As String = dValue.ToString
            Dim sDecimal As String
            If InStr(sTemp, ".", CompareMethod.Binary) > 0 Then
                Dim saSplit As String() = Split(sTemp, ".", , CompareMethod.Binary)
                ' The whole part is kept unchanged; only the fraction after "." is converted.
                sTemp = saSplit(0)
                sDecimal = saSplit(1)
                ' A fraction written as just "5", meaning one half, is shown as "4/8" and is not
                ' reduced.
                If sDecimal = "5" Then
                    sDecimal = "4/8"
                Else
                    ' The fraction digits are padded and then cut to three, giving thousandths.
                    ' For example, ".25" becomes "250", and 250 / 125 = 2 gives "2/8".
                    sDecimal &= "000"
                    sDecimal = sDecimal.Substring(0, 3)
                    ' Each eighth is 125 thousandths. A fraction that is not a whole number of
                    ' eighths keeps its decimal, so 10.1 becomes "10 0.8/8".
                    sDecimal = CInt(sDecimal) / 125
                    sDecimal &= "/8"
                End If
            Else
                ' With no "." the result is the whole number followed by a single trailing space,
                ' so 10 gives "10 ".
                sDecimal = ""
            End If
            ConvertDoubleToString = sTemp & " " & sDecimal
        Catch ex As Exception
            ' If the conversion fails, the plain ToString form is returned after the error is
            ' shown.
            ConvertDoubleToString = dValue.ToString
            handleError(ex)
        End Try
    End Function
End Class
