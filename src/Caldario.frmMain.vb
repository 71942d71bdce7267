''' <summary>
''' Main window that reads a rack's measurements from the Caldario device, shows them as rows of
''' labels, and opens the program's other dialogs. A read starts in btnReadScore_Click, which finds
''' and saves a serial port and then creates a CaldarioCommunication. The events that object raises
''' drive the display: on Completed a new cHunterInfo receives the rack data, and then
''' DisplayScoreData, DisplayScoreTotals and DisplayHunterInfo run in that order. cHunterInfo and
''' gsCurrentDB are shared with the dialogs and the data layer, and every refresh reads from them.
''' On load the form settles the data folder and current database, copies the bundled files,
''' restacks its controls and blanks the value labels.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Because the field is declared WithEvents, the handlers below are attached whenever an
    ''' instance is assigned to it and detached when it is set to Nothing.
    ''' </summary>
    Private WithEvents objRackComm As CaldarioCommunication
    ''' <summary>
    ''' These five fields hold only the row most recently built by CreateNewControls. Each new call
    ''' replaces the references, while the earlier labels stay in spltr.Panel1, which owns them from
    ''' then on.
    ''' </summary>
    Private lblItemLeft, lblItemRight As Label
    Private lblItemLeftValue, lblItemRightValue As Label
    Private lblItemDiff As Label
    ''' <summary>
    ''' Builds one unattached row of five labels at vertical position nTop. Each column takes its
    ''' Left, and for the caption columns also its Width, from the designer header labels, so every
    ''' row lines up under the header. The caller must set the Text values and add the labels to a
    ''' container.
    ''' </summary>
    Private Sub CreateNewControls(ByVal sText As String, ByVal iIndex As Integer, ByVal nTop As Double)
        'creates new labels for spread information
        Try

            'create the new labels
            lblItemLeft = New Label
            lblItemRight = New Label

            lblItemLeftValue = New Label
            lblItemRightValue = New Label
            lblItemDiff = New Label


            'create unique names for each of the labels
            lblItemLeft.Name = "LblLeft" & sText & iIndex
            lblItemRight.Name = "LblRight" & sText & iIndex
            lblItemLeftValue.Name = "lblLeft" & sText & "Value" & iIndex
            lblItemRightValue.Name = "lblRight" & sText & "Value" & iIndex
            lblItemDiff.Name = "lbl" & sText & iIndex & "Diff"

            'set the label properties
            'text type labels
            lblItemLeft.TextAlign = ContentAlignment.TopRight
            lblItemLeft.Top = nTop
            lblItemLeft.Left = lblLSpread.Left
            lblItemLeft.Width = lblLSpread.Width
            lblItemLeft.AutoSize = False
            lblItemLeft.BorderStyle = BorderStyle.None
            lblItemLeft.Font = New Font("Verdana", 8, FontStyle.Bold)


            lblItemRight.Top = nTop
            lblItemRight.Left = lblRSpread.Left
            lblItemRight.AutoSize = False
            lblItemRight.BorderStyle = BorderStyle.None
            lblItemRight.Width = lblRSpread.Width
            lblItemRight.Font = New Font("Verdana", 8, FontStyle.Bold)
            lblItemRight.TextAlign = ContentAlignment.TopRight
            'data labels
            lblItemLeftValue.Top = nTop
            lblItemLeftValue.Left = lblLSpreadValue.Left
            ' The value and difference columns use a fixed width of 60 instead of copying the
            ' header width.
            lblItemLeftValue.Width = 60
            lblItemLeftValue.Font = New Font("Verdana", 8, FontStyle.Bold)
            lblItemLeftValue.ForeColor = Color.MidnightBlue

            lblItemRightValue.Top = nTop
            lblItemRightValue.Left = lblRSpreadValue.Left
            lblItemRightValue.Width = 60
            lblItemRightValue.Font = New Font("Verdana", 8, FontStyle.Bold)
            lblItemRightValue.ForeColor = Color.MidnightBlue

            lblItemDiff.Top = nTop
            lblItemDiff.Left = lblSpreadDiff.Left
            lblItemDiff.Width = 60
            lblItemDiff.Font = New Font("Verdana", 8, FontStyle.Bold)
            lblItemDiff.ForeColor = Color.MidnightBlue

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the score rows. It clears the earlier rows and fills the header row, then adds rows
    ''' for circumferences 1 to 4, the beam, typical tines 1 to 50, the non-typical total and the
    ''' totals. A row is built only when the numeric value (last argument False) is nonzero on
    ''' either side, while the label text uses the same call with True. Because nTop advances only
    ''' when a row is added, absent measurements leave no gap.
    ''' </summary>
    Private Sub DisplayScoreData()
        Try
            Dim nIndex As Integer
            Dim nLeft, nRight As Double
            Dim foundC As Control

            'clear
            Do
                ' The panel stays hidden while the old labels are removed one at a time.
                spltr.Panel1.Hide()
                For Each foundC In spltr.Panel1.Controls
                    Select Case foundC.Name.ToLower
                        Case "lbllspread" 'do not remove
                        Case "lbllspreadvalue" 'do not remove
                        Case "lblrspread" 'do not remove
                        Case "lblrspreadvalue" 'do not remove
                        Case "lblspreaddiff" 'do not remove
                        Case Else
                            'just remove it
                            spltr.Panel1.Controls.Remove(foundC)
                            ' Removing a control does not dispose it, so each removed label is
                            ' disposed here.
                            foundC.Dispose()
                            Exit For
                    End Select
                Next
                ' Exactly the five designer labels named in the Select Case are expected to
                ' remain.
                If (spltr.Panel1.Controls.Count = 5) Then Exit Do
            Loop
            spltr.Panel1.Show()
            lblLSpread.Text = "Spread: "
            lblLSpreadValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.Spread, 0, RackSide.NONE, True)
            lblRSpread.Text = "Longest Beam: "
            lblRSpreadValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.LongestBeam, 0, RackSide.NONE, True)
            lblSpreadDiff.Text = cHunterInfo.objRackData.GetItemDifference(RackItemType.LongestBeam, 0)

            'RackData
            Dim nTop As Double = lblLSpread.Top + lblLSpread.Height + 10

            'print circumference indices
            For nIndex = 1 To 4
                nLeft = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, nIndex, RackSide.Left, False)
                nRight = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, nIndex, RackSide.Right, False)

                If nLeft <> 0 Or nRight <> 0 Then
                    ' After this call the fields refer to the new row. nTop advances by the new
                    ' diff label's height, so all rows share one step.
                    Call CreateNewControls("Circ", nIndex, nTop)
                    nTop += lblItemDiff.Height


                    lblItemLeft.Text = "Left Circ. " & nIndex & ": "
                    lblItemLeftValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, nIndex, RackSide.Left, True)
                    lblItemRight.Text = "Right Circ. " & nIndex & ": "
                    lblItemRightValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, nIndex, RackSide.Right, True)
                    lblItemDiff.Text = cHunterInfo.objRackData.GetItemDifference(RackItemType.Circumference, nIndex)

                    ' Once added, the labels belong to the panel, and the next clear pass removes
                    ' and disposes them.
                    spltr.Panel1.Controls.Add(lblItemLeft)
                    spltr.Panel1.Controls.Add(lblItemLeftValue)
                    spltr.Panel1.Controls.Add(lblItemRight)
                    spltr.Panel1.Controls.Add(lblItemRightValue)
                    spltr.Panel1.Controls.Add(lblItemDiff)
                End If
            Next

            'draw skull cap
            nLeft = cHunterInfo.objRackData.GetItem(RackItemType.Beam, nIndex, RackSide.Left, False)
            nRight = cHunterInfo.objRackData.GetItem(RackItemType.Beam, nIndex, RackSide.Right, False)

            If nLeft <> 0 Or nRight <> 0 Then
                Call CreateNewControls("Beam", nIndex, nTop)
                nTop += lblItemDiff.Height

                ' The beam is a single row, so its captions carry no index.
                lblItemLeft.Text = "Left Beam: "
                lblItemLeftValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.Beam, nIndex, RackSide.Left, True)
                lblItemRight.Text = "Right Beam: "
                lblItemRightValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.Beam, nIndex, RackSide.Right, True)
                lblItemDiff.Text = cHunterInfo.objRackData.GetItemDifference(RackItemType.Beam, nIndex)


                spltr.Panel1.Controls.Add(lblItemLeft)
                spltr.Panel1.Controls.Add(lblItemLeftValue)
                spltr.Panel1.Controls.Add(lblItemRight)
                spltr.Panel1.Controls.Add(lblItemRightValue)
                spltr.Panel1.Controls.Add(lblItemDiff)
            End If
            'tines
            For nIndex = 1 To 50 'the highest number of tines I know of and no more just in case
                nLeft = cHunterInfo.objRackData.GetItem(RackItemType.TypicalTine, nIndex, RackSide.Left, False)
                nRight = cHunterInfo.objRackData.GetItem(RackItemType.TypicalTine, nIndex, RackSide.Right, False)

                If nLeft <> 0 Or nRight <> 0 Then
                    Call CreateNewControls("Tines", nIndex, nTop)
                    nTop += lblItemDiff.Height


                    lblItemLeft.Text = "Left Tine " & nIndex & ": "
                    lblItemLeftValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.TypicalTine, nIndex, RackSide.Left, True)
                    lblItemRight.Text = "Right Tine " & nIndex & ": "
                    lblItemRightValue.Text = cHunterInfo.objRackData.GetItem(RackItemType.TypicalTine, nIndex, RackSide.Right, True)
                    lblItemDiff.Text = cHunterInfo.objRackData.GetItemDifference(RackItemType.TypicalTine, nIndex)

                    spltr.Panel1.Controls.Add(lblItemLeft)
                    spltr.Panel1.Controls.Add(lblItemLeftValue)
                    spltr.Panel1.Controls.Add(lblItemRight)
                    spltr.Panel1.Controls.Add(lblItemRightValue)
                    spltr.Panel1.Controls.Add(lblItemDiff)
                End If
            Next
            'non typ tines total
            If cHunterInfo.objRackData.GetNonTypicalTineCount > 0 Then
                nLeft = cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Left, False)
                nRight = cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Right, False)

                If nLeft <> 0 Or nRight <> 0 Then
                    ' After the tine loop completes nIndex is 51, so these labels are named with
                    ' 51, for example "LblLeftNonTypicalTines51".
                    Call CreateNewControls("NonTypicalTines", nIndex, nTop)
                    nTop += lblItemDiff.Height


                    lblItemLeft.Text = " Non Typical Tines: "
                    lblItemLeftValue.Text = cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Left, True)
                    lblItemRight.Text = " Non Typical Tines: "
                    lblItemRightValue.Text = cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Right, True)
                    lblItemDiff.Text = cHunterInfo.objRackData.GetItemDifference(RackItemType.NonTypicalTine, 0)

                    spltr.Panel1.Controls.Add(lblItemLeft)
                    spltr.Panel1.Controls.Add(lblItemLeftValue)
                    spltr.Panel1.Controls.Add(lblItemRight)
                    spltr.Panel1.Controls.Add(lblItemRightValue)
                    spltr.Panel1.Controls.Add(lblItemDiff)
                End If
            End If
            'lifetime totals
            Call CreateNewControls("Total", 0, nTop)
            nTop += lblItemDiff.Height


            lblItemLeft.Text = "Total: "
            lblItemLeftValue.Text = cHunterInfo.objRackData.GetLeftSideTotal
            lblItemRight.Text = "Total: "
            lblItemRightValue.Text = cHunterInfo.objRackData.GetRightSideTotal
            lblItemDiff.Text = ""

            spltr.Panel1.Controls.Add(lblItemLeft)
            spltr.Panel1.Controls.Add(lblItemLeftValue)
            spltr.Panel1.Controls.Add(lblItemRight)
            spltr.Panel1.Controls.Add(lblItemRightValue)
            spltr.Panel1.Controls.Add(lblItemDiff)


            'displays scores at totals
            DisplayScoreTotals()


        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the first row of the table from CreateMainDataSet (all seven flags True) into the
    ''' nine score header and value labels and the two percentage labels. An empty table leaves
    ''' these labels as they were. A missing column throws inside the indexer, which leaves the
    ''' labels filled so far and passes the error to handleError. DBNull.ToString gives an empty
    ''' string.
    ''' </summary>
    Private Sub DisplayScoreTotals()
        Try
            Dim objDT As DataTable
            objDT = CreateMainDataSet(cHunterInfo, True, True, True, True, True, True, True)

            If (objDT.Rows.Count > 0) Then
                lblScore1Hdr.Text = objDT.Rows(0)("Score1Hdr").ToString()
                lblScore1Value.Text = objDT.Rows(0)("Score1Value").ToString()

                lblScore2Hdr.Text = objDT.Rows(0)("Score2Hdr").ToString()
                lblScore2Value.Text = objDT.Rows(0)("Score2Value").ToString()

                lblScore3Hdr.Text = objDT.Rows(0)("Score3Hdr").ToString()
                lblScore3Value.Text = objDT.Rows(0)("Score3Value").ToString()

                lblScore4Hdr.Text = objDT.Rows(0)("Score4Hdr").ToString()
                lblScore4Value.Text = objDT.Rows(0)("Score4Value").ToString()

                lblScore5Hdr.Text = objDT.Rows(0)("Score5Hdr").ToString()
                lblScore5Value.Text = objDT.Rows(0)("Score5Value").ToString()

                lblScore6Hdr.Text = objDT.Rows(0)("Score6Hdr").ToString()
                lblScore6Value.Text = objDT.Rows(0)("Score6Value").ToString()

                lblScore7Hdr.Text = objDT.Rows(0)("Score7Hdr").ToString()
                lblScore7Value.Text = objDT.Rows(0)("Score7Value").ToString()

                lblScore8Hdr.Text = objDT.Rows(0)("Score8Hdr").ToString()
                lblScore8Value.Text = objDT.Rows(0)("Score8Value").ToString()

                lblScore9Hdr.Text = objDT.Rows(0)("Score9Hdr").ToString()
                lblScore9Value.Text = objDT.Rows(0)("Score9Value").ToString()
                lblPercentageValues1.Text = objDT.Rows(0)("Percentage1").ToString()
                lblPercentageValues2.Text = objDT.Rows(0)("Percentage2").ToString()

            End If
            objDT.Dispose()
            objDT = Nothing
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gets a port from GetDevicePort, where an empty result means no device was found. It prompts
    ''' once and retries, and if that also fails it opens the setup dialog. A found port is saved to
    ''' settings. The read goes ahead whenever the saved CommPort is non-empty, which may be a port
    ''' kept from an earlier session.
    ''' </summary>
    Private Sub btnReadScore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadScore.Click
        Try
            Dim sDevice As String

            sDevice = GetDevicePort()
            If sDevice <> "" Then
                My.MySettings.Default.CommPort = sDevice
                My.MySettings.Default.Save()
            Else
                MsgBox("The Caldario was not located. Please connect the Caldario and make sure it is turned on by pressing one of the buttons then click the OK button to try again.")
                sDevice = GetDevicePort()
                If sDevice = "" Then
                    MsgBox("The caldario could not be automatically detected. Please click the AUTO SCAN button on the following screen.")
                    Call SetUpCommPort()
                Else
                    My.MySettings.Default.CommPort = sDevice
                    My.MySettings.Default.Save()
                End If
            End If

            If My.MySettings.Default.CommPort = "" Then
                Exit Sub
            End If

            ' Assigning a new instance attaches the handlers. Setting the field to Nothing
            ' detaches them, so an event this instance raises after that is not handled here.
            objRackComm = New CaldarioCommunication
            objRackComm.GetCaldarioDataV2()
            objRackComm = Nothing

        Catch ex As Exception
            handleError(ex)

        End Try
    End Sub

    Private Sub objRackComm_CommError(ByVal sMessage As String) Handles objRackComm.CommError
        MsgBox("A Communication error has occurred. Error: " & sMessage, MsgBoxStyle.Information, "Caldario")
    End Sub

    Private Sub objRackComm_CommunicationFailed() Handles objRackComm.CommunicationFailed
        'alert the user that the data could not be collected
        MsgBox("Unable to communicate with the Caldario. Be sure it is powered on by pressing one of the buttons on the device.", MsgBoxStyle.Information, "Caldario")
    End Sub

    ''' <summary>
    ''' Starts a fresh HunterInfo so no data from an earlier read or lookup carries over, then
    ''' attaches the rack data. The attachment must come before DisplayScoreData, which reads
    ''' cHunterInfo.objRackData. RetrieveRackData is read through objRackComm, so the field must
    ''' still hold the instance that raised the event.
    ''' </summary>
    Private Sub objRackComm_Completed() Handles objRackComm.Completed
        Try
            'initialize the hunterinfo class
            cHunterInfo = New HunterInfo

            'assign the rack data object
            cHunterInfo.objRackData = objRackComm.RetrieveRackData


            cHunterInfo.ShowHunterInfo()
            'now show the data on the main form with labels
            Call DisplayScoreData()

            'then display the hunter info data
            Call DisplayHunterInfo()

        Catch ex As Exception
            handleError(ex)
        End Try

    End Sub
    ''' <summary>
    ''' Copies five HunterInfo properties into labels. A freshly created HunterInfo shows whatever
    ''' initial values it has.
    ''' </summary>
    Private Sub DisplayHunterInfo()
        Try
            'display the hunter info
            lblHunterName.Text = cHunterInfo.HunterName
            lblWeaponUsed.Text = cHunterInfo.Weapon
            lblHarvestDate.Text = cHunterInfo.HDate
            lblLocation.Text = cHunterInfo.HarvestLocation
            lblSpecies.Text = cHunterInfo.Species
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' sMessage is ignored and the user sees a fixed message.
    ''' </summary>
    Private Sub objRackComm_InCompleteData(ByVal sMessage As String) Handles objRackComm.InCompleteData
        MsgBox("The data could not be completely read from the caldario.", MsgBoxStyle.Information, "Caldario")
    End Sub

    Private Sub objRackComm_TestFailed() Handles objRackComm.TestFailed

    End Sub

    Private Sub objRackComm_TestSuccessful() Handles objRackComm.TestSuccessful

    End Sub

    ''' <summary>
    ''' Setting objRackComm to Nothing also detaches its event handlers.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            objRackComm = Nothing
            cHunterInfo = Nothing
        Catch ex As Exception
            handleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Makes sure the Images folder exists under DBLocation, then copies the bundled files. The two
    ''' database files are passed False, so they are copied only when missing and are never
    ''' overwritten. The other files are also refreshed when the bundled copy is newer.
    ''' </summary>
    Private Sub CheckAppDataDir()
        Try
            'check for the images folder
            If Not System.IO.Directory.Exists(My.MySettings.Default.DBLocation & "\Images") Then
                System.IO.Directory.CreateDirectory(My.MySettings.Default.DBLocation & "\Images")
            End If

            Call CheckFile("caldario.mdb", False)
            Call CheckFile("caldario.mdw", False)
            Call CheckFile("certificate.txt", True)
            Call CheckFile("rptscorelistL.rdlc", True)
            Call CheckFile("rptscorelistP.rdlc", True)
            Call CheckFile("caldario.chm", True)
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies sfilename from the AppData folder under the startup path into DBLocation when the
    ''' destination is missing or, with bCheckDate, older. bDateNew doubles as the overwrite flag:
    ''' an existing file is replaced only when it is older, and a missing file needs no overwrite. A
    ''' failed copy is reported either by the later existence check or through handleError.
    ''' </summary>
    Private Sub CheckFile(ByVal sfilename As String, ByVal bCheckDate As Boolean)

        Dim bDateNew As Boolean

        Try
            'check for all of the necessary files
            If Not bCheckDate Then
                bDateNew = False
            Else
                'this file can be updated if it changes so copy a new one if the date differes
                If DateTime.Compare(System.IO.File.GetLastWriteTime(My.MySettings.Default.DBLocation & "\" & sfilename), System.IO.File.GetLastWriteTime(Application.StartupPath & "\AppData\" & sfilename)) < 0 Then
                    bDateNew = True
                End If

            End If

            If Not System.IO.File.Exists(My.MySettings.Default.DBLocation & "\" & sfilename) Or bDateNew Then
                System.IO.File.Copy(Application.StartupPath & "\AppData\" & sfilename, My.MySettings.Default.DBLocation & "\" & sfilename, bDateNew)
                If Not System.IO.File.Exists(My.MySettings.Default.DBLocation & "\" & sfilename) Then
                    MsgBox("The required file '" & sfilename & "' is missing and could not be created. The system will not function correctly.", MsgBoxStyle.Critical, "Caldario")
                End If
            End If

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters here. DBLocation must be set before CheckAppDataDir builds paths from it,
    ''' and gsCurrentDB must be set before SetCurrent shows it.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim sDevice As String
            ' The saved port changes only when detection succeeds. A failed detection keeps the
            ' earlier saved port.
            sDevice = GetDevicePort()
            If sDevice <> "" Then
                My.MySettings.Default.CommPort = sDevice
                My.MySettings.Default.Save()
            End If


            'add the web links to the labels
            Call llWeb.Links.Add(0, 25, "http://www.antler.example")
            Call llEmail.Links.Add(0, llEmail.Text.Length, "mailto:contact@antler.example")

            'initialize the hunterinfo class
            cHunterInfo = New HunterInfo

            ' The database chosen at the last exit is reopened. With none saved, the default
            ' Caldario.mdb is used.
            gsCurrentDB = My.MySettings.Default.LastDB
            If gsCurrentDB = "" Then
                gsCurrentDB = "Caldario.mdb"
            End If
            ' The default folder is saved so later runs and CheckFile use the same place.
            If My.MySettings.Default.DBLocation = "" Then
                My.MySettings.Default.DBLocation = Application.LocalUserAppDataPath
                My.MySettings.Default.Save()
            End If

            Call CheckAppDataDir()

            Call SetCurrent()

            ' Under Mono the first of the form's controls end up stacked beneath the background
            ' picture. Bringing the last control to the front once per control keeps their order
            ' and restacks them as the designer placed them.
            Dim nControl As Integer
            ' With controls A, B, C, the passes give C,A,B, then B,C,A, then A,B,C: the original
            ' order, with each control brought to the front once.
            For nControl = 1 To Me.Controls.Count
                Me.Controls(Me.Controls.Count - 1).BringToFront()
            Next

            'zero out stuff
            lblScore2Value.Text = ""
            lblScore1Value.Text = ""
            lblScore3Value.Text = ""
            lblScore8Value.Text = ""
            lblScore6Value.Text = ""
            lblScore9Value.Text = ""
            lblScore5Value.Text = ""
            lblScore4Value.Text = ""
            lblScore7Value.Text = ""
            lblHunterName.Text = ""
            lblWeaponUsed.Text = ""
            lblSpecies.Text = ""
            lblLocation.Text = ""
            lblHarvestDate.Text = ""
            lblLSpreadValue.Text = ""
            lblRSpreadValue.Text = ""
            lblSpreadDiff.Text = ""
            lblPercentageValues1.Text = ""
            lblPercentageValues2.Text = ""

        Catch ex As Exception
            handleError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Opens fSetup modally and disposes it after it closes. btnReadScore checks the saved CommPort
    ''' after this returns.
    ''' </summary>
    Private Sub SetUpCommPort()
        Dim objChk As fSetup

        Try

            objChk = New fSetup
            objChk.ShowDialog()

            objChk.Dispose()
            objChk = Nothing


        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub
    Private Sub SetCurrent()
        Try
            ' Replace is case-sensitive: "Caldario.mdb" shows as "Caldario", but a name ending in
            ' ".MDB" keeps its extension.
            lblCurrent.Text = "Current Database: " & gsCurrentDB.Replace(".mdb", "")

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub spltr_Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles spltr.Panel1.Paint

    End Sub

    Private Sub lblScore8Value_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblScore8Value.Click

    End Sub

    ''' <summary>
    ''' LastDB is saved so the next load reopens this database. The Catch also calls
    ''' Application.Exit, so the program exits even when saving throws.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Try
            My.MySettings.Default.LastDB = gsCurrentDB
            My.MySettings.Default.Save()

            Me.Dispose()
            Application.Exit()
        Catch ex As Exception
            handleError(ex)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Acts only when HasData is true. It refreshes the hunter labels and score totals but does not
    ''' rebuild the rack rows.
    ''' </summary>
    Private Sub lblMoreInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMoreInfo.Click
        Try
            If cHunterInfo.HasData Then
                cHunterInfo.ShowHunterInfo()
                Call DisplayHunterInfo()
                Call DisplayScoreTotals()
            End If

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click
        Try
            Call SetUpCommPort()

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After the lookup dialog closes, the rows and hunter labels are always rebuilt from
    ''' cHunterInfo, whatever the dialog did.
    ''' </summary>
    Private Sub btnLookup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLookup.Click
        Try
            Dim objChk As fScoreLookup

            objChk = New fScoreLookup
            objChk.ShowDialog()
            objChk.Dispose()

            objChk = Nothing

            Call DisplayScoreData()
            Call DisplayHunterInfo()
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The comparison ignores case, so "caldario.mdb" counts as the current "Caldario.mdb". A real
    ''' change replaces cHunterInfo and redraws the rows and labels from the new, empty object.
    ''' </summary>
    Private Sub btnDatabases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatabases.Click
        Dim objChk As fDatabases

        Try

            'display the databases form
            objChk = New fDatabases
            objChk.ShowDialog()

            objChk.Dispose()
            'see if the user selected something other than what is current
            If objChk.SelectedDB <> "" And objChk.SelectedDB.ToLower <> gsCurrentDB.ToLower Then
                'store the new value and display it
                gsCurrentDB = objChk.SelectedDB

                Call SetCurrent()

                'we changed the current database so create a new hunter object
                cHunterInfo = New HunterInfo

                'update the display?
                Call DisplayScoreData()
                Call DisplayHunterInfo()

            End If
            objChk = Nothing


        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnEditLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditLists.Click
        Try
            Dim objChk As fEditLists
            objChk = New fEditLists
            objChk.ShowDialog()
            objChk.Dispose()

            objChk = Nothing
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnScoreList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScoreList.Click
        Try
            Dim objChk As fScoreList
            objChk = New fScoreList
            objChk.ShowDialog()
            objChk.Dispose()

            objChk = Nothing
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            ' The certificate dialog opens only when HasData is true; otherwise the user is told
            ' there is nothing to print.
            If cHunterInfo.HasData Then
                Dim objChk As fCertPrint
                objChk = New fCertPrint
                objChk.ShowDialog()
                objChk.Dispose()

                objChk = Nothing
            Else
                MsgBox("There is no data to print.", MsgBoxStyle.Information, "Caldario")

            End If
        Catch ex As Exception
            handleError(ex)
        End Try

    End Sub

    Private Sub llWeb_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWeb.LinkClicked
        ' Process.Start hands the link string to the system, which opens its default browser or
        ' mail handler.
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub llEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llEmail.LinkClicked
        System.Diagnostics.Process.Start(e.Link.LinkData.ToString())
    End Sub

    Private Sub lblScore1Value_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblScore1Value.Click

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' The help file is read from DBLocation, where CheckAppDataDir copies caldario.chm at
        ' startup and refreshes it when the bundled copy is newer.
        RackHelp.HelpNamespace = My.MySettings.Default.DBLocation & "\caldario.chm"
        Call Help.ShowHelp(Me, RackHelp.HelpNamespace)
    End Sub
End Class
