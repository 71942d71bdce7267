<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fHunterInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fHunterInfo))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnContinue = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboCategory = New System.Windows.Forms.ComboBox()
        Me.txtHunterName = New System.Windows.Forms.TextBox()
        Me.dHarvestDate = New System.Windows.Forms.DateTimePicker()
        Me.cboSpecies = New System.Windows.Forms.ComboBox()
        Me.txtHarvestLocation = New System.Windows.Forms.TextBox()
        Me.txtWeapon = New System.Windows.Forms.TextBox()
        Me.txtStory = New System.Windows.Forms.TextBox()
        Me.flpImages = New System.Windows.Forms.FlowLayoutPanel()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.mnuImageAction = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintOnCertificateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewLargerImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ttImage = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblAddPicture = New System.Windows.Forms.Label()
        Me.cboClassification = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.mnuImageAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(-17, 497)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(819, 15)
        Me.Label2.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(-2, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(819, 15)
        Me.Label1.TabIndex = 2
        '
        'btnContinue
        '
        Me.btnContinue.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnContinue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnContinue.Location = New System.Drawing.Point(588, 34)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(90, 27)
        Me.btnContinue.TabIndex = 9
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Category:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(41, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Hunter's Name:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(50, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Harvest Date:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(81, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Species:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(30, 169)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(107, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Harvest Location:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(47, 195)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Weapon Used:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(28, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Story of the hunt:"
        '
        'cboCategory
        '
        Me.cboCategory.FormattingEnabled = True
        Me.cboCategory.Location = New System.Drawing.Point(143, 58)
        Me.cboCategory.MaxLength = 40
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Size = New System.Drawing.Size(226, 21)
        Me.cboCategory.TabIndex = 1
        '
        'txtHunterName
        '
        Me.txtHunterName.Location = New System.Drawing.Point(143, 85)
        Me.txtHunterName.MaxLength = 75
        Me.txtHunterName.Name = "txtHunterName"
        Me.txtHunterName.Size = New System.Drawing.Size(226, 21)
        Me.txtHunterName.TabIndex = 2
        '
        'dHarvestDate
        '
        Me.dHarvestDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dHarvestDate.Location = New System.Drawing.Point(143, 111)
        Me.dHarvestDate.Name = "dHarvestDate"
        Me.dHarvestDate.Size = New System.Drawing.Size(109, 21)
        Me.dHarvestDate.TabIndex = 3
        '
        'cboSpecies
        '
        Me.cboSpecies.FormattingEnabled = True
        Me.cboSpecies.Location = New System.Drawing.Point(143, 136)
        Me.cboSpecies.MaxLength = 40
        Me.cboSpecies.Name = "cboSpecies"
        Me.cboSpecies.Size = New System.Drawing.Size(226, 21)
        Me.cboSpecies.TabIndex = 4
        '
        'txtHarvestLocation
        '
        Me.txtHarvestLocation.Location = New System.Drawing.Point(144, 161)
        Me.txtHarvestLocation.MaxLength = 30
        Me.txtHarvestLocation.Name = "txtHarvestLocation"
        Me.txtHarvestLocation.Size = New System.Drawing.Size(202, 21)
        Me.txtHarvestLocation.TabIndex = 5
        '
        'txtWeapon
        '
        Me.txtWeapon.Location = New System.Drawing.Point(143, 187)
        Me.txtWeapon.MaxLength = 30
        Me.txtWeapon.Name = "txtWeapon"
        Me.txtWeapon.Size = New System.Drawing.Size(203, 21)
        Me.txtWeapon.TabIndex = 6
        '
        'txtStory
        '
        Me.txtStory.Location = New System.Drawing.Point(143, 216)
        Me.txtStory.Multiline = True
        Me.txtStory.Name = "txtStory"
        Me.txtStory.Size = New System.Drawing.Size(535, 91)
        Me.txtStory.TabIndex = 7
        '
        'flpImages
        '
        Me.flpImages.AutoScroll = True
        Me.flpImages.Location = New System.Drawing.Point(12, 313)
        Me.flpImages.Name = "flpImages"
        Me.flpImages.Size = New System.Drawing.Size(666, 180)
        Me.flpImages.TabIndex = 18
        '
        'mnuImageAction
        '
        Me.mnuImageAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteImageToolStripMenuItem, Me.PrintOnCertificateToolStripMenuItem, Me.ViewLargerImageToolStripMenuItem})
        Me.mnuImageAction.Name = "mnuImageAction"
        Me.mnuImageAction.Size = New System.Drawing.Size(166, 70)
        '
        'DeleteImageToolStripMenuItem
        '
        Me.DeleteImageToolStripMenuItem.Name = "DeleteImageToolStripMenuItem"
        Me.DeleteImageToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.DeleteImageToolStripMenuItem.Text = "Delete Image"
        '
        'PrintOnCertificateToolStripMenuItem
        '
        Me.PrintOnCertificateToolStripMenuItem.Name = "PrintOnCertificateToolStripMenuItem"
        Me.PrintOnCertificateToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.PrintOnCertificateToolStripMenuItem.Text = "Print on Certificate"
        '
        'ViewLargerImageToolStripMenuItem
        '
        Me.ViewLargerImageToolStripMenuItem.Name = "ViewLargerImageToolStripMenuItem"
        Me.ViewLargerImageToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.ViewLargerImageToolStripMenuItem.Text = "View Larger Image"
        '
        'ttImage
        '
        Me.ttImage.IsBalloon = True
        '
        'lblAddPicture
        '
        Me.lblAddPicture.AutoSize = True
        Me.lblAddPicture.BackColor = System.Drawing.Color.Transparent
        Me.lblAddPicture.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblAddPicture.Font = New System.Drawing.Font("Verdana", 8.25!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddPicture.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblAddPicture.Location = New System.Drawing.Point(12, 294)
        Me.lblAddPicture.Name = "lblAddPicture"
        Me.lblAddPicture.Size = New System.Drawing.Size(80, 13)
        Me.lblAddPicture.TabIndex = 21
        Me.lblAddPicture.Text = "Add Picture"
        Me.ttImage.SetToolTip(Me.lblAddPicture, resources.GetString("lblAddPicture.ToolTip"))
        '
        'cboClassification
        '
        Me.cboClassification.FormattingEnabled = True
        Me.cboClassification.Location = New System.Drawing.Point(143, 31)
        Me.cboClassification.MaxLength = 40
        Me.cboClassification.Name = "cboClassification"
        Me.cboClassification.Size = New System.Drawing.Size(226, 21)
        Me.cboClassification.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(50, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "Classification:"
        '
        'fHunterInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(691, 513)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAddPicture)
        Me.Controls.Add(Me.cboClassification)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtStory)
        Me.Controls.Add(Me.txtWeapon)
        Me.Controls.Add(Me.flpImages)
        Me.Controls.Add(Me.txtHarvestLocation)
        Me.Controls.Add(Me.cboSpecies)
        Me.Controls.Add(Me.dHarvestDate)
        Me.Controls.Add(Me.txtHunterName)
        Me.Controls.Add(Me.cboCategory)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "fHunterInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hunter Information"
        Me.mnuImageAction.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtHunterName As System.Windows.Forms.TextBox
    Friend WithEvents dHarvestDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboSpecies As System.Windows.Forms.ComboBox
    Friend WithEvents txtHarvestLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtWeapon As System.Windows.Forms.TextBox
    Friend WithEvents txtStory As System.Windows.Forms.TextBox
    Friend WithEvents flpImages As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuImageAction As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintOnCertificateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttImage As System.Windows.Forms.ToolTip
    Friend WithEvents ViewLargerImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboClassification As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblAddPicture As System.Windows.Forms.Label
End Class
