' Lets the user style and produce a score certificate for the record held in cHunterInfo, as a
' report preview, a PDF or an email attachment. Each styling choice (graphic, frame, colours,
' font, layout, contact block) is written to My.MySettings as soon as it changes. The choice is
' then redrawn in a small preview panel through SetSideLayout, whose flags pick which parts to
' refresh. SetScoreCheckBoxes fills the score checkboxes from per-species defaults, and
' SaveScoreDefaults writes them back on each click. GenerateReport turns the saved settings into
' data sources, image files in the DBLocation folder and a report definition whose item positions
' are rewritten for the chosen layout. The bFilling flag stops handlers from saving while Load
' copies the settings into the controls.
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Xml
Imports System.Drawing.Imaging

Public Class fCertPrint
    ''' <summary>
    ''' While True, the Click and change handlers skip saving, so control values that Load copies
    ''' from My.MySettings are not written straight back. New clears it after InitializeComponent,
    ''' Load raises it again for the fill and drops it before SetScoreCheckBoxes.
    ''' </summary>
    Dim bFilling As Boolean = True

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Copies the saved settings into the controls, draws every preview, then sets up the score
    ''' checkboxes. On any failure bFilling is still cleared, so later user changes keep saving.
    ''' </summary>
    Private Sub fCertPrint_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        bFilling = True

        Try
            'Make the tabpages behave as if they were the same color as form background
            Dim tp As TabPage
            For Each tp In Me.tbCertlayout.TabPages
                tp.BackColor = Me.BackColor
            Next

            Me.lblBGColor.BackColor = My.MySettings.Default.CertBGColor
            Me.lblTXTColor.BackColor = My.MySettings.Default.CertTxtColor
            Me.lblFont.Text = My.MySettings.Default.CertFont.FontFamily.Name & ", Size: " & My.MySettings.Default.CertFont.Size.ToString
            Me.lblFont.Font = My.MySettings.Default.CertFont

            ' An unrecognised TemplateGraphic leaves the designer default, the Caldario logo,
            ' checked.
            Select Case My.MySettings.Default.TemplateGraphic
                Case "CaldarioLogo"
                    Me.rbRackLogo.Checked = True
                Case "DeerTracks"
                    Me.rbDeerTracks.Checked = True
                Case "Arrowhead"
                    Me.rbArrowhead.Checked = True
                Case "Broadhead"
                    Me.rbBroadhead.Checked = True
                Case "Bullets"
                    Me.rbBullet.Checked = True
                Case "Custom"
                    Me.rbCustomLogo.Checked = True
                Case "None"
                    Me.rbNone.Checked = True
            End Select

            ' Any stored value other than "No", including an empty one, leaves the contact block
            ' included. chkInclude_CheckedChanged only ever writes "Yes" or "No".
            If My.MySettings.Default.TemplateIncContact = "No" Then
                Me.chkInclude.Checked = False
            Else
                Me.chkInclude.Checked = True
            End If

            ' Setting Text can raise SelectedIndexChanged when it matches a list item. bFilling is
            ' still True here, so cboFrame_SelectedIndexChanged does not save the frame again.
            Me.cboFrame.Text = My.MySettings.Default.TemplateFrame

            ' Thumbnails for graphic and frame come first, then the label positions for the
            ' layout. SetSideLayout then runs with every flag True, so the panel's background,
            ' text colour, font, photo and positions all reflect the saved settings together.
            Call SetImageTemplateDisplay()
            Call SetFrameToDisplay()
            Call SetupLayoutDisplay()
            Call SetSideLayout(True, True, True, True, True, True)


            ' Cleared before the checkboxes are set. The score boxes save from their Click events,
            ' which assigning Checked in code does not raise, so SetScoreCheckBoxes does not
            ' trigger SaveScoreDefaults.
            bFilling = False
            Call SetScoreCheckBoxes()

        Catch ex As Exception
            bFilling = False
            Call handleError(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Decides which of the seven score boxes are enabled and which are ticked for
    ''' cHunterInfo.Species. Ticks come from the species row in tblCertScores, or are True for each
    ''' score when there is no row. Enabling goes by tiers: simple horn racks, then species where
    ''' ShowBTRScore is true, then the tblSpecies flags, then everything. Racks with no non-typical
    ''' tines finally lose the three non-typical boxes.
    ''' </summary>
    Private Sub SetScoreCheckBoxes()

        Dim sDB As String = gsCurrentDB
        Try
            Dim bAdded As Boolean = False

            ' Every box starts disabled and unticked, so each branch below only turns on what
            ' applies to this species.
            Me.chkBandCGrNonTypical.Enabled = False
            Me.chkBandCGrTypical.Enabled = False
            Me.chkBandCNetNonTypical.Enabled = False
            Me.chkBandCNetTypical.Enabled = False
            Me.chkSCINonTypical.Enabled = False
            Me.chkSCITypical.Enabled = False
            Me.chkBTR.Enabled = False

            Me.chkBandCGrNonTypical.Checked = False
            Me.chkBandCGrTypical.Checked = False
            Me.chkBandCNetNonTypical.Checked = False
            Me.chkBandCNetTypical.Checked = False
            Me.chkSCINonTypical.Checked = False
            Me.chkSCITypical.Checked = False
            Me.chkBTR.Checked = False


            Dim bTR As Boolean
            Dim sciTyp As Boolean
            Dim sciNonTyp As Boolean
            Dim bGrTyp As Boolean
            Dim bGrNonTyp As Boolean
            Dim bNetTyp As Boolean
            Dim bNetNonType As Boolean

            Dim odsScores As DataSet
            Dim clsData As clsDataAccess

            ' The tblCertScores lookup is run with gsCurrentDB pointed at Caldario.mdb. The
            ' previous value is restored once the dataset is read, or when the lookup fails, so
            ' the tblSpecies query further down and later queries run against the original
            ' database.
            gsCurrentDB = "Caldario.mdb"
            ' Every score defaults to True, so a species without a tblCertScores row starts with
            ' each available score ticked.
            bTR = True
            sciNonTyp = True
            sciTyp = True
            bGrTyp = True
            bGrNonTyp = True
            bNetTyp = True
            bNetNonType = True

            clsData = New clsDataAccess

            odsScores = clsData.ExecuteReturnDataset("Select BTR,SCITypical,SCINonTypical,BCGrTypical,BCGrNonTypical, BCNetTypical,BCNetNonTypical from tblCertScores where Species = '" & cHunterInfo.Species.Replace("'", "''") & "'", "species")

            ' Only the first matching row is read. Its seven fields replace the True defaults set
            ' above.
            If odsScores.Tables.Count > 0 Then
                If odsScores.Tables("species").Rows.Count > 0 Then
                    bTR = odsScores.Tables("Species").Rows(0).Item("BTR")
                    sciTyp = odsScores.Tables("species").Rows(0).Item("SCITypical")
                    sciNonTyp = odsScores.Tables("species").Rows(0).Item("SCINonTypical")
                    bGrTyp = odsScores.Tables("species").Rows(0).Item("BCGrTypical")
                    bGrNonTyp = odsScores.Tables("species").Rows(0).Item("BCGrNonTypical")
                    bNetTyp = odsScores.Tables("species").Rows(0).Item("BCNetTypical")
                    bNetNonType = odsScores.Tables("species").Rows(0).Item("BCNetNonTypical")
                End If
            End If

            odsScores.Dispose()
            odsScores = Nothing
            clsData.Dispose()

            gsCurrentDB = sDB

            ' Simple horn racks offer only the two SCI boxes, ticked whatever the stored defaults
            ' say. The next test excludes simple horns, so this branch and the next never both
            ' apply.
            If cHunterInfo.objRackData.IsSimpleHorn Then
                Me.chkSCITypical.Enabled = True
                Me.chkSCINonTypical.Enabled = True
                Me.chkSCITypical.Checked = True
                Me.chkSCINonTypical.Checked = True
                bAdded = True
            End If

            ' All seven boxes are offered, each ticked from the stored defaults. bAdded then skips
            ' both fallbacks below.
            If ShowBTRScore(cHunterInfo.Species) And Not cHunterInfo.objRackData.IsSimpleHorn Then
                Me.chkBandCGrNonTypical.Enabled = True
                Me.chkBandCGrTypical.Enabled = True
                Me.chkBandCNetNonTypical.Enabled = True
                Me.chkBandCNetTypical.Enabled = True
                Me.chkSCINonTypical.Enabled = True
                Me.chkSCITypical.Enabled = True
                Me.chkBTR.Enabled = True


                Me.chkBandCGrNonTypical.Checked = bGrNonTyp
                Me.chkBandCGrTypical.Checked = bGrTyp
                Me.chkBandCNetNonTypical.Checked = bNetNonType
                Me.chkBandCNetTypical.Checked = bNetTyp
                Me.chkSCINonTypical.Checked = sciNonTyp
                Me.chkSCITypical.Checked = sciTyp
                Me.chkBTR.Checked = bTR

                bAdded = True
            End If


            ' Each True flag in the species' tblSpecies row enables its group, still ticked from
            ' the tblCertScores defaults. For example, a species with no tblCertScores row and
            ' only BTR set in tblSpecies ends with just chkBTR enabled and ticked.
            If bAdded = False Then
                clsData = New clsDataAccess

                odsScores = clsData.ExecuteReturnDataset("Select BTR,SCI,BandC from tblSpecies where Species = '" & cHunterInfo.Species.Replace("'", "''") & "'", "Species")
                clsData.Dispose()
                clsData = Nothing

                If odsScores.Tables.Count > 0 Then
                    If odsScores.Tables("Species").Rows.Count > 0 Then
                        If odsScores.Tables("Species").Rows(0).Item("BTR") Then
                            Me.chkBTR.Enabled = True
                            Me.chkBTR.Checked = bTR
                            bAdded = True
                        End If
                        If odsScores.Tables("Species").Rows(0).Item("SCI") Then
                            Me.chkSCINonTypical.Enabled = True
                            Me.chkSCITypical.Enabled = True
                            Me.chkSCINonTypical.Checked = sciNonTyp
                            Me.chkSCITypical.Checked = sciTyp
                            bAdded = True
                        End If
                        If odsScores.Tables("Species").Rows(0).Item("BandC") Then
                            Me.chkBandCGrNonTypical.Enabled = True
                            Me.chkBandCGrTypical.Enabled = True
                            Me.chkBandCNetNonTypical.Enabled = True
                            Me.chkBandCNetTypical.Enabled = True

                            Me.chkBandCGrNonTypical.Checked = bGrNonTyp
                            Me.chkBandCGrTypical.Checked = bGrTyp
                            Me.chkBandCNetNonTypical.Checked = bNetNonType
                            Me.chkBandCNetTypical.Checked = bNetTyp
                            bAdded = True
                        End If
                    End If
                End If

                odsScores.Dispose()
                odsScores = Nothing

            End If

            ' When tblSpecies has no row for the species, or none of its three flags is set, every
            ' box is offered rather than none.
            If bAdded = False Then
                Me.chkBandCGrNonTypical.Enabled = True
                Me.chkBandCGrTypical.Enabled = True
                Me.chkBandCNetNonTypical.Enabled = True
                Me.chkBandCNetTypical.Enabled = True
                Me.chkSCINonTypical.Enabled = True
                Me.chkSCITypical.Enabled = True
                Me.chkBTR.Enabled = True


                Me.chkBandCGrNonTypical.Checked = bGrNonTyp
                Me.chkBandCGrTypical.Checked = bGrTyp
                Me.chkBandCNetNonTypical.Checked = bNetNonType
                Me.chkBandCNetTypical.Checked = bNetTyp
                Me.chkSCINonTypical.Checked = sciNonTyp
                Me.chkSCITypical.Checked = sciTyp
                Me.chkBTR.Checked = bTR
            End If

            ' Runs last, so it overrides every branch above. For example, a simple horn rack with
            ' no non-typical tines ends with only chkSCITypical enabled and ticked.
            If cHunterInfo.objRackData.GetNonTypicalTineCount = 0 Then
                Me.chkBandCGrNonTypical.Checked = False
                Me.chkBandCGrNonTypical.Enabled = False
                Me.chkBandCNetNonTypical.Checked = False
                Me.chkBandCNetNonTypical.Enabled = False
                Me.chkSCINonTypical.Checked = False
                Me.chkSCINonTypical.Enabled = False
            End If
        Catch ex As Exception
            gsCurrentDB = sDB
            Call handleError(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Shows the small thumbnail for the chosen graphic on the settings tab. The full background
    ''' used by the panel and the report comes from GetBackgroundImage instead. An unrecognised
    ''' TemplateGraphic leaves the current thumbnail in place.
    ''' </summary>
    Private Sub SetImageTemplateDisplay()
        Try
            Select Case My.MySettings.Default.TemplateGraphic
                Case "CaldarioLogo"
                    Me.pbImgTemplate.Image = My.Resources.RackLogoNew1
                Case "DeerTracks"
                    Me.pbImgTemplate.Image = My.Resources.tracks
                Case "Arrowhead"
                    Me.pbImgTemplate.Image = My.Resources.Arrowhead
                Case "Broadhead"
                    Me.pbImgTemplate.Image = My.Resources.Broadhead
                Case "Bullets"
                    Me.pbImgTemplate.Image = My.Resources.bullet1
                Case "Custom"
                    ' With Custom chosen but no logo set, the user is prompted and the thumbnail
                    ' cleared. Otherwise the file is loaded from the DBLocation folder at 125 by
                    ' 125, and if LoadImage returns False the previous picture stays.
                    If My.MySettings.Default.CustomLogo = "" Then
                        MsgBox("Please upload a logo to use by clicking on the Set button next to the custom option.")
                        Me.pbImgTemplate.Image = Nothing
                    Else
                        Dim img As New RackImager

                        If img.LoadImage(My.MySettings.Default.DBLocation & "\" & My.MySettings.Default.CustomLogo, 125, 125) Then
                            Me.pbImgTemplate.Image = img.Image
                        End If

                        img = Nothing
                    End If
                Case "None"
                    Me.pbImgTemplate.Image = Nothing
            End Select

        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the frame thumbnail. TemplateFrame holds cboFrame's text, so the combo's items must be
    ''' spelled exactly like these case labels and those in GetCertPicture. Any other value leaves
    ''' the previous thumbnail.
    ''' </summary>
    Private Sub SetFrameToDisplay()
        Try
            Select Case My.MySettings.Default.TemplateFrame
                Case "Frame 1"
                    Me.pbFrame.Image = My.Resources.frame1
                Case "Frame 2"
                    Me.pbFrame.Image = My.Resources.frame2
                Case "Frame 3"
                    Me.pbFrame.Image = My.Resources.frame3
                Case "Frame 4"
                    Me.pbFrame.Image = My.Resources.frame4
                Case "Frame 5"
                    Me.pbFrame.Image = My.Resources.frame5
                Case "Frame 6"
                    Me.pbFrame.Image = My.Resources.frame6
                Case "Frame 7"
                    Me.pbFrame.Image = My.Resources.frame7
                Case "None"
                    Me.pbFrame.Image = Nothing
            End Select

        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub TabPage3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub btnBGColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBGColor.Click
        Try
            ' Cancel keeps the saved colour.
            If Me.cDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            Me.lblBGColor.BackColor = cDialog.Color

            My.MySettings.Default.CertBGColor = cDialog.Color
            My.MySettings.Default.Save()

            ' Only the background step runs. It rebuilds the panel background from
            ' GetBackgroundImage with the new colour and puts back any custom logo.
            Call SetSideLayout(False, True, False, False, False, False)
        Catch ex As Exception
            Call handleError(ex)
        End Try

    End Sub

    Private Sub btnTxtcolor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTxtcolor.Click
        Try
            ' Cancel keeps the saved colour.
            If Me.cDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            Me.lblTXTColor.BackColor = cDialog.Color

            My.MySettings.Default.CertTxtColor = cDialog.Color
            My.MySettings.Default.Save()

            ' The font colour step applies the saved colour to the panel and both preview labels.
            ' GenerateReport passes the same setting to the report as TextColor.
            Call SetSideLayout(False, False, True, False, False, False)
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        Try
            ' The dialog opens on the saved font and its result is not checked. After Cancel,
            ' fDialog.Font is still the saved font, so the Save below rewrites the same value.
            fDialog.Font = My.MySettings.Default.CertFont

            fDialog.ShowDialog()

            ' A family without a Regular style is refused, and the saved font is reset to Verdana
            ' 8 instead.
            If Not fDialog.Font.FontFamily.IsStyleAvailable(FontStyle.Regular) Then
                MsgBox("The font selected does not support the regular style and cannot be used.")
                My.MySettings.Default.CertFont = New Font("Verdana", 8)
                Me.lblFont.Font = My.MySettings.Default.CertFont
            Else
                My.MySettings.Default.CertFont = fDialog.Font
            End If

            My.MySettings.Default.Save()

            Me.lblFont.Text = My.MySettings.Default.CertFont.Name & ", Size: " & My.MySettings.Default.CertFont.Size.ToString
            Me.lblFont.Font = My.MySettings.Default.CertFont
        Catch ex As Exception
            Call handleError(ex)
        Finally
            ' Runs in Finally, so the preview fonts are refreshed from whatever font ended up
            ' saved, even when saving failed.
            Call SetSideLayout(False, False, False, True, False, False)
        End Try


    End Sub

    Private Sub rbRackLogo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRackLogo.CheckedChanged

    End Sub

    ''' <summary>
    ''' The radio buttons save on Click rather than CheckedChanged, because Load sets Checked, which
    ''' raises CheckedChanged but not Click. The saved string must equal the case labels in Load,
    ''' SetImageTemplateDisplay and GetBackgroundImage. The background step is redrawn because the
    ''' full background image depends on the graphic.
    ''' </summary>
    Private Sub rbRackLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbRackLogo.Click
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateGraphic = "CaldarioLogo"
                My.MySettings.Default.Save()

                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Private Sub rbDeerTracks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDeerTracks.CheckedChanged

    End Sub

    Private Sub rbArrowhead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbArrowhead.CheckedChanged

    End Sub

    ''' <summary>
    ''' "Arrowhead" selects the Arrowhead thumbnail and the ArrowHeadFull background, through the
    ''' same save-then-redraw steps as the other graphics.
    ''' </summary>
    Private Sub rbArrowhead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbArrowhead.Click
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateGraphic = "Arrowhead"
                My.MySettings.Default.Save()

                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' "DeerTracks" selects the tracks thumbnail and the DeerTrackFull background.
    ''' </summary>
    Private Sub rbDeerTracks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDeerTracks.Click
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateGraphic = "DeerTracks"
                My.MySettings.Default.Save()

                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Private Sub rbBroadhead_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBroadhead.CheckedChanged

    End Sub

    ''' <summary>
    ''' "Broadhead" selects the Broadhead thumbnail and the BroadHeadFull background.
    ''' </summary>
    Private Sub rbBroadhead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBroadhead.Click
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateGraphic = "Broadhead"
                My.MySettings.Default.Save()

                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Private Sub rbBullet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBullet.CheckedChanged


    End Sub



    ''' <summary>
    ''' The stored value is the plural "Bullets", which is what every Select Case on TemplateGraphic
    ''' expects.
    ''' </summary>
    Private Sub rbBullet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbBullet.Click
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateGraphic = "Bullets"
                My.MySettings.Default.Save()

                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Private Sub rbNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNone.CheckedChanged

    End Sub

    ''' <summary>
    ''' "None" clears the thumbnail, and GetBackgroundImage falls back to the Blank resource for the
    ''' panel.
    ''' </summary>
    Private Sub rbNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNone.Click
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateGraphic = "None"
                My.MySettings.Default.Save()

                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The setting is kept as the text "Yes" or "No". SetSideLayout sets lblAdditionalContact's
    ''' visibility on every call whatever its flags, and passing bSetLayout here also re-places the
    ''' preview items. GenerateReport reads chkInclude directly for its ShowAdditionalContact
    ''' parameter.
    ''' </summary>
    Private Sub chkInclude_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInclude.CheckedChanged
        Try
            If Not bFilling Then


                If Me.chkInclude.Checked Then
                    My.MySettings.Default.TemplateIncContact = "Yes"
                    My.MySettings.Default.Save()
                Else
                    My.MySettings.Default.TemplateIncContact = "No"
                    My.MySettings.Default.Save()
                End If

                Call SetSideLayout(False, False, False, False, False, True)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the frame name and redraws the frame thumbnail. bLoadImage also rebuilds the framed
    ''' photo in the preview, because GetCertPicture reads TemplateFrame.
    ''' </summary>
    Private Sub cboFrame_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFrame.SelectedIndexChanged
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateFrame = Me.cboFrame.Text
                My.MySettings.Default.Save()

                Call SetFrameToDisplay()
                Call SetSideLayout(False, False, False, False, True, False)

            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Sub New()
        InitializeComponent()
        ' bFilling is cleared once the designer controls exist. Load sets it True again while it
        ' copies the settings in.
        bFilling = False
    End Sub

    ''' <summary>
    ''' Finds the mirrored layout from where SetupLayoutDisplay placed lblPhoto. Layout 1 (19,38)
    ''' becomes 3, layout 2 (19,203) becomes 4, layout 3 (240,38) becomes 1 and layout 4 (240,186)
    ''' becomes 2. The photo swaps sides and keeps its top or bottom place. If lblPhoto is at
    ''' neither X, TemplateLayout is saved unchanged.
    ''' </summary>
    Private Sub btnLRSwap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLRSwap.Click
        Try

            If Me.lblPhoto.Location.X = 19 Then
                If Me.lblPhoto.Location.Y = 38 Then
                    My.MySettings.Default.TemplateLayout = "3"
                Else
                    My.MySettings.Default.TemplateLayout = "4"
                End If
            End If


            If Me.lblPhoto.Location.X = 240 Then
                If Me.lblPhoto.Location.Y = 38 Then
                    My.MySettings.Default.TemplateLayout = "1"
                Else
                    My.MySettings.Default.TemplateLayout = "2"
                End If
            End If

            My.MySettings.Default.Save()


            ' Both the settings-tab labels and the panel items are repositioned from the layout
            ' just saved.
            Call SetupLayoutDisplay()

            Call SetSideLayout(False, False, False, False, False, True)
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Flips top and bottom while the photo keeps its side: 1 becomes 2, 2 becomes 1, 3 becomes 4
    ''' and 4 becomes 3. The Y test only tells 38 apart from any other value.
    ''' </summary>
    Private Sub btnUDSwap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUDSwap.Click
        Try
            If Me.lblPhoto.Location.X = 19 Then
                If Me.lblPhoto.Location.Y = 38 Then
                    My.MySettings.Default.TemplateLayout = "2"
                Else
                    My.MySettings.Default.TemplateLayout = "1"
                End If
            End If


            If Me.lblPhoto.Location.X = 240 Then
                If Me.lblPhoto.Location.Y = 38 Then
                    My.MySettings.Default.TemplateLayout = "4"
                Else
                    My.MySettings.Default.TemplateLayout = "3"
                End If
            End If

            My.MySettings.Default.Save()

            Call SetupLayoutDisplay()

            Call SetSideLayout(False, False, False, False, False, True)
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Places the three layout labels for TemplateLayout "1" to "4" and moves btnUDSwap to the
    ''' photo's side. Layouts 1 and 2 put the photo at X 19 and the score at X 257, while 3 and 4
    ''' use X 240 and X 52. Odd layouts put the photo at Y 38 and even ones lower down. The swap
    ''' buttons test these exact coordinates to find the current layout, so any change must be made
    ''' in all three places. An unknown layout leaves the labels where they are.
    ''' </summary>
    Private Sub SetupLayoutDisplay()
        Try
            Select Case My.MySettings.Default.TemplateLayout

                Case "1"
                    Me.lblPhoto.Location = New Point(19, 38)
                    Me.lblHunterInfo.Location = New Point(33, 203)
                    Me.lblScoreDetail.Location = New Point(257, 38)
                    Me.btnUDSwap.Location = New Point(67, 139)
                Case "2"

                    Me.lblPhoto.Location = New Point(19, 203)
                    Me.lblHunterInfo.Location = New Point(33, 38)
                    Me.lblScoreDetail.Location = New Point(257, 38)
                    Me.btnUDSwap.Location = New Point(67, 139)

                Case "3"
                    Me.lblPhoto.Location = New Point(240, 38)
                    Me.lblHunterInfo.Location = New Point(258, 186)
                    Me.lblScoreDetail.Location = New Point(52, 38)
                    Me.btnUDSwap.Location = New Point(281, 139)
                Case "4"
                    Me.lblPhoto.Location = New Point(240, 186)
                    Me.lblHunterInfo.Location = New Point(258, 38)
                    Me.lblScoreDetail.Location = New Point(52, 38)
                    Me.btnUDSwap.Location = New Point(281, 139)
            End Select
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each flag selects one part of the preview to rebuild. Callers pass only what changed, and
    ''' Load passes everything. bSetBorder and bSetBGColor trigger the same background work.
    ''' </summary>
    Private Sub SetSideLayout(Optional ByVal bSetBorder As Boolean = False, Optional ByVal bSetBGColor As Boolean = False, Optional ByVal bSetFontColor As Boolean = False, Optional ByVal bSetFont As Boolean = False, Optional ByVal bLoadImage As Boolean = False, Optional ByVal bSetLayout As Boolean = False)
        Try
            'Set Border and background
            If bSetBorder Or bSetBGColor Then
                Dim rackImager As New RackImager

                ' The graphic's full image and the saved background colour form the panel
                ' background. For Custom with a logo file set, the logo is overlaid; a failed
                ' overlay is reported, but the background without it is still shown. If the base
                ' image fails to load, the panel background is cleared.
                If rackImager.LoadImage(GetBackgroundImage, My.MySettings.Default.CertBGColor) Then


                    If My.MySettings.Default.TemplateGraphic = "Custom" And My.MySettings.Default.CustomLogo <> "" Then
                        If rackImager.AddLogoToImage(My.MySettings.Default.DBLocation & "\" & My.MySettings.Default.CustomLogo) = False Then
                            handleError("Could not add the logo.")
                        End If
                    End If


                    Me.pnlSideDisplay.BackgroundImage = rackImager.Image


                Else
                    Me.pnlSideDisplay.BackgroundImage = Nothing
                End If
                rackImager = Nothing

            End If

            'Set Font Color
            If bSetFontColor Then
                Me.pnlSideDisplay.ForeColor = My.MySettings.Default.CertTxtColor
                Me.dHunterInfo.ForeColor = My.MySettings.Default.CertTxtColor
                Me.dScoreDetail.ForeColor = My.MySettings.Default.CertTxtColor

            End If

            If bSetFont Then
                ' New Font objects are built from the saved family, size and style. The third
                ' label gets Size + 2, so a saved 8 point font shows at 10 points there.
                Me.dHunterInfo.Font = New Font(My.MySettings.Default.CertFont.FontFamily.Name, My.MySettings.Default.CertFont.Size, My.MySettings.Default.CertFont.Style)
                Me.dScoreDetail.Font = New Font(My.MySettings.Default.CertFont.FontFamily.Name, My.MySettings.Default.CertFont.Size, My.MySettings.Default.CertFont.Style)
                Me.lblCaldario.Font = New Font(My.MySettings.Default.CertFont.FontFamily.Name, My.MySettings.Default.CertFont.Size + 2, My.MySettings.Default.CertFont.Style)
            End If

            If bLoadImage Then
                ' GetCertPicture takes the height first, so this is 100 high by 152 wide. The
                ' empty file name means nothing is written to disk. A missing photo or a failed
                ' frame gives Nothing and an empty box.
                Me.dPBox.Image = GetCertPicture(100, 152, "")

            End If

            ' Mirrors the label arrangement from SetupLayoutDisplay inside the panel. For example,
            ' layout 3 puts dPBox at X 240 and dScoreDetail at X 52. An unknown layout leaves them
            ' where they are.
            If bSetLayout Then
                Select Case My.MySettings.Default.TemplateLayout
                    Case "1"
                        Me.dPBox.Location = New Point(30, 60)
                        Me.dHunterInfo.Location = New Point(33, 186)
                        Me.dScoreDetail.Location = New Point(257, 60)

                    Case "2"
                        Me.dPBox.Location = New Point(30, 186)
                        Me.dHunterInfo.Location = New Point(33, 60)
                        Me.dScoreDetail.Location = New Point(257, 60)
                    Case "3"
                        Me.dPBox.Location = New Point(240, 60)
                        Me.dHunterInfo.Location = New Point(243, 186)
                        Me.dScoreDetail.Location = New Point(52, 60)

                    Case "4"
                        Me.dPBox.Location = New Point(240, 186)
                        Me.dHunterInfo.Location = New Point(243, 60)
                        Me.dScoreDetail.Location = New Point(52, 60)

                End Select
            End If

            If Me.chkInclude.Checked Then
                Me.lblAdditionalContact.Visible = True
            Else
                Me.lblAdditionalContact.Visible = False
            End If


        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the photo path from cHunterInfo.GetCertPhoto at nWidth by nHeight (LoadImage takes
    ''' width first), adds the chosen frame and, when sSaveFileName is not empty, saves the result
    ''' there. It returns Nothing, and saves nothing, when there is no photo path, the load fails or
    ''' framing fails. GenerateReport, for example, asks for 290 high by 370 wide and the
    ''' CertPic.jpg path.
    ''' </summary>
    Private Function GetCertPicture(ByVal nHeight As Long, ByVal nWidth As Long, ByVal sSaveFileName As String) As Image
        Dim rackImager As New RackImager
        Dim bGood As Boolean = False

        Dim img As String

        img = cHunterInfo.GetCertPhoto

        If img <> "" Then

            If rackImager.LoadImage(img, nWidth, nHeight) Then
                ' "None" skips framing. A name that matches none of the seven frames leaves bGood
                ' False, so no picture is returned.
                If My.MySettings.Default.TemplateFrame <> "None" Then
                    Select Case My.MySettings.Default.TemplateFrame
                        Case "Frame 1"
                            bGood = rackImager.AddFrameToImage(My.Resources.frame1)
                        Case "Frame 2"
                            bGood = rackImager.AddFrameToImage(My.Resources.frame2)
                        Case "Frame 3"
                            bGood = rackImager.AddFrameToImage(My.Resources.frame3)
                        Case "Frame 4"
                            bGood = rackImager.AddFrameToImage(My.Resources.frame4)
                        Case "Frame 5"
                            bGood = rackImager.AddFrameToImage(My.Resources.frame5)
                        Case "Frame 6"
                            bGood = rackImager.AddFrameToImage(My.Resources.frame6)
                        Case "Frame 7"
                            bGood = rackImager.AddFrameToImage(My.Resources.frame7)
                    End Select
                    If bGood Then
                        GetCertPicture = rackImager.Image

                        If sSaveFileName <> "" Then
                            rackImager.SaveToFile(sSaveFileName)
                        End If

                    Else
                        GetCertPicture = Nothing
                    End If
                Else
                    GetCertPicture = rackImager.Image
                    If sSaveFileName <> "" Then
                        rackImager.SaveToFile(sSaveFileName)
                    End If

                End If
            Else
                GetCertPicture = Nothing
            End If

        Else
            GetCertPicture = Nothing
        End If

        rackImager = Nothing
    End Function


    ''' <summary>
    ''' Builds the score-detail grid as text in five columns: a left label and value, a right label
    ''' and value, and LineDiff from GetItemDifference. Fixed rows are spread with longest beam,
    ''' four circumferences, beam, and totals; tine rows and an optional non-typical row sit before
    ''' the totals. nNumScoresDisplayed limits how many tine rows are listed.
    ''' </summary>
    Private Function CreateDetailDataSet(ByVal nNumScoresDisplayed As Integer) As DataTable
        Dim dtScoreDetail As DataTable = Nothing
        Dim dc As DataColumn
        Dim dr As DataRow
        Dim y As Integer
        Dim sSide As String

        Try
            dtScoreDetail = New DataTable("dtScoreDetail")

            dc = New DataColumn("Col1", Type.GetType("System.String"))
            dtScoreDetail.Columns.Add(dc)
            dc = New DataColumn("Col1Value", Type.GetType("System.String"))

            dtScoreDetail.Columns.Add(dc)
            dc = New DataColumn("Col2", Type.GetType("System.String"))
            dtScoreDetail.Columns.Add(dc)
            dc = New DataColumn("Col2Value", Type.GetType("System.String"))
            dtScoreDetail.Columns.Add(dc)
            dc = New DataColumn("LineDiff", Type.GetType("System.String"))
            dtScoreDetail.Columns.Add(dc)

            'Spread and beam
            dr = dtScoreDetail.Rows.Add
            ' Spread and longest beam are single values, not a left/right pair, so no difference
            ' is shown for them.
            dr("Col1") = "Spread - "
            dr("Col1Value") = cHunterInfo.objRackData.GetItem(RackItemType.Spread).ToString
            dr("Col2") = "Longest Beam - "
            dr("Col2Value") = cHunterInfo.objRackData.GetItem(RackItemType.LongestBeam).ToString
            dr("LineDiff") = ""

            'Circ 1
            dr = dtScoreDetail.Rows.Add
            ' Only the first circumference row names the sides. Later rows leave the side to the
            ' column position.
            dr("Col1") = "Left Circ 1 -"
            dr("Col1Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 1, RackSide.Left).ToString
            dr("Col2") = "Right Circ 1 -"
            dr("Col2Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 1, RackSide.Right).ToString
            dr("LineDiff") = cHunterInfo.objRackData.GetItemDifference(RackItemType.Circumference, 1)

            'Circ 2
            dr = dtScoreDetail.Rows.Add
            dr("Col1") = "Circ 2 -"
            dr("Col1Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 2, RackSide.Left).ToString
            dr("Col2") = "Circ 2 -"
            dr("Col2Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 2, RackSide.Right).ToString
            dr("LineDiff") = cHunterInfo.objRackData.GetItemDifference(RackItemType.Circumference, 2)

            'Circ 3
            dr = dtScoreDetail.Rows.Add
            dr("Col1") = "Circ 3 -"
            dr("Col1Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 3, RackSide.Left).ToString
            dr("Col2") = "Circ 3 -"
            dr("Col2Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 3, RackSide.Right).ToString
            dr("LineDiff") = cHunterInfo.objRackData.GetItemDifference(RackItemType.Circumference, 3)

            'Circ 4
            dr = dtScoreDetail.Rows.Add
            dr("Col1") = "Circ 4 -"
            dr("Col1Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 4, RackSide.Left).ToString
            dr("Col2") = "Circ 4 -"
            dr("Col2Value") = cHunterInfo.objRackData.GetItem(RackItemType.Circumference, 4, RackSide.Right).ToString
            dr("LineDiff") = cHunterInfo.objRackData.GetItemDifference(RackItemType.Circumference, 4)

            'Beam
            dr = dtScoreDetail.Rows.Add
            dr("Col1") = "Left Beam -"
            ' Beam is fetched with index 0 for each side.
            dr("Col1Value") = cHunterInfo.objRackData.GetItem(RackItemType.Beam, 0, RackSide.Left).ToString
            dr("Col2") = "Right Beam -"
            dr("Col2Value") = cHunterInfo.objRackData.GetItem(RackItemType.Beam, 0, RackSide.Right).ToString
            dr("LineDiff") = cHunterInfo.objRackData.GetItemDifference(RackItemType.Beam, 0)

            'Typics
            If cHunterInfo.objRackData.GetTypicalTineCount + nNumScoresDisplayed <= 15 Then
                For y = 1 To cHunterInfo.objRackData.GetTypicalTineCount
                    dr = dtScoreDetail.Rows.Add
                    ' As with the circumferences, only Tine 1 carries the "Left" and "Right"
                    ' wording.
                    If y = 1 Then
                        sSide = "Left "
                    Else
                        sSide = ""
                    End If
                    dr("Col1") = sSide & "Tine " & y & " -"
                    dr("Col1value") = cHunterInfo.objRackData.GetItem(RackItemType.TypicalTine, y, RackSide.Left)
                    If y = 1 Then
                        sSide = "Right "
                    Else
                        sSide = ""
                    End If
                    dr("Col2") = sSide & "Tine " & y & " -"
                    dr("Col2Value") = cHunterInfo.objRackData.GetItem(RackItemType.TypicalTine, y, RackSide.Right)
                    dr("LineDiff") = cHunterInfo.objRackData.GetItemDifference(RackItemType.TypicalTine, y)
                Next
            Else
                'Get the count of left and right tines.
                dr = dtScoreDetail.Rows.Add
                If cHunterInfo.objRackData.GetLeftTineCount = 1 Then
                    dr("Col1") = cHunterInfo.objRackData.GetLeftTineCount & " Left Tine -"
                Else
                    dr("Col1") = cHunterInfo.objRackData.GetLeftTineCount & " Left Tines -"
                End If
                dr("Col1value") = cHunterInfo.objRackData.GetTypicalTinesTotal(RackSide.Left).ToString

                If cHunterInfo.objRackData.GetRightTineCount = 1 Then
                    dr("Col2") = cHunterInfo.objRackData.GetRightTineCount & " Right Tine -"
                Else
                    dr("Col2") = cHunterInfo.objRackData.GetRightTineCount & " Right Tines -"
                End If
                dr("Col2Value") = cHunterInfo.objRackData.GetTypicalTinesTotal(RackSide.Right).ToString
                dr("LineDiff") = cHunterInfo.objRackData.GetItemDifference(RackItemType.AllTypicalTines)

            End If

            ' The non-typical row appears only when either side has a non-typical total above
            ' zero. It shows no difference.
            If cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Left) > 0 Or cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Right) > 0 Then
                dr = dtScoreDetail.Rows.Add
                dr("Col1") = "Non Typical -"
                dr("Col1Value") = cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Left).ToString
                dr("Col2") = "Non Typical -"
                dr("Col2Value") = cHunterInfo.objRackData.GetNonTypicalTinesTotal(RackSide.Right).ToString
                dr("LineDiff") = ""
            End If

            'Totals
            dr = dtScoreDetail.Rows.Add
            dr("Col1") = "Total -"
            dr("Col1Value") = cHunterInfo.objRackData.GetLeftSideTotal.ToString
            dr("Col2") = "Total -"
            dr("Col2Value") = cHunterInfo.objRackData.GetRightSideTotal.ToString
            dr("LineDiff") = ""

            CreateDetailDataSet = dtScoreDetail

        Catch ex As Exception
            ' On failure the caller still receives a table, either the rows built so far or a new
            ' empty one, and the error is reported.
            If dtScoreDetail Is Nothing Then
                dtScoreDetail = New DataTable
                CreateDetailDataSet = dtScoreDetail
            Else
                CreateDetailDataSet = dtScoreDetail
            End If
            Call handleError(ex)

        End Try



    End Function

    ''' <summary>
    ''' bPDF chooses a PDF export over the viewer, and bDisplayPDF opens the PDF once it is written.
    ''' Every file involved lives in DBLocation. CertPic.jpg, CertBackground.jpg, tmpCertificate.xml
    ''' and Certificate.pdf are written there, and the report definition is read from
    ''' certificate.txt.
    ''' </summary>
    Private Sub GenerateReport(ByVal bPDF As Boolean, ByVal bDisplayPDF As Boolean)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim frmReport As New fReportViewer

            Dim mainReportData As DataView
            Dim gridReportData As DataView
            Dim y As Integer
            Dim scoresDisplayed As Integer



            frmReport.RV.LocalReport.DataSources.Clear()

            Dim param(5) As ReportParameter

            mainReportData = New DataView
            gridReportData = New DataView
            ' The main table comes from CreateMainDataSet with the seven score checkboxes, and it
            ' needs at least one row for the count below.
            mainReportData.Table = CreateMainDataSet(cHunterInfo, Me.chkBTR.Checked, Me.chkSCITypical.Checked, Me.chkSCINonTypical.Checked, Me.chkBandCGrTypical.Checked, Me.chkBandCNetTypical.Checked, Me.chkBandCGrNonTypical.Checked, Me.chkBandCNetNonTypical.Checked)
            With mainReportData.Table.Rows(0)
                scoresDisplayed = 0
                ' Counts the non-empty Score1Value to Score9Value fields. For example, three
                ' filled scores give 3, which CreateDetailDataSet uses to shrink the room for tine
                ' rows.
                For y = 1 To 9
                    If .Item("Score" & y & "Value").ToString <> "" Then
                        scoresDisplayed = scoresDisplayed + 1
                    End If
                Next
            End With

            gridReportData.Table = CreateDetailDataSet(scoresDisplayed)

            Dim imgCertPhoto As Drawing.Image
            Dim sPicture As String

            sPicture = ""
            ' The report gets the photo path only when a picture came back and the file exists. A
            ' CertPic.jpg left by an earlier run is therefore not used when this attempt returns
            ' Nothing.
            imgCertPhoto = GetCertPicture(290, 370, My.MySettings.Default.DBLocation & "\" & "CertPic.jpg")
            If Not imgCertPhoto Is Nothing Then
                If System.IO.File.Exists(My.MySettings.Default.DBLocation & "\" & "CertPic.jpg") Then
                    sPicture = My.MySettings.Default.DBLocation & "\" & "CertPic.jpg"
                End If
            Else
                sPicture = ""
            End If

            ' Only the font's family name and size reach the report, not its style.
            param(0) = New ReportParameter("FontName", My.MySettings.Default.CertFont.FontFamily.Name)
            param(1) = New ReportParameter("FontSize", My.MySettings.Default.CertFont.Size)


            Dim rackSmall As RackImager = New RackImager
            Dim sBackgroundPic As String





            ' Builds the same background as SetSideLayout and saves it as CertBackground.jpg so
            ' the report can refer to it by path. If the base image fails to load, BGImage is
            ' empty.
            If rackSmall.LoadImage(GetBackgroundImage, My.MySettings.Default.CertBGColor) Then

                If My.MySettings.Default.TemplateGraphic = "Custom" And My.MySettings.Default.CustomLogo <> "" Then
                    If rackSmall.AddLogoToImage(My.MySettings.Default.DBLocation & "\" & My.MySettings.Default.CustomLogo) = False Then
                        handleError("Could not add the logo.")
                    End If
                End If


                rackSmall.SaveToFile(My.MySettings.Default.DBLocation & "\CertBackground.jpg")
                sBackgroundPic = My.MySettings.Default.DBLocation & "\CertBackground.jpg"
            Else
                sBackgroundPic = ""
            End If

            param(2) = New ReportParameter("BGImage", sBackgroundPic)
            ' Color.Name gives a known colour's name, or a hexadecimal ARGB string for other
            ' colours.
            param(3) = New ReportParameter("TextColor", My.MySettings.Default.CertTxtColor.Name)


            param(4) = New ReportParameter("rptImage", sPicture)
            ' The Boolean is converted to the text "True" or "False" for the parameter.
            param(5) = New ReportParameter("ShowAdditionalContact", Me.chkInclude.Checked)


            ' These names must match the dataset names declared in the report definition, or the
            ' report finds no data.
            Dim dsCertHeader As ReportDataSource = New ReportDataSource("dsCert_dtCert", mainReportData)
            Dim dsCertDetail As ReportDataSource = New ReportDataSource("dsCert_dtScoreDetail", gridReportData)

            frmReport.RV.LocalReport.DataSources.Clear()
            frmReport.RV.LocalReport.DataSources.Add(dsCertHeader)
            frmReport.RV.LocalReport.DataSources.Add(dsCertDetail)
            ' Needed for the report to load the photo and background from the file paths passed as
            ' parameters.
            frmReport.RV.LocalReport.EnableExternalImages = True
            Try

                Dim xDoc As New XmlDocument
                ' With no resolver, loading does not fetch external DTDs or entities that the file
                ' refers to.
                xDoc.XmlResolver = Nothing
                xDoc.Load(My.MySettings.Default.DBLocation & "\certificate.txt")

                Dim xReportNode As XmlNodeList = xDoc.ChildNodes
                Dim xBodyNode As XmlNodeList = Nothing
                Dim xItemNode As XmlNode
                Dim bGoodNode As Boolean

                bGoodNode = False
                ' Walks Report, then Body, then ReportItems, looking only among direct children.
                ' If any level is missing, bGoodNode stays False and the file's own positions are
                ' kept. When a name occurs twice, the last match is used.
                For y = 0 To xReportNode.Count - 1
                    If xReportNode.Item(y).Name = "Report" Then
                        xBodyNode = xReportNode.Item(y).ChildNodes
                        bGoodNode = True
                    End If
                Next

                If bGoodNode Then
                    bGoodNode = False
                    For y = 0 To xBodyNode.Count - 1
                        If xBodyNode.Item(y).Name = "Body" Then
                            xReportNode = xBodyNode.Item(y).ChildNodes
                            bGoodNode = True
                        End If
                    Next
                End If

                If bGoodNode Then
                    bGoodNode = False
                    For y = 0 To xReportNode.Count - 1
                        If xReportNode.Item(y).Name = "ReportItems" Then
                            xBodyNode = xReportNode.Item(y).ChildNodes
                            bGoodNode = True
                        End If
                    Next

                End If

                Dim x As Integer

                If bGoodNode Then
                    For y = 0 To xBodyNode.Count - 1
                        ' For the three named items, the Left and Top children get inch values for
                        ' TemplateLayout, mirroring the preview. Layout 3, for example, gives
                        ' rctImage 5.25in and 1.1in, rctHunterInfo 5.125in and 3.6in, and rctScore
                        ' .375in and 1in. rctScore's Top is 1in in every layout.
                        If xBodyNode.Item(y).Attributes("Name").Value = "rctImage" Then
                            xItemNode = xBodyNode.Item(y)
                            For x = 0 To xItemNode.ChildNodes.Count - 1
                                If xItemNode.ChildNodes.Item(x).Name = "Left" Then
                                    Select Case My.MySettings.Default.TemplateLayout
                                        Case "1" : xItemNode.ChildNodes.Item(x).InnerText = ".625in"
                                        Case "2" : xItemNode.ChildNodes.Item(x).InnerText = ".625in"
                                        Case "3" : xItemNode.ChildNodes.Item(x).InnerText = "5.25in"
                                        Case "4" : xItemNode.ChildNodes.Item(x).InnerText = "5.25in"
                                    End Select
                                End If
                                If xItemNode.ChildNodes.Item(x).Name = "Top" Then
                                    Select Case My.MySettings.Default.TemplateLayout
                                        Case "1" : xItemNode.ChildNodes.Item(x).InnerText = "1.1in"
                                        Case "2" : xItemNode.ChildNodes.Item(x).InnerText = "1.75in"
                                        Case "3" : xItemNode.ChildNodes.Item(x).InnerText = "1.1in"
                                        Case "4" : xItemNode.ChildNodes.Item(x).InnerText = "1.75in"
                                    End Select
                                End If
                            Next
                        End If
                        If xBodyNode.Item(y).Attributes("Name").Value = "rctHunterInfo" Then
                            xItemNode = xBodyNode.Item(y)
                            For x = 0 To xItemNode.ChildNodes.Count - 1
                                If xItemNode.ChildNodes.Item(x).Name = "Left" Then
                                    Select Case My.MySettings.Default.TemplateLayout
                                        Case "1" : xItemNode.ChildNodes.Item(x).InnerText = ".5in"
                                        Case "2" : xItemNode.ChildNodes.Item(x).InnerText = ".5in"
                                        Case "3" : xItemNode.ChildNodes.Item(x).InnerText = "5.125in"
                                        Case "4" : xItemNode.ChildNodes.Item(x).InnerText = "5.125in"
                                    End Select
                                End If
                                If xItemNode.ChildNodes.Item(x).Name = "Top" Then
                                    Select Case My.MySettings.Default.TemplateLayout
                                        Case "1" : xItemNode.ChildNodes.Item(x).InnerText = "3.6in"
                                        Case "2" : xItemNode.ChildNodes.Item(x).InnerText = "1in"
                                        Case "3" : xItemNode.ChildNodes.Item(x).InnerText = "3.6in"
                                        Case "4" : xItemNode.ChildNodes.Item(x).InnerText = "1in"
                                    End Select
                                End If
                            Next
                        End If
                        If xBodyNode.Item(y).Attributes("Name").Value = "rctScore" Then
                            xItemNode = xBodyNode.Item(y)
                            For x = 0 To xItemNode.ChildNodes.Count - 1
                                If xItemNode.ChildNodes.Item(x).Name = "Left" Then
                                    Select Case My.MySettings.Default.TemplateLayout
                                        Case "1" : xItemNode.ChildNodes.Item(x).InnerText = "4.75in"
                                        Case "2" : xItemNode.ChildNodes.Item(x).InnerText = "4.75in"
                                        Case "3" : xItemNode.ChildNodes.Item(x).InnerText = ".375in"
                                        Case "4" : xItemNode.ChildNodes.Item(x).InnerText = ".375in"
                                    End Select
                                End If

                                If xItemNode.ChildNodes.Item(x).Name = "Top" Then
                                    Select Case My.MySettings.Default.TemplateLayout
                                        Case "1" : xItemNode.ChildNodes.Item(x).InnerText = "1in"
                                        Case "2" : xItemNode.ChildNodes.Item(x).InnerText = "1in"
                                        Case "3" : xItemNode.ChildNodes.Item(x).InnerText = "1in"
                                        Case "4" : xItemNode.ChildNodes.Item(x).InnerText = "1in"
                                    End Select
                                End If
                            Next
                        End If
                    Next


                End If

                xItemNode = Nothing
                xBodyNode = Nothing
                xReportNode = Nothing

                ' The edited definition is saved, read back, and passed to LoadReportDefinition as
                ' a string through a StringReader.
                xDoc.Save(My.MySettings.Default.DBLocation & "\tmpCertificate.xml")

                xDoc.Load(My.MySettings.Default.DBLocation & "\tmpcertificate.xml")
                Dim xReader As TextReader
                xReader = New StringReader(xDoc.OuterXml)

                frmReport.RV.LocalReport.LoadReportDefinition(xReader)


                ' Parameters are set after the definition is loaded, because SetParameters checks
                ' each name against the parameters the report declares.
                frmReport.RV.LocalReport.SetParameters(param)
            Catch ex As Exception
                ' Each nested InnerException is reported in turn. Execution then continues to the
                ' render or preview below.
                Dim xEx As Exception
                xEx = ex.InnerException

                While Not xEx Is Nothing
                    handleError(xEx)
                    xEx = xEx.InnerException
                End While


            End Try


            ' Runs the report's expressions in this application domain, using the executing
            ' assembly's evidence.
            frmReport.RV.LocalReport.ExecuteReportInCurrentAppDomain(System.Reflection.Assembly.GetExecutingAssembly.Evidence)


            Dim bytes As Byte()
            Dim exportType As String = Nothing
            Dim encoding As String = Nothing
            Dim extension As String = Nothing
            Dim streamids() As String = Nothing
            Dim warnings() As Warning = Nothing

            If bPDF Then
                ' The rendered bytes replace any earlier Certificate.pdf. Process.Start opens the
                ' file with the program associated with PDFs.
                bytes = frmReport.RV.LocalReport.Render("PDF", Nothing, exportType, encoding, extension, streamids, warnings)


                System.IO.File.WriteAllBytes(My.MySettings.Default.DBLocation & "\" & "Certificate.pdf", bytes)
                Me.Cursor = Cursors.Default
                If bDisplayPDF Then
                    System.Diagnostics.Process.Start(My.MySettings.Default.DBLocation & "\" & "Certificate.pdf")
                End If

            Else

                Me.Cursor = Cursors.Default
                ' The viewer is modal, so it is disposed only after the user closes it.
                frmReport.ShowDialog()
            End If

            frmReport.Dispose()
            frmReport = Nothing

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call handleError(ex)
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' The viewer path writes no PDF.
        GenerateReport(False, False)

    End Sub

    Private Sub btnPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDF.Click
        GenerateReport(True, True)

    End Sub

    ''' <summary>
    ''' Closing, not hiding, ends the dialog, so that the windows it disabled are enabled again.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        ' Writes Certificate.pdf without opening it. The attachment path below must stay the same
        ' as the one GenerateReport writes to.
        GenerateReport(True, False)

        Dim sendPDF As New SendFileTo.MAPI

        sendPDF.AddAttachment(My.MySettings.Default.DBLocation & "\" & "Certificate.pdf")

        sendPDF.SendMailPopup("Caldario Certificate", "")

    End Sub

    ''' <summary>
    ''' Returns the full-size background for each graphic. Custom has its own base, onto which
    ''' SetSideLayout and GenerateReport overlay the user's logo. "None" and any unknown value give
    ''' Blank, so every setting yields a resource image.
    ''' </summary>
    Private Function GetBackgroundImage() As Drawing.Image
        Select Case My.MySettings.Default.TemplateGraphic
            Case "CaldarioLogo"
                GetBackgroundImage = My.Resources.RackFull
            Case "DeerTracks"
                GetBackgroundImage = My.Resources.DeerTrackFull
            Case "Arrowhead"
                GetBackgroundImage = My.Resources.ArrowHeadFull
            Case "Broadhead"
                GetBackgroundImage = My.Resources.BroadHeadFull
            Case "Bullets"
                GetBackgroundImage = My.Resources.BulletFull
            Case "Custom"
                GetBackgroundImage = My.Resources.RackFullCLogo
            Case "None"
                GetBackgroundImage = My.Resources.Blank
            Case Else
                GetBackgroundImage = My.Resources.Blank

        End Select
    End Function


    Private Sub rbCustomLogo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustomLogo.CheckedChanged

    End Sub

    ''' <summary>
    ''' If no logo has been set yet, SetImageTemplateDisplay prompts for one. The panel background
    ''' is then drawn without an overlay, since SetSideLayout adds the logo only when CustomLogo is
    ''' not empty.
    ''' </summary>
    Private Sub rbCustomLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustomLogo.Click
        Try
            If Not bFilling Then
                My.MySettings.Default.TemplateGraphic = "Custom"
                My.MySettings.Default.Save()

                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)
            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the chosen file into DBLocation, named "CustomLogo." followed by the extension
    ''' Path.GetExtension returns. An existing copy is deleted first, because File.Copy without
    ''' overwrite throws when the target exists. Only the file name is stored, and every reader
    ''' prefixes DBLocation. The thumbnail and background are then redrawn; the logo overlay appears
    ''' only while Custom is selected.
    ''' </summary>
    Private Sub btnSetLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetLogo.Click
        Try
            Me.ofdLogo.ShowDialog()
            If Me.ofdLogo.FileName <> "" Then
                Dim sExt As String = IO.Path.GetExtension(Me.ofdLogo.FileName)

                If IO.File.Exists(My.MySettings.Default.DBLocation & "\CustomLogo." & sExt) Then
                    IO.File.Delete(My.MySettings.Default.DBLocation & "\CustomLogo." & sExt)
                End If

                IO.File.Copy(Me.ofdLogo.FileName, My.MySettings.Default.DBLocation & "\CustomLogo." & sExt)

                My.MySettings.Default.CustomLogo = "CustomLogo." & sExt
                My.MySettings.Default.Save()
                Call SetImageTemplateDisplay()
                Call SetSideLayout(True, False, False, False, False, False)

            End If
        Catch ex As Exception
            Call handleError(ex)
        End Try
    End Sub

    Private Sub chkBTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBTR.CheckedChanged

    End Sub

    Private Sub chkBTR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBTR.Click
        ' A click by the user saves the current state of all seven score boxes as this species'
        ' default.
        Call SaveScoreDefaults()
    End Sub

    ''' <summary>
    ''' Writes all seven checkbox states to tblCertScores for the species: an UPDATE first, then an
    ''' INSERT when no row was changed. Species with no name and simple horn racks are skipped,
    ''' since SetScoreCheckBoxes forces the SCI ticks for simple horns rather than reading them.
    ''' Boxes cleared as non-typical are saved unticked, so later records of that species start with
    ''' those unticked.
    ''' </summary>
    Private Sub SaveScoreDefaults()
        If cHunterInfo.Species = "" Then Exit Sub
        If cHunterInfo.objRackData.IsSimpleHorn Then Exit Sub

        Dim sDB As String = gsCurrentDB
        Try
            ' The defaults live in Caldario.mdb, where SetScoreCheckBoxes reads them.
            gsCurrentDB = "Caldario.mdb"
            Dim sSQL As String
            Dim clsData As clsDataAccess
            Dim iAffected As Integer
            ' Concatenating a Boolean produces the text "True" or "False", which goes into the SQL
            ' as is.
            sSQL = "Update tblCertScores set BTR = " & Me.chkBTR.Checked
            sSQL = sSQL & ", SCITypical = " & Me.chkSCITypical.Checked
            sSQL = sSQL & ", SCINonTypical = " & Me.chkSCINonTypical.Checked
            sSQL = sSQL & ", BCGrTypical = " & Me.chkBandCGrTypical.Checked
            sSQL = sSQL & ", BCGrNonTypical = " & Me.chkBandCGrNonTypical.Checked
            sSQL = sSQL & ", BCNetTypical = " & Me.chkBandCNetTypical.Checked
            sSQL = sSQL & ", BCNetNonTypical = " & Me.chkBandCNetNonTypical.Checked

            sSQL = sSQL & " Where Species = '" & cHunterInfo.Species.Replace("'", "''") & "'"
            clsData = New clsDataAccess

            iAffected = clsData.ExecuteStatement(sSQL)

            ' Zero rows updated means the species has no row yet, so one is inserted with the same
            ' values.
            If iAffected = 0 Then
                'Need to insert the Species
                sSQL = "Insert into tblCertScores(Species,BTR,SCITypical,SCINonTypical,BCGrTypical,BCGrNonTypical, BCNetTypical, BCNetNonTypical)"

                sSQL = sSQL & " values ("
                sSQL = sSQL & "'" & cHunterInfo.Species.Replace("'", "''") & "'"
                sSQL = sSQL & ", " & Me.chkBTR.Checked
                sSQL = sSQL & ", " & Me.chkSCITypical.Checked
                sSQL = sSQL & ", " & Me.chkSCINonTypical.Checked
                sSQL = sSQL & ", " & Me.chkBandCGrTypical.Checked
                sSQL = sSQL & ", " & Me.chkBandCGrNonTypical.Checked
                sSQL = sSQL & ", " & Me.chkBandCNetTypical.Checked
                sSQL = sSQL & ", " & Me.chkBandCNetNonTypical.Checked
                sSQL = sSQL & ")"

                iAffected = clsData.ExecuteStatement(sSQL)

                ' An insert that also changes no rows is reported, and the defaults stay unsaved.
                If iAffected = 0 Then
                    handleError("The system could not save the defaults for the certificate scores.")
                End If
            End If

            clsData.Dispose()
            clsData = Nothing

            gsCurrentDB = sDB

        Catch ex As Exception
            ' After a failure, gsCurrentDB is restored only when it was non-empty beforehand.
            If sDB <> "" Then
                gsCurrentDB = sDB
            End If
            Call handleError(ex)
        End Try

    End Sub

    Private Sub chkSCITypical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSCITypical.CheckedChanged

    End Sub

    Private Sub chkSCITypical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSCITypical.Click
        ' The same save follows a click on any of the seven score boxes.
        Call SaveScoreDefaults()
    End Sub

    Private Sub chkSCINonTypical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSCINonTypical.CheckedChanged

    End Sub

    Private Sub chkSCINonTypical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSCINonTypical.Click
        Call SaveScoreDefaults()
    End Sub

    Private Sub chkBandCGrTypical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCGrTypical.CheckedChanged

    End Sub

    Private Sub chkBandCGrTypical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCGrTypical.Click
        Call SaveScoreDefaults()
    End Sub

    Private Sub chkBandCNetTypical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCNetTypical.CheckedChanged

    End Sub

    Private Sub chkBandCNetTypical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCNetTypical.Click
        Call SaveScoreDefaults()
    End Sub

    Private Sub chkBandCGrNonTypical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCGrNonTypical.CheckedChanged

    End Sub

    Private Sub chkBandCGrNonTypical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCGrNonTypical.Click
        Call SaveScoreDefaults()
    End Sub

    Private Sub chkBandCNetNonTypical_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCNetNonTypical.CheckedChanged

    End Sub

    Private Sub chkBandCNetNonTypical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBandCNetNonTypical.Click
        Call SaveScoreDefaults()
    End Sub
End Class
