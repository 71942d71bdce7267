''' <summary>
''' Drives the hunter entry dialog's photo handling: adding, viewing full size, choosing the
''' certificate photo, deleting, and the certificate preview built from the photo. Each test starts
''' the program on a fresh DBLocation and saves a record through Racks.SaveRecord, so cHunterInfo
''' exists before any photo is added. Checks that need the dialog open run inside OnModal, and Ui
''' raises the mouse events through reflection. Files, database rows and the message log are checked
''' after the dialog closes.
''' </summary>
Public Class PhotoTests

    <Fact>
    Public Sub HunterEntryShowsViewsAndDeletesPhotosAndContinueSavesTheRecord()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Racks.SaveRecord("Jane Smith", "Mule Deer", 0)
                   ' The first photo added under a fresh DBLocation is stored in its Images folder
                   ' with the suffix _1; the source is a 40x30 green PNG.
                   Dim sPhoto As String = cHunterInfo.AddPhoto(Ui.WritePhoto(Drawing.Color.Green))
                   Dim sDBLocation As String = Global.Caldario.My.MySettings.Default.DBLocation
                   Assert.Equal(sDBLocation & "\Images\Caldario_1", sPhoto)
                   Assert.True(IO.File.Exists(sPhoto))
                   Dim fullSize As Drawing.Size
                   ' OnModal answers both the entry dialog and the full-size viewer that it opens.
                   ' The FullPicture branch records the image size and closes that window, then
                   ' returns before the entry checks.
                   Ui.OnModal = Sub(f As Form)
                                    If TypeOf f Is FullPicture Then
                                        fullSize = CType(f, FullPicture).vImage.Image.Size
                                        f.Close()
                                        Return
                                    End If
                                    Dim entry As fHunterInfo = CType(f, fHunterInfo)
                                    Assert.Equal("Mule Deer", entry.cboSpecies.SelectedValue)
                                    Assert.Equal(3, entry.cboClassification.Items.Count)
                                    Dim thumbnail As ImageViewer = entry.flpImages.Controls.OfType(Of ImageViewer).Single()
                                    Assert.Equal(sPhoto, thumbnail.ImageLocation)
                                    ' The thumbnail is entered before the menu items are clicked,
                                    ' as a user hovers before using the context menu.
                                    Ui.Raise(thumbnail, "OnMouseEnter", EventArgs.Empty)
                                    entry.ViewLargerImageToolStripMenuItem.PerformClick()
                                    thumbnail = entry.flpImages.Controls.OfType(Of ImageViewer).Single()
                                    ' Left clicks toggle the certificate choice: this first click
                                    ' leaves GetCertPhoto empty, and the second click sets it to
                                    ' the photo's path.
                                    Ui.Raise(thumbnail, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                    Assert.Equal("", cHunterInfo.GetCertPhoto)
                                    Ui.Raise(thumbnail, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                    Assert.Equal(sPhoto, cHunterInfo.GetCertPhoto)
                                    ' Deleting asks for confirmation, and Ui answers Yes by
                                    ' default. After Continue, the file and the tblPhotos row are
                                    ' gone as well.
                                    entry.DeleteImageToolStripMenuItem.PerformClick()
                                    Assert.Empty(entry.flpImages.Controls)
                                    entry.txtWeapon.Text = "Bow"
                                    entry.btnContinue.PerformClick()
                                End Sub
                   Ui.Raise(main.lblMoreInfo, "OnClick", EventArgs.Empty)
                   ' The viewer shows the photo at its own size, 40x30.
                   Assert.Equal(New Drawing.Size(40, 30), fullSize)
                   Assert.False(IO.File.Exists(sPhoto))
                   Assert.Equal("Bow", main.lblWeaponUsed.Text)
                   Assert.Equal("Bow", Ui.Query("Select MyWeapon from tblHunterInfo").Rows(0)(0))
                   Assert.Equal(0, Ui.Query("Select * from tblPhotos").Rows.Count)
                   ' The delete confirmation is the only message box shown in the whole run.
                   Assert.Equal({"Are you sure you want to delete the image?"}, Ui.Shown)
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub AfterTheCertificatePhotoIsDeletedAnotherPhotoCanBeChosen()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Racks.SaveRecord("Jane Smith", "Mule Deer", 0)
                   Dim sFirst As String = cHunterInfo.AddPhoto(Ui.WritePhoto(Drawing.Color.Green))
                   ' The second, blue photo is made the certificate photo before the dialog opens.
                   cHunterInfo.SetSelectedPhoto(cHunterInfo.AddPhoto(Ui.WritePhoto(Drawing.Color.Blue)))
                   Ui.OnModal = Sub(f As Form)
                                    Dim entry As fHunterInfo = CType(f, fHunterInfo)
                                    ' Controls(1) is the blue certificate photo. Deleting it
                                    ' leaves the green one at index 0, which one click then makes
                                    ' the certificate photo.
                                    Ui.Raise(entry.flpImages.Controls(1), "OnMouseEnter", EventArgs.Empty)
                                    entry.DeleteImageToolStripMenuItem.PerformClick()
                                    Ui.Raise(entry.flpImages.Controls(0), "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                    Assert.Equal(sFirst, cHunterInfo.GetCertPhoto)
                                    entry.btnContinue.PerformClick()
                                End Sub
                   Ui.Raise(main.lblMoreInfo, "OnClick", EventArgs.Empty)
                   Assert.Equal({"Are you sure you want to delete the image?"}, Ui.Shown)
                   main.Dispose()
               End Sub)
    End Sub

    <Fact>
    Public Sub CertificatePhotoIsBuiltFromTheAddedPhotoWithTheStartsFrameAndInAFrame()
        Ui.Run(Sub()
                   Dim main As frmMain = Ui.StartProgram()
                   Racks.SaveRecord("Jane Smith", "Whitetail Deer", 0)
                   Dim sPhoto As String = cHunterInfo.AddPhoto(Ui.WritePhoto(Drawing.Color.Green))
                   ' First with the frame saved as a first start saves it, read back as the next start reads it, then in a frame.
                   Global.Caldario.My.MySettings.Default.Save()
                   Global.Caldario.My.MySettings.Default.Reload()
                   ' The first pass expects the default frame None and ends by setting Frame 1,
                   ' which the second pass checks, so the preview is compared both with and
                   ' without a frame.
                   For Each sFrame As String In New String() {"None", "Frame 1"}
                       Assert.Equal(sFrame, Global.Caldario.My.MySettings.Default.TemplateFrame)
                       Dim cert As New fCertPrint
                       cert.Show()
                       Dim preview As Drawing.Bitmap = CType(cert.dPBox.Image, Drawing.Bitmap)
                       ' Both passes give a 133x100 preview with the photo's green at its centre
                       ' (66,50), so the frame leaves the middle of the photo showing.
                       Assert.Equal(New Drawing.Size(133, 100), preview.Size)
                       Assert.Equal(Drawing.Color.Green.ToArgb(), preview.GetPixel(66, 50).ToArgb())
                       cert.Close()
                       Global.Caldario.My.MySettings.Default.TemplateFrame = "Frame 1"
                   Next
                   ' Reset so that later tests sharing these settings see the default frame.
                   Global.Caldario.My.MySettings.Default.TemplateFrame = "None"
                   Assert.Empty(Ui.Shown)
                   ' RemovePhoto returns True and deletes the stored file.
                   Assert.True(cHunterInfo.RemovePhoto(sPhoto))
                   Assert.False(IO.File.Exists(sPhoto))
                   main.Dispose()
               End Sub)
    End Sub
End Class
