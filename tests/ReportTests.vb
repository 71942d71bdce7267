''' <summary>
''' Checks the score list and the certificate by reading text back out of the PDFs they write, and
''' checks which database keeps the certificate choices. Records are saved through Racks.SaveRecord
''' with extra tine lengths, so their scores differ. PDFs are opened through the recorder placed
''' first on PATH as xdg-open. Each test asserts that no message box appeared, unless one is
''' expected.
''' </summary>
Public Class ReportTests

    <Fact>
    Public Sub ScoreListPdfRanksTheTopHuntersOfEachSpeciesInTheDateRange()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   ' Extra right tines of 0, 2 and 7 give BTRs of 118, 120 and 125, so these
                   ' whitetails rank by the added length.
                   Racks.SaveRecord("Carl", "Whitetail Deer", 0)
                   Racks.SaveRecord("Alan", "Whitetail Deer", 2)
                   Racks.SaveRecord("Beth", "Whitetail Deer", 7)
                   Racks.SaveRecord("Dana", "Mule Deer", 0)
                   Dim list As New fScoreList
                   list.Show()
                   Dim sLog As String = Ui.NewXdgOpenLog()
                   ' The top 2 of each species keeps two whitetails and the single mule deer
                   ' record.
                   list.txtTop.Text = "2"
                   list.cboDateCompare.Text = "Between"
                   ' The dates are typed month first in the invariant culture, one day either side
                   ' of today, so records saved today fall between them.
                   list.dDate1.Text = Today.AddDays(-1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                   list.dDate2.Text = Today.AddDays(1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                   list.btnPDF.PerformClick()

                   Dim sText As String = Racks.PdfText(Global.Caldario.My.MySettings.Default.DBLocation & "\ScoreList.pdf")
                   ' Hunter lines are those containing " | Rifle" or "Deer". The text before the
                   ' first bar is kept, and empty results are dropped.
                   Dim hunters As List(Of String) = sText.Split(ControlChars.Lf).Where(Function(l) l.Contains(" | Rifle") OrElse l.Contains("Deer")).Select(Function(l) l.Trim().Split("|"c)(0).Trim()).Where(Function(n) n <> "").ToList()
                   ' The mule deer record lists first, then the two best whitetails; the 118
                   ' record falls outside the top 2.
                   Assert.Equal({"Dana", "Beth", "Alan"}, hunters)
                   Assert.Contains("rptCriteria:  Score Date between", sText)
                   ' The viewer is given DBLocation joined to the file name with a forward slash.
                   Assert.Equal({Global.Caldario.My.MySettings.Default.DBLocation & "/ScoreList.pdf"}, Ui.Recorded(sLog, 1))
                   Assert.Empty(Ui.Shown)

                   ' A day-first culture types the score date day first; ranked by the gross non-typical score.
                   Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
                   ' en-GB makes the current culture day first, so the date below is typed and
                   ' read that way. Finally restores the culture even if the click throws.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
                   Try
                       list.cboScoreOrder.Text = "B & C GR Non Typical"
                       list.cboDateCompare.Text = "Equal To"
                       list.dDate1.Text = Today.ToString("dd/MM/yyyy")
                       list.btnPDF.PerformClick()
                   Finally
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
                   sText = Racks.PdfText(Global.Caldario.My.MySettings.Default.DBLocation & "\ScoreList.pdf")
                   Assert.Contains("rptCriteria:  Score Date equal to", sText)
                   ' The gross non-typical score is 136.5 plus the extra 7-inch tine, so 143.5 for
                   ' the record with that tine.
                   Assert.Contains("Beth | 143.5 |", sText)
                   Assert.Empty(Ui.Shown)
                   list.Close()
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CertificateChoicesAreKeptInTheMainDatabaseWhileAnotherIsOpen()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Dim sDBLocation As String = Global.Caldario.My.MySettings.Default.DBLocation
                   ' A copy of the main database is made current, so that choices kept in the main
                   ' file can be told apart from the open one.
                   IO.File.Copy(sDBLocation & "\caldario.mdb", sDBLocation & "\Spring.mdb")
                   gsCurrentDB = "Spring.mdb"
                   Racks.SaveRecord("Jane Smith", "Whitetail Deer", 0)
                   ' The background is White before the colour dialog opens, and cancelling the
                   ' dialog must leave it White.
                   Global.Caldario.My.MySettings.Default.CertBGColor = Drawing.Color.White
                   ' The colour dialog is cancelled.
                   Ui.OnModal = Sub(f As Form) CType(f.CancelButton, Button).PerformClick()
                   Dim cert As New fCertPrint
                   cert.Show()
                   Ui.Raise(cert.btnBGColor, "OnClick", EventArgs.Empty)
                   ' Unticking SCI Typical is stored in tblCertScores of the main file, while the
                   ' copy stays current.
                   Ui.Raise(cert.chkSCITypical, "OnClick", EventArgs.Empty)
                   cert.Close()
                   Assert.Equal(Drawing.Color.White, Global.Caldario.My.MySettings.Default.CertBGColor)
                   Assert.Equal("Spring.mdb", gsCurrentDB)
                   ' Query reads whichever database gsCurrentDB names, so switching back lets it
                   ' read the main file's tblCertScores.
                   gsCurrentDB = "Caldario.mdb"
                   Assert.Equal(False, Ui.Query("Select SCITypical from tblCertScores where Species = 'Whitetail Deer'").Rows(0)(0))

                   ' A saved choice left empty fails the lookup, and the open database stays current.
                   Dim da As New clsDataAccess
                   ' With the saved BTR choice set to NULL, opening the certificate form shows one
                   ' message and still leaves the copy current.
                   da.ExecuteStatement("Update tblCertScores set BTR = NULL")
                   da.Dispose()
                   gsCurrentDB = "Spring.mdb"
                   cert = New fCertPrint
                   cert.Show()
                   cert.Close()
                   Assert.Equal("Spring.mdb", gsCurrentDB)
                   Assert.Single(Ui.Shown)
                   gsCurrentDB = "Caldario.mdb"
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CertificateEmailAttachesThePdfWithTheHunterDetailAndChosenScores()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Racks.SaveRecord("Jane Smith", "Whitetail Deer", 0)
                   Dim sOutbox As String = Environment.GetEnvironmentVariable("CALDARIO_OUTBOX")
                   ' Earlier mails are removed, so the single .eml found later belongs to this
                   ' test.
                   If IO.Directory.Exists(sOutbox) Then IO.Directory.Delete(sOutbox, True)
                   Ui.OnModal = Sub(f As Form)
                                    Dim cert As fCertPrint = CType(f, fCertPrint)
                                    Ui.Raise(cert.chkSCITypical, "OnClick", EventArgs.Empty)
                                    ' Email is clicked before Close, while the certificate dialog
                                    ' is still open.
                                    cert.btnEmail.PerformClick()
                                    cert.btnClose.PerformClick()
                                End Sub
                   main.btnPrint.PerformClick()
                   Assert.Empty(Ui.Shown)

                   Dim sText As String = Racks.PdfText(Global.Caldario.My.MySettings.Default.DBLocation & "\Certificate.pdf")
                   Assert.Contains("Jane Smith | Whitetail Deer, 10/05/2026, Pine Ridge, Adult, Rifle", sText)
                   ' BTR prints as 118 with a trailing space, and B & C net typical as 127 4/8.
                   Assert.Contains("| BTR | 118  |", sText)
                   Assert.Contains("| B & C Net Typical | 127 4/8 |", sText)
                   ' SCI Typical was unticked, so it is absent from the PDF and its stored choice
                   ' reads False.
                   Assert.DoesNotContain("SCI Typical", sText)
                   Assert.Contains("Left Beam - | 22 ", sText)
                   Assert.Equal(False, Ui.Query("Select SCITypical from tblCertScores where Species = 'Whitetail Deer'").Rows(0)(0))

                   Dim sMail As String = IO.File.ReadAllText(IO.Directory.GetFiles(sOutbox, "*.eml").Single())
                   Assert.Contains("Subject: Caldario Certificate", sMail)
                   Assert.Contains("filename=""Certificate.pdf""", sMail)
                   main.Dispose()
               End Sub)
    End Sub
End Class
