''' <summary>
''' A Windows Forms dialog that edits one hunter's harvest record, held in cHunterInfo, along with
''' the photos attached to it. On load it fills three lookup combo boxes through clsDataAccess,
''' copies the stored values into the controls and builds a thumbnail panel from
''' cHunterInfo.GetPictures. Clicking a thumbnail toggles which photo is marked selected. The shared
''' context menu acts on the path that MouseEnter writes into its items' Tags. Continue copies the
''' controls back, calls SaveInformation and closes; because the selection is tracked by panel
''' position, every rebuild of the panel must reset it.
''' </summary>
Public Class fHunterInfo

    ''' <summary>
    ''' Index in flpImages.Controls of the thumbnail shown as selected, or -1 for none; it is only
    ''' valid for the panel as currently built.
    ''' </summary>
    Dim nCurrentSelected As Integer
    ''' <summary>
    ''' Path of the thumbnail last chosen with a left click.
    ''' </summary>
    Dim m_selectedImage As String
    Dim dsCat As DataSet = Nothing
    Dim dsSpecies As DataSet = Nothing
    ''' <summary>
    ''' Panel index of the thumbnail last right-clicked, or -1 until one is.
    ''' </summary>
    Dim nRightSelected As Integer
    Dim dsClassification As DataSet = Nothing

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Try
            cHunterInfo.HunterName = txtHunterName.Text
            ' An empty combo box stores an empty string instead of reading SelectedValue, which
            ' has no row to return when nothing is selected.
            If cboCategory.Text = "" Then
                cHunterInfo.Category = ""
            Else

                cHunterInfo.Category = cboCategory.SelectedValue
            End If

            cHunterInfo.Story = txtStory.Text
            cHunterInfo.Weapon = txtWeapon.Text
            cHunterInfo.HarvestLocation = txtHarvestLocation.Text
            cHunterInfo.HDate = dHarvestDate.Text
            If cboSpecies.Text = "" Then
                cHunterInfo.Species = ""
            Else
                cHunterInfo.Species = cboSpecies.SelectedValue
            End If
            If cboClassification.Text = "" Then
                cHunterInfo.Classification = ""
            Else
                cHunterInfo.Classification = cboClassification.SelectedValue
            End If
            ' SaveInformation runs only after every field has been copied; if it throws,
            ' handleError runs, the datasets stay and the form remains open.
            cHunterInfo.SaveInformation()
            If Not dsCat Is Nothing Then dsCat.Dispose()

            dsCat = Nothing

            If Not dsSpecies Is Nothing Then dsSpecies.Dispose()
            dsSpecies = Nothing
            ' With no control box, Continue is the only way to leave the window.
            Me.Close()
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub fHunterInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub fHunterInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' The lists must be bound first, because SelectedValue below can only match a row once
            ' DataSource and ValueMember are set.
            FillLists()
            nRightSelected = -1
            txtStory.Text = cHunterInfo.Story
            txtHunterName.Text = cHunterInfo.HunterName
            txtHarvestLocation.Text = cHunterInfo.HarvestLocation
            txtWeapon.Text = cHunterInfo.Weapon
            cboSpecies.SelectedValue = cHunterInfo.Species
            cboCategory.SelectedValue = cHunterInfo.Category
            cboClassification.SelectedValue = cHunterInfo.Classification
            dHarvestDate.Text = cHunterInfo.HDate


            ' -1 means no photo is selected. LoadImage overwrites it with the index of a photo
            ' marked as selected.
            nCurrentSelected = -1


            ' Thumbnails load last so that LoadImage can overwrite the -1 reset above with the
            ' index of a photo marked as selected.
            FillPictures()
        Catch ex As Exception
            handleError(ex)
        End Try

    End Sub
    Private Sub FillPictures()
        Try
            ' The thumbnails are released with their pictures, and the selection, kept by
            ' position, starts again from the rebuilt panel.
            For Each oldImage As Control In flpImages.Controls.Cast(Of Control).ToList()
                oldImage.Dispose()
            Next
            flpImages.Controls.Clear()
            nCurrentSelected = -1
            ' Pictures are added in collection order, so panel indexes follow it; if the third
            ' picture is marked selected, nCurrentSelected ends as 2, and with several marked, the
            ' last one wins.
            Dim col As Collection = cHunterInfo.GetPictures
            Dim pic As HPicture

            For Each pic In col
                LoadImage(pic.PicPath, pic.IsSelected)

            Next

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub
    Private Sub FillLists()
        Try
            Dim data As clsDataAccess
            data = New clsDataAccess
            ' Each query returns a single column used as both display and value, so SelectedValue
            ' is the displayed text itself.
            dsCat = data.ExecuteReturnDataset("Select Category from tblCategory order by Category", "Category")
            cboCategory.DisplayMember = "Category"
            cboCategory.ValueMember = "Category"
            cboCategory.DataSource = dsCat.Tables("Category")

            dsSpecies = data.ExecuteReturnDataset("Select Species from tblSpecies order by Species", "Species")
            cboSpecies.ValueMember = "Species"
            cboSpecies.DisplayMember = "Species"
            ' DataTableCollection finds a table by name without regard to case when only one table
            ' matches, so "species" resolves to the "Species" table.
            cboSpecies.DataSource = dsSpecies.Tables("species")

            dsClassification = data.ExecuteReturnDataset("Select Classification from tblClassification order by Classification", "Classification")
            cboClassification.ValueMember = "Classification"
            cboClassification.DisplayMember = "Classification"
            cboClassification.DataSource = dsClassification.Tables("Classification")

            ' The DataSets stay usable after the data object is released, because a DataSet holds
            ' its rows in memory.
            data.Dispose()
            data = Nothing
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub
    Private Sub LoadImage(ByVal sPic As String, ByVal bSelected As Boolean)
        Try
            Dim image As New ImageViewer

            image.ImageLocation = sPic
            image.Width = 128
            image.Height = 128
            image.LoadImage(sPic, 256, 256)
            image.IsThumbnail = True

            ' Every thumbnail shares this one menu, so the menu's item Tags must be set per
            ' thumbnail before it opens.
            image.ContextMenuStrip = mnuImageAction

            AddHandler image.MouseClick, AddressOf ImageViewer_Click
            AddHandler image.MouseEnter, AddressOf ImageViewer_MouseEnter
            AddHandler image.MouseLeave, AddressOf ImageViewer_MouseLeave


            flpImages.Controls.Add(image)
            ' DoEvents lets the panel paint each thumbnail as it arrives, but it also lets clicks
            ' and other events run before loading is finished.
            Application.DoEvents()

            If bSelected Then
                image.SetSelected()
                ' Add appends, so the index is the new last position, Count - 1.
                nCurrentSelected = flpImages.Controls.IndexOf(image)

                Application.DoEvents()

            End If

            image = Nothing

            Application.DoEvents()
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub
    Private Sub ImageViewer_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CType(sender, ImageViewer).IsActive = False
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub ImageViewer_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            CType(sender, ImageViewer).IsActive = True
            ' The three menu handlers read the path from their own Tag, so they act on the
            ' thumbnail most recently entered by the pointer; right-clicking a thumbnail enters it
            ' first.
            mnuImageAction.Items(0).Tag = CType(sender, ImageViewer).ImageLocation
            mnuImageAction.Items(1).Tag = CType(sender, ImageViewer).ImageLocation
            mnuImageAction.Items(2).Tag = CType(sender, ImageViewer).ImageLocation
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub ImageViewer_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try

            ' A right click only records the position and leaves the selection alone, so opening
            ' the menu does not change the chosen photo.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                nRightSelected = flpImages.Controls.IndexOf(CType(sender, ImageViewer))
            Else
                Dim nNewSelected As Integer = flpImages.Controls.IndexOf(CType(sender, ImageViewer))
                ' Clicking the selected thumbnail again clears it. For example, with 2 selected, a
                ' click on 2 gives -1; a click on 4 instead unsets 2, sets 4 and stores 4.
                If nNewSelected = nCurrentSelected Then
                    'If selections are same then unselect
                    CType(sender, ImageViewer).UnsetSelected()
                    cHunterInfo.SetSelectedPhoto("")
                    nCurrentSelected = -1
                Else
                    'New selected Item
                    If nCurrentSelected <> -1 Then
                        ' The old index still points at the right control because every rebuild of
                        ' the panel resets it to -1.
                        CType(flpImages.Controls(nCurrentSelected), ImageViewer).UnsetSelected()
                    End If
                    m_selectedImage = CType(sender, ImageViewer).ImageLocation
                    CType(sender, ImageViewer).SetSelected()
                    cHunterInfo.SetSelectedPhoto(m_selectedImage)
                    nCurrentSelected = nNewSelected
                End If
                Application.DoEvents()
            End If
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub DeleteImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteImageToolStripMenuItem.Click
        Try
            If MsgBox("Are you sure you want to delete the image?", MsgBoxStyle.YesNo, "Caldario") = Global.Microsoft.VisualBasic.MsgBoxResult.Yes Then
                ' The panel is rebuilt only when RemovePhoto reports success; after a removal, the
                ' positions of the later thumbnails shift.
                If cHunterInfo.RemovePhoto(CType(sender, ToolStripMenuItem).Tag) Then
                    FillPictures()
                End If
            End If

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub PrintOnCertificateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintOnCertificateToolStripMenuItem.Click
        Try
            ' The panel is rebuilt rather than toggled so that what is shown comes from the
            ' selection flags held in cHunterInfo.
            cHunterInfo.SetSelectedPhoto(CType(sender, ToolStripMenuItem).Tag)
            FillPictures()
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub cboCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboCategory.KeyDown
        ' Only Up and Down reach the list; every other key is suppressed, so typing cannot put
        ' text into the box that is not in the list.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub cboSpecies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSpecies.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub ttImage_Popup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs) Handles ttImage.Popup

    End Sub


    Private Sub ViewLargerImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewLargerImageToolStripMenuItem.Click
        Try
            Dim fp As New FullPicture

            ' fp is disposed as soon as LoadPicture returns.
            fp.LoadPicture(CType(sender, ToolStripMenuItem).Tag)
            fp.Dispose()
            fp = Nothing

        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub cboSpecies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSpecies.SelectedIndexChanged

    End Sub

    Private Sub lblAddPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblAddPicture.Click
        Try
            If ofdBrowse.ShowDialog() = DialogResult.OK AndAlso ofdBrowse.FileName <> "" Then
                ' The name that AddPhoto returns, not the browsed one, is displayed, and an empty
                ' result means nothing was added.
                Dim sFilename As String = cHunterInfo.AddPhoto(ofdBrowse.FileName)
                If sFilename <> "" Then
                    ' An empty panel is refilled from cHunterInfo so that its selection flags
                    ' apply; otherwise the new thumbnail is appended unselected, which keeps the
                    ' existing indexes valid.
                    If flpImages.Controls.Count = 0 Then
                        FillPictures()
                    Else
                        LoadImage(sFilename, False)
                    End If

                End If
            End If
        Catch ex As Exception
            handleError(ex)
        End Try
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged

    End Sub

    Private Sub cboClassification_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboClassification.KeyDown
        ' Same Up/Down-only rule as the other two lookup lists.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            e.SuppressKeyPress = False
        Else
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub cboClassification_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboClassification.SelectedIndexChanged

    End Sub
End Class
