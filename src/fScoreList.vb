''' <summary>
''' Windows form that collects filters for a score list report and renders it from the local report
''' definition. It can show the report in a viewer dialog or write it to a PDF. Load fills the
''' category list and species combo from the database; EnableCheckBoxes keeps the extra-score
''' checkboxes consistent with the chosen ordering score. RenderReport, shared by the Continue and
''' PDF buttons, turns the selections into a WHERE clause and a column list. It runs one query per
''' species, merges the rows into a single table and passes headers and visibility flags as report
''' parameters. Column slots Score1 to Score9 are filled in order: the ordering score first, then
''' each checked score, then zero-valued placeholders.
''' </summary>
Public Class fScoreList

    ''' <summary>
    ''' Only used inside Load; it is created, used for the two lookups and disposed there, so it is
    ''' Nothing for the rest of the form's life.
    ''' </summary>
    Private cDataAccess As clsDataAccess
    ''' <summary>
    ''' Backs lstCategory through its "Category" table; kept alive while the form is open because
    ''' the list is bound to it, and disposed in FormClosing.
    ''' </summary>
    Private dsCategory As DataSet
    ''' <summary>
    ''' Backs cboSpecies, with an extra blank first row added in Load; RenderReport declares its own
    ''' local of the same name, so this field is not touched there.
    ''' </summary>
    Private dsSpecies As DataSet

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' FormClosing disposes the loaded lists.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Releases the two lookup datasets that stay bound to the list controls until the form closes.
    ''' </summary>
    Private Sub fScoreList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            dsCategory.Dispose()
            dsSpecies.Dispose()
            dsCategory = Nothing
            dsSpecies = Nothing
        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the category and species lookups, binds them, then sets the initial ordering score and
    ''' syncs the checkboxes to it.
    ''' </summary>
    Private Sub fScoreList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Loads the form
        Try
            cDataAccess = New clsDataAccess
            dsCategory = cDataAccess.ExecuteReturnDataset("Select Category from tblCategory order by Category", "Category")
            dsSpecies = cDataAccess.ExecuteReturnDataset("Select Species from tblSpecies order by Species", "Species")
            ' The datasets are already filled, so the data access object can be released before
            ' binding.
            cDataAccess.Dispose()
            cDataAccess = Nothing

            lstCategory.DisplayMember = "Category"
            lstCategory.ValueMember = "Category"
            lstCategory.DataSource = dsCategory.Tables("Category")
            ' Binding a data source selects the first item; clearing leaves no category selected,
            ' which RenderReport reads as "no category filter".
            lstCategory.SelectedItems.Clear()

            ' Insert a blank species at position 0 so the first combo entry means any species;
            ' RenderReport tests SelectedValue against "" to detect it.
            Dim dr As DataRow = dsSpecies.Tables("Species").NewRow
            dr(0) = ""
            dsSpecies.Tables("Species").Rows.InsertAt(dr, 0)

            cboSpecies.DisplayMember = "Species"
            cboSpecies.ValueMember = "Species"
            cboSpecies.DataSource = dsSpecies.Tables("Species")

            cboScoreOrder.SelectedValue = "BTR"
            ' Called directly so checkbox state matches the ordering on first display, not only
            ' after a later selection change.
            EnableCheckBoxes()

        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Lets only the Up and Down keys through and suppresses every other key, so the user steps
    ''' through the list rather than typing free text.
    ''' </summary>
    Private Sub cboDateCompare_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboDateCompare.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Only "Between" shows the second date; RenderReport treats any text other than "Equal To" as
    ''' a range.
    ''' </summary>
    Private Sub cboDateCompare_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDateCompare.SelectedIndexChanged
        'Show or hide second date

        If cboDateCompare.Text = "Between" Then
            lblAnd.Visible = True
            dDate2.Visible = True

        Else
            lblAnd.Visible = False
            dDate2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same key filtering as cboDateCompare_KeyDown.
    ''' </summary>
    Private Sub cboScoreOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboScoreOrder.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub cboScoreOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboScoreOrder.SelectedIndexChanged
        'Enable/disable score checkboxes.  If it's the same as a score we're going to list first, we'll disable it.
        EnableCheckBoxes()

    End Sub
    ''' <summary>
    ''' Re-enables all eight score checkboxes, then disables and unchecks the one matching the
    ''' ordering score. That score is already placed in the first column(s), so it cannot be listed
    ''' twice. An unmatched text leaves all eight enabled.
    ''' </summary>
    Private Sub EnableCheckBoxes()
        Try
            chkBCGrNonTypical.Enabled = True
            chkBCGrTypical.Enabled = True
            chkBCNetNonTypical.Enabled = True
            chkBCNetTypical.Enabled = True
            chkBTR.Enabled = True
            chkBTRS.Enabled = True
            chkSCINonTypical.Enabled = True
            chkSCITypical.Enabled = True

            Select Case cboScoreOrder.Text
                Case "BTR"
                    chkBTR.Enabled = False
                    chkBTR.Checked = False
                Case "BTR w/Spread"
                    chkBTRS.Enabled = False
                    chkBTRS.Checked = False
                Case "SCI Typical"
                    chkSCITypical.Enabled = False
                    chkSCITypical.Checked = False
                Case "SCI Non Typical"
                    chkSCINonTypical.Enabled = False
                    chkSCINonTypical.Checked = False
                Case "B & C GR Typical"
                    chkBCGrTypical.Enabled = False
                    chkBCGrTypical.Checked = False
                Case "B & C Net Typical"
                    chkBCNetTypical.Enabled = False
                    chkBCNetTypical.Checked = False
                Case "B & C GR Non Typical"
                    chkBCGrNonTypical.Enabled = False
                    chkBCGrNonTypical.Checked = False
                Case "B & C Net Non Typical"
                    chkBCNetNonTypical.Enabled = False
                    chkBCNetNonTypical.Checked = False
            End Select
        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same key filtering as cboDateCompare_KeyDown.
    ''' </summary>
    Private Sub cboSpecies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSpecies.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub cboSpecies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSpecies.SelectedIndexChanged

    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        RenderReport(False)

    End Sub

    ''' <summary>
    ''' Builds and runs the report; bPDF picks PDF output instead of the viewer dialog. Validation
    ''' problems show a message and return before any query runs.
    ''' </summary>
    Private Sub RenderReport(ByVal bPDF As Boolean)
        Try
            Dim sSelect As String = ""  'Select for the SQL SELECT sql 

            Dim sWhere As String = ""
            Dim sRptCriteria As String = ""

            Dim sCategoryIn As String = ""
            ' No selection and a full selection both add no WHERE condition; only a partial
            ' selection produces an IN list.
            If lstCategory.SelectedItems.Count > 0 Then
                If lstCategory.SelectedItems.Count = lstCategory.Items.Count Then
                    sRptCriteria &= " All Categories "

                Else
                    For Each drv As DataRowView In lstCategory.SelectedItems
                        If sCategoryIn <> "" Then sCategoryIn &= ","
                        ' Each name becomes a quoted SQL literal with embedded quotes doubled,
                        ' e.g. O'Neil becomes 'O''Neil'; the criteria text keeps the raw name.
                        sCategoryIn &= "'" & drv.Item(0).ToString.Replace("'", "''") & "'"
                        If sRptCriteria <> "" Then sRptCriteria &= ", "
                        sRptCriteria &= drv.Item(0).ToString & " "
                    Next
                    If sWhere <> "" Then
                        sWhere &= " and "
                    End If
                    sWhere &= " Category in (" & sCategoryIn & ")"
                    sRptCriteria = " Categories: " & sRptCriteria
                End If
            End If

            ' The species choice only feeds the criteria text here; the actual species filter is
            ' applied per query in the loop further down.
            If Not cboSpecies.SelectedValue Is Nothing AndAlso cboSpecies.SelectedValue <> "" Then
                If sRptCriteria <> "" Then sRptCriteria &= " and "
                sRptCriteria &= " Species: " & cboSpecies.SelectedValue.ToString
            End If


            If cboDateCompare.Text = "Equal To" Then
                ' "__/__/____" is the text of an empty masked date, which means no date filter.
                If dDate1.Text <> "__/__/____" Then
                    If IsDate(dDate1.Text) Then
                        If sWhere <> "" Then sWhere &= " and "
                        ' The query dialect delimits date literals with #, and reads them as
                        ' month/day/year whatever the culture.
                        sWhere &= " ScoreDate = #" & CDate(dDate1.Text).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#"

                        If sRptCriteria <> "" Then sRptCriteria &= " and "
                        sRptCriteria &= " Score Date equal to " & dDate1.Text
                    End If
                End If

            Else
                'Between
                If dDate1.Text <> "__/__/____" And dDate2.Text <> "__/__/____" Then
                    ' If the first date is not a valid date the range is silently skipped; only an
                    ' invalid second date raises a message.
                    If IsDate(dDate1.Text) Then
                        If IsDate(dDate2.Text) Then
                            If CDate(dDate1.Text) > CDate(dDate2.Text) Then
                                MsgBox("The beginning date must be earlier than the ending date.", MsgBoxStyle.Information, "Caldario")
                                Exit Sub
                            End If
                            If sWhere <> "" Then sWhere &= " and "
                            sWhere &= " ScoreDate between #" & CDate(dDate1.Text).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and #" & CDate(dDate2.Text).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "#"

                            If sRptCriteria <> "" Then sRptCriteria &= " and "
                            sRptCriteria &= " Score Date between " & dDate1.Text & " and " & dDate2.Text
                        Else
                            MsgBox("You must enter the 2nd date for the date range.", MsgBoxStyle.Information, "Caldario")
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' Blank means no TOP limit; any numeric text is spliced in as-is later.
            If txtTop.Text.Trim <> "" Then
                If Not IsNumeric(txtTop.Text) Then
                    MsgBox("The number of records to return must be a numeric value.", MsgBoxStyle.Information, "Caldario")
                    Exit Sub
                End If
            End If

            'Build select statement for report
            sSelect = "HunterName as [Hunter Name]"
            ' Indices 1 to 9 map to report columns Score1 to Score9 and parameters ScoreNHdr and
            ' ShowScoreN; index 0 and 10 are not passed to the report.
            Dim bShowScore(10) As Boolean
            Dim sScoreHdr(10) As String
            Dim sScoreSortOrder As String = ""
            Dim i As Integer = 0

            For j As Integer = 0 To 10
                bShowScore(j) = False
                sScoreHdr(j) = ""
            Next

            ' The ordering score always takes Score1, and for BTR also Score2 with its
            ' classification; i is the next free slot.
            Select Case cboScoreOrder.Text
                Case "BTR"
                    sSelect &= ", BTR as Score1, BTRClass as [Score2] "
                    bShowScore(1) = True
                    bShowScore(2) = True
                    sScoreSortOrder = "BTR"
                    sScoreHdr(1) = vbCrLf & "BTR"
                    sScoreHdr(2) = "BTR" & vbCrLf & "Classification"
                    i = 3
                Case "BTR w/Spread"
                    sSelect &= ", BTRS as [Score1] "
                    bShowScore(1) = True
                    sScoreHdr(1) = "BTR" & vbCrLf & "w/Spread"
                    sScoreSortOrder = "BTRS"
                    i = 2
                Case "SCI Typical"
                    sSelect &= ", SCI_Typical as [Score1]"
                    sScoreSortOrder = "SCI_Typical"
                    bShowScore(1) = True
                    sScoreHdr(1) = "SCI" & vbCrLf & "Typical"
                    i = 2
                Case "SCI Non Typical"
                    sSelect &= ", SCI_NonTypical as [Score1] "
                    sScoreSortOrder = "SCI_NonTypical"
                    bShowScore(1) = True
                    sScoreHdr(1) = "SCI" & vbCrLf & "Non Typical"
                    i = 2
                Case "B & C GR Typical"
                    sSelect &= ", BC_GrossTypical as [Score1] "
                    sScoreSortOrder = "BC_GrossTypical"
                    bShowScore(1) = True
                    sScoreHdr(1) = "B & C" & vbCrLf & "GR Typical"
                    i = 2
                Case "B & C Net Typical"
                    sSelect &= ", BC_NetTypical as [Score1]"
                    sScoreSortOrder = "BC_NetTypical"
                    bShowScore(1) = True
                    sScoreHdr(1) = "B & C Net Typical"
                    i = 2
                Case "B & C GR Non Typical"
                    sSelect &= ", BC_GrossNonTypical as [Score1]"
                    sScoreSortOrder = "BC_GrossNonTypical"
                    bShowScore(1) = True
                    sScoreHdr(1) = "B & C" & vbCrLf & "GR Non Typical"
                    i = 2
                Case "B & C Net Non Typical"
                    sSelect &= ", BC_NetNonTypical as [Score1]"
                    sScoreSortOrder = "BC_NetNonTypical"
                    bShowScore(1) = True
                    sScoreHdr(1) = "B & C" & vbCrLf & "Net Non Typical"
                    i = 2
            End Select



            ' Each checked score appends the next Score column, e.g. ordering "BTR" gives i = 3,
            ' then checking SCI Typical adds Score3 and leaves i = 4.
            If chkBTR.Checked Then
                sSelect &= ", BTR as [Score" & i & "], BTRClass as [Score" & i + 1 & "]  "
                bShowScore(i) = True
                sScoreHdr(i) = " " & vbCrLf & "BTR"
                i += 1
                bShowScore(i) = True
                sScoreHdr(i) = "BTR" & vbCrLf & "Classification"
                i += 1
            End If
            If chkBTRS.Checked Then
                sSelect &= ", BTRS  as [Score" & i & "]"
                bShowScore(i) = True
                sScoreHdr(i) = "BTR" & vbCrLf & "w/Spread"

                i += 1
            End If

            If chkSCITypical.Checked Then
                sSelect &= ", SCI_Typical as [Score" & i & "] "
                bShowScore(i) = True
                sScoreHdr(i) = "SCI" & vbCrLf & "Typical"
                i += 1
            End If

            If chkSCINonTypical.Checked Then
                sSelect &= ", SCI_NonTypical as [Score" & i & "]  "
                bShowScore(i) = True
                sScoreHdr(i) = "SCI" & vbCrLf & "Non Typical"
                i += 1
            End If

            If chkBCGrTypical.Checked Then
                sSelect &= ", BC_GrossTypical  as [Score" & i & "] "
                bShowScore(i) = True
                sScoreHdr(i) = "B & C" & vbCrLf & "GR Typical"
                i += 1
            End If

            If chkBCNetTypical.Checked Then
                sSelect &= ", BC_NetTypical  as [Score" & i & "]"
                bShowScore(i) = True
                sScoreHdr(i) = "B & C" & vbCrLf & "Net Typical"
                i += 1
            End If


            If chkBCGrNonTypical.Checked Then
                sSelect &= ", BC_GrossNonTypical  as [Score" & i & "]"
                bShowScore(i) = True
                sScoreHdr(i) = "B & C GR" & vbCrLf & "Non Typical"
                i += 1
            End If

            If chkBCNetNonTypical.Checked Then
                sSelect &= ", BC_NetNonTypical  as [Score" & i & "]"
                bShowScore(i) = True
                sScoreHdr(i) = "B & C Net" & vbCrLf & "Non Typical"
                i += 1

            End If
            ' Pads the unused slots up to Score9 with a constant 0 so every query returns the same
            ' columns and the report fields always exist; they are hidden via bShowScore. With i =
            ' 4 this adds Score4 to Score9.
            For j As Integer = i To 9
                sSelect &= ", 0 as Score" & j
                sScoreHdr(j) = "N/A"
                bShowScore(j) = False
            Next

            Dim dsReport As New DataSet()
            Dim da As clsDataAccess = New clsDataAccess
            Dim dsSpecies As DataSet
            Dim dsTmp As DataSet

            ' A chosen species limits the loop to that one species; otherwise every species is
            ' queried in name order.
            If cboSpecies.SelectedValue.ToString <> "" Then
                dsSpecies = da.ExecuteReturnDataset("Select species from tblspecies where species = '" & cboSpecies.SelectedValue.ToString.Replace("'", "''") & "'", "Species")
            Else
                dsSpecies = da.ExecuteReturnDataset("Select species from tblspecies order by species", "Species")
            End If
            da.Dispose()
            da = Nothing

            ' Species is added last so every per-species query carries it for grouping in the
            ' report.
            sSelect &= ", Species "


            ' One query per species; because TOP sits inside each query, a limit of 10 returns up
            ' to 10 rows for each species, not 10 overall.
            For j As Integer = 0 To dsSpecies.Tables("Species").Rows.Count - 1
                da = New clsDataAccess
                Dim sWhereSpecies As String
                If sWhere <> "" Then
                    sWhereSpecies = " WHERE " & sWhere & " and species = '" & dsSpecies.Tables("Species").Rows(j).Item(0).ToString.Replace("'", "''") & "'"
                Else
                    sWhereSpecies = " WHERE Species = '" & dsSpecies.Tables("Species").Rows(j).Item(0).ToString.Replace("'", "''") & "'"
                End If

                Dim sSelectPart As String = "Select "
                If txtTop.Text.Trim <> "" Then
                    sSelectPart &= " Top " & txtTop.Text & " "
                End If

                ' Rows within a species are sorted by the ordering score's source column, highest
                ' first.
                sSelectPart = sSelectPart & sSelect & " from tblHunterInfo " & sWhereSpecies & " order by Species ASC, " & sScoreSortOrder & " DESC "

                dsTmp = da.ExecuteReturnDataset(sSelectPart, "tScoreList")
                da.Dispose()
                da = Nothing

                ' Every query names its table "tScoreList", so Merge appends rows into a single
                ' table of that name in dsReport.
                dsReport.Merge(dsTmp)
            Next

            ' With no species rows the loop never runs and dsReport has no tables, so both the
            ' missing table and an empty table give the same message.
            If dsReport.Tables.Count > 0 Then
                If dsReport.Tables("tScoreList").Rows.Count = 0 Then
                    dsReport.Dispose()
                    dsReport = Nothing
                    MsgBox("There was no data for the report.", MsgBoxStyle.Information, "Caldario")
                    Exit Sub

                End If
            Else
                MsgBox("There was no data for the report.", MsgBoxStyle.Information, "Caldario")
                Exit Sub
            End If

            Dim dv As New DataView
            dv.Table = dsReport.Tables("tScoreList")

            ' The data source name must match the dataset name used inside the report definition.
            Dim rd As New Microsoft.Reporting.WinForms.ReportDataSource("dsScoreList_tScoreList", dv)

            Dim rpt As fReportViewer = New fReportViewer
            rpt.RV.LocalReport.DataSources.Clear()

            rpt.RV.LocalReport.DataSources.Add(rd)
            ' Nineteen slots: index 0 is the criteria text, 1 to 9 the column headers, 10 to 18
            ' the ShowScore1 to ShowScore9 flags as "True"/"False" strings.
            Dim rptParam(18) As Microsoft.Reporting.WinForms.ReportParameter

            rptParam(0) = New Microsoft.Reporting.WinForms.ReportParameter("rptCriteria", sRptCriteria)
            For j As Integer = 1 To 9
                rptParam(j) = New Microsoft.Reporting.WinForms.ReportParameter("Score" & j & "Hdr", sScoreHdr(j))
            Next

            For j As Integer = 1 To 9
                rptParam(j + 9) = New Microsoft.Reporting.WinForms.ReportParameter("ShowScore" & j, CStr(bShowScore(j)))
            Next


            Try
                ' Slots used decide the layout: i below 6 means at most four score columns filled,
                ' giving the portrait file, otherwise the landscape file.
                If i < 6 Then
                    rpt.RV.LocalReport.ReportPath = My.MySettings.Default.DBLocation & "\rptScoreListP.rdlc"
                Else
                    rpt.RV.LocalReport.ReportPath = My.MySettings.Default.DBLocation & "\rptScoreListL.rdlc"
                End If
                rpt.RV.LocalReport.SetParameters(rptParam)

            Catch ex As Exception
                ' Errors from setting the path or parameters are reported one inner message at a
                ' time, and processing continues to render.
                Dim inex As Exception = ex.InnerException
                Do While Not inex Is Nothing
                    RackFunctions.handleError(inex.Message)
                    inex = inex.InnerException
                Loop
            End Try

            ' Called before either output path, so both the viewer and PDF render run under the
            ' executing assembly's evidence.
            rpt.RV.LocalReport.ExecuteReportInCurrentAppDomain(System.Reflection.Assembly.GetExecutingAssembly().Evidence)

            Dim mimeType As String = Nothing
            Dim encoding As String = Nothing
            Dim extension As String = Nothing
            Dim streamids As String() = Nothing
            Dim warnings As Microsoft.Reporting.WinForms.Warning() = Nothing

            If bPDF Then
                ' Render returns the whole PDF in memory; the out arguments receive the MIME type,
                ' encoding, extension, stream ids and warnings.
                Dim bytes() As Byte = rpt.RV.LocalReport.Render("PDF", Nothing, mimeType, encoding, extension, streamids, warnings)

                ' Writes over any previous ScoreList.pdf in the same folder as the report files,
                ' then opens it with the program the system associates with PDF files.
                System.IO.File.WriteAllBytes(My.MySettings.Default.DBLocation & "\ScoreList.pdf", bytes)
                System.Diagnostics.Process.Start(My.MySettings.Default.DBLocation & "\ScoreList.pdf")
            Else
                rpt.RV.LocalReport.Refresh()
                ' Modal, so the cleanup below runs only after the viewer is closed.
                rpt.ShowDialog()
            End If

            rpt.Dispose()
            rd = Nothing
            dsReport.Dispose()
            dsReport = Nothing

            dv.Dispose()
            dv = Nothing
            rpt = Nothing

        Catch ex As Exception
            RackFunctions.handleError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Same report as Continue, but written to PDF and opened instead of shown in the viewer.
    ''' </summary>
    Private Sub btnPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDF.Click

        RenderReport(True)

    End Sub

End Class
