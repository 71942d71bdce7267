<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fCertPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fCertPrint))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbCertlayout = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnSetLogo = New System.Windows.Forms.Button
        Me.rbCustomLogo = New System.Windows.Forms.RadioButton
        Me.pbFrame = New System.Windows.Forms.PictureBox
        Me.pbImgTemplate = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboFrame = New System.Windows.Forms.ComboBox
        Me.chkInclude = New System.Windows.Forms.CheckBox
        Me.rbNone = New System.Windows.Forms.RadioButton
        Me.rbBullet = New System.Windows.Forms.RadioButton
        Me.rbBroadhead = New System.Windows.Forms.RadioButton
        Me.rbArrowhead = New System.Windows.Forms.RadioButton
        Me.rbDeerTracks = New System.Windows.Forms.RadioButton
        Me.rbRackLogo = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblScoreDetail = New System.Windows.Forms.Label
        Me.lblHunterInfo = New System.Windows.Forms.Label
        Me.lblPhoto = New System.Windows.Forms.Label
        Me.btnUDSwap = New System.Windows.Forms.Button
        Me.btnLRSwap = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnFont = New System.Windows.Forms.Button
        Me.lblFont = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnTxtcolor = New System.Windows.Forms.Button
        Me.btnBGColor = New System.Windows.Forms.Button
        Me.lblTXTColor = New System.Windows.Forms.Label
        Me.lblBGColor = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkBandCNetNonTypical = New System.Windows.Forms.CheckBox
        Me.chkBandCGrNonTypical = New System.Windows.Forms.CheckBox
        Me.chkBandCNetTypical = New System.Windows.Forms.CheckBox
        Me.chkBandCGrTypical = New System.Windows.Forms.CheckBox
        Me.chkSCINonTypical = New System.Windows.Forms.CheckBox
        Me.chkSCITypical = New System.Windows.Forms.CheckBox
        Me.chkBTR = New System.Windows.Forms.CheckBox
        Me.fDialog = New System.Windows.Forms.FontDialog
        Me.cDialog = New System.Windows.Forms.ColorDialog
        Me.pnlSideDisplay = New System.Windows.Forms.Panel
        Me.lblAdditionalContact = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.dPBox = New System.Windows.Forms.PictureBox
        Me.lblCaldario = New System.Windows.Forms.Label
        Me.dHunterInfo = New System.Windows.Forms.Label
        Me.dScoreDetail = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPDF = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnEmail = New System.Windows.Forms.Button
        Me.ofdLogo = New System.Windows.Forms.OpenFileDialog
        Me.tbCertlayout.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.pbFrame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImgTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.pnlSideDisplay.SuspendLayout()
        CType(Me.dPBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(-142, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1114, 15)
        Me.Label1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(-142, 397)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1114, 15)
        Me.Label2.TabIndex = 6
        '
        'tbCertlayout
        '
        Me.tbCertlayout.Controls.Add(Me.TabPage1)
        Me.tbCertlayout.Controls.Add(Me.TabPage2)
        Me.tbCertlayout.Controls.Add(Me.TabPage3)
        Me.tbCertlayout.Controls.Add(Me.TabPage4)
        Me.tbCertlayout.Location = New System.Drawing.Point(12, 19)
        Me.tbCertlayout.Name = "tbCertlayout"
        Me.tbCertlayout.SelectedIndex = 0
        Me.tbCertlayout.Size = New System.Drawing.Size(414, 346)
        Me.tbCertlayout.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.btnSetLogo)
        Me.TabPage1.Controls.Add(Me.rbCustomLogo)
        Me.TabPage1.Controls.Add(Me.pbFrame)
        Me.TabPage1.Controls.Add(Me.pbImgTemplate)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.cboFrame)
        Me.TabPage1.Controls.Add(Me.chkInclude)
        Me.TabPage1.Controls.Add(Me.rbNone)
        Me.TabPage1.Controls.Add(Me.rbBullet)
        Me.TabPage1.Controls.Add(Me.rbBroadhead)
        Me.TabPage1.Controls.Add(Me.rbArrowhead)
        Me.TabPage1.Controls.Add(Me.rbDeerTracks)
        Me.TabPage1.Controls.Add(Me.rbRackLogo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(406, 320)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Template"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnSetLogo
        '
        Me.btnSetLogo.Location = New System.Drawing.Point(125, 133)
        Me.btnSetLogo.Name = "btnSetLogo"
        Me.btnSetLogo.Size = New System.Drawing.Size(48, 23)
        Me.btnSetLogo.TabIndex = 12
        Me.btnSetLogo.Text = "Set"
        Me.btnSetLogo.UseVisualStyleBackColor = True
        '
        'rbCustomLogo
        '
        Me.rbCustomLogo.AutoSize = True
        Me.rbCustomLogo.BackColor = System.Drawing.Color.Transparent
        Me.rbCustomLogo.Location = New System.Drawing.Point(19, 133)
        Me.rbCustomLogo.Name = "rbCustomLogo"
        Me.rbCustomLogo.Size = New System.Drawing.Size(100, 17)
        Me.rbCustomLogo.TabIndex = 11
        Me.rbCustomLogo.Text = "Custom Logo"
        Me.rbCustomLogo.UseVisualStyleBackColor = False
        '
        'pbFrame
        '
        Me.pbFrame.BackColor = System.Drawing.Color.White
        Me.pbFrame.Location = New System.Drawing.Point(166, 239)
        Me.pbFrame.Name = "pbFrame"
        Me.pbFrame.Size = New System.Drawing.Size(110, 59)
        Me.pbFrame.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFrame.TabIndex = 10
        Me.pbFrame.TabStop = False
        '
        'pbImgTemplate
        '
        Me.pbImgTemplate.BackColor = System.Drawing.Color.Transparent
        Me.pbImgTemplate.Location = New System.Drawing.Point(196, 19)
        Me.pbImgTemplate.Name = "pbImgTemplate"
        Me.pbImgTemplate.Size = New System.Drawing.Size(147, 147)
        Me.pbImgTemplate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbImgTemplate.TabIndex = 9
        Me.pbImgTemplate.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(19, 229)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Picture Frame"
        '
        'cboFrame
        '
        Me.cboFrame.FormattingEnabled = True
        Me.cboFrame.Items.AddRange(New Object() {"None", "Frame 1", "Frame 2", "Frame 3", "Frame 4", "Frame 5", "Frame 6", "Frame 7"})
        Me.cboFrame.Location = New System.Drawing.Point(19, 248)
        Me.cboFrame.Name = "cboFrame"
        Me.cboFrame.Size = New System.Drawing.Size(121, 21)
        Me.cboFrame.TabIndex = 7
        Me.cboFrame.Text = "Frame 1"
        '
        'chkInclude
        '
        Me.chkInclude.AutoSize = True
        Me.chkInclude.BackColor = System.Drawing.Color.Transparent
        Me.chkInclude.Location = New System.Drawing.Point(19, 187)
        Me.chkInclude.Name = "chkInclude"
        Me.chkInclude.Size = New System.Drawing.Size(247, 17)
        Me.chkInclude.TabIndex = 6
        Me.chkInclude.Text = "Include Additional Contact Information"
        Me.chkInclude.UseVisualStyleBackColor = False
        '
        'rbNone
        '
        Me.rbNone.AutoSize = True
        Me.rbNone.BackColor = System.Drawing.Color.Transparent
        Me.rbNone.Location = New System.Drawing.Point(19, 154)
        Me.rbNone.Name = "rbNone"
        Me.rbNone.Size = New System.Drawing.Size(54, 17)
        Me.rbNone.TabIndex = 5
        Me.rbNone.Text = "None"
        Me.rbNone.UseVisualStyleBackColor = False
        '
        'rbBullet
        '
        Me.rbBullet.AutoSize = True
        Me.rbBullet.BackColor = System.Drawing.Color.Transparent
        Me.rbBullet.Location = New System.Drawing.Point(19, 111)
        Me.rbBullet.Name = "rbBullet"
        Me.rbBullet.Size = New System.Drawing.Size(63, 17)
        Me.rbBullet.TabIndex = 4
        Me.rbBullet.Text = "Bullets"
        Me.rbBullet.UseVisualStyleBackColor = False
        '
        'rbBroadhead
        '
        Me.rbBroadhead.AutoSize = True
        Me.rbBroadhead.BackColor = System.Drawing.Color.Transparent
        Me.rbBroadhead.Location = New System.Drawing.Point(19, 88)
        Me.rbBroadhead.Name = "rbBroadhead"
        Me.rbBroadhead.Size = New System.Drawing.Size(87, 17)
        Me.rbBroadhead.TabIndex = 3
        Me.rbBroadhead.Text = "Broadhead"
        Me.rbBroadhead.UseVisualStyleBackColor = False
        '
        'rbArrowhead
        '
        Me.rbArrowhead.AutoSize = True
        Me.rbArrowhead.BackColor = System.Drawing.Color.Transparent
        Me.rbArrowhead.Location = New System.Drawing.Point(19, 65)
        Me.rbArrowhead.Name = "rbArrowhead"
        Me.rbArrowhead.Size = New System.Drawing.Size(87, 17)
        Me.rbArrowhead.TabIndex = 2
        Me.rbArrowhead.Text = "Arrowhead"
        Me.rbArrowhead.UseVisualStyleBackColor = False
        '
        'rbDeerTracks
        '
        Me.rbDeerTracks.AutoSize = True
        Me.rbDeerTracks.BackColor = System.Drawing.Color.Transparent
        Me.rbDeerTracks.Location = New System.Drawing.Point(19, 42)
        Me.rbDeerTracks.Name = "rbDeerTracks"
        Me.rbDeerTracks.Size = New System.Drawing.Size(95, 17)
        Me.rbDeerTracks.TabIndex = 1
        Me.rbDeerTracks.Text = "Deer Tracks"
        Me.rbDeerTracks.UseVisualStyleBackColor = False
        '
        'rbRackLogo
        '
        Me.rbRackLogo.AutoSize = True
        Me.rbRackLogo.BackColor = System.Drawing.Color.Transparent
        Me.rbRackLogo.Checked = True
        Me.rbRackLogo.Location = New System.Drawing.Point(19, 19)
        Me.rbRackLogo.Name = "rbRackLogo"
        Me.rbRackLogo.Size = New System.Drawing.Size(117, 17)
        Me.rbRackLogo.TabIndex = 0
        Me.rbRackLogo.TabStop = True
        Me.rbRackLogo.Text = "Caldario Logo"
        Me.rbRackLogo.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.lblScoreDetail)
        Me.TabPage2.Controls.Add(Me.lblHunterInfo)
        Me.TabPage2.Controls.Add(Me.lblPhoto)
        Me.TabPage2.Controls.Add(Me.btnUDSwap)
        Me.TabPage2.Controls.Add(Me.btnLRSwap)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(406, 320)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Layout"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblScoreDetail
        '
        Me.lblScoreDetail.AutoSize = True
        Me.lblScoreDetail.BackColor = System.Drawing.Color.Transparent
        Me.lblScoreDetail.Location = New System.Drawing.Point(52, 38)
        Me.lblScoreDetail.Name = "lblScoreDetail"
        Me.lblScoreDetail.Size = New System.Drawing.Size(77, 13)
        Me.lblScoreDetail.TabIndex = 4
        Me.lblScoreDetail.Text = "Score Detail"
        '
        'lblHunterInfo
        '
        Me.lblHunterInfo.AutoSize = True
        Me.lblHunterInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblHunterInfo.Location = New System.Drawing.Point(258, 186)
        Me.lblHunterInfo.Name = "lblHunterInfo"
        Me.lblHunterInfo.Size = New System.Drawing.Size(120, 13)
        Me.lblHunterInfo.TabIndex = 3
        Me.lblHunterInfo.Text = "Hunter  Information"
        '
        'lblPhoto
        '
        Me.lblPhoto.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPhoto.Location = New System.Drawing.Point(240, 38)
        Me.lblPhoto.Name = "lblPhoto"
        Me.lblPhoto.Size = New System.Drawing.Size(147, 85)
        Me.lblPhoto.TabIndex = 2
        Me.lblPhoto.Text = "[ PHOTO ]"
        Me.lblPhoto.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUDSwap
        '
        Me.btnUDSwap.BackColor = System.Drawing.Color.Transparent
        Me.btnUDSwap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUDSwap.Image = CType(resources.GetObject("btnUDSwap.Image"), System.Drawing.Image)
        Me.btnUDSwap.Location = New System.Drawing.Point(281, 135)
        Me.btnUDSwap.Name = "btnUDSwap"
        Me.btnUDSwap.Size = New System.Drawing.Size(62, 39)
        Me.btnUDSwap.TabIndex = 1
        Me.btnUDSwap.UseVisualStyleBackColor = False
        '
        'btnLRSwap
        '
        Me.btnLRSwap.BackColor = System.Drawing.Color.Transparent
        Me.btnLRSwap.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLRSwap.Image = CType(resources.GetObject("btnLRSwap.Image"), System.Drawing.Image)
        Me.btnLRSwap.Location = New System.Drawing.Point(183, 101)
        Me.btnLRSwap.Name = "btnLRSwap"
        Me.btnLRSwap.Size = New System.Drawing.Size(41, 57)
        Me.btnLRSwap.TabIndex = 0
        Me.btnLRSwap.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.btnFont)
        Me.TabPage3.Controls.Add(Me.lblFont)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.btnTxtcolor)
        Me.TabPage3.Controls.Add(Me.btnBGColor)
        Me.TabPage3.Controls.Add(Me.lblTXTColor)
        Me.TabPage3.Controls.Add(Me.lblBGColor)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(406, 320)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Fonts/Colors"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(42, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(316, 86)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Certain fonts may not usable. If a font is selected that is not usable, the syste" & _
            "m will revert back to the default font. Font sizes over 10 or 12 may cause issues" & _
            " with the certificate layout."
        '
        'btnFont
        '
        Me.btnFont.Location = New System.Drawing.Point(5, 82)
        Me.btnFont.Name = "btnFont"
        Me.btnFont.Size = New System.Drawing.Size(48, 23)
        Me.btnFont.TabIndex = 8
        Me.btnFont.Text = "Set"
        Me.btnFont.UseVisualStyleBackColor = True
        '
        'lblFont
        '
        Me.lblFont.AutoSize = True
        Me.lblFont.BackColor = System.Drawing.Color.Transparent
        Me.lblFont.Location = New System.Drawing.Point(106, 87)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(0, 13)
        Me.lblFont.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(59, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Font"
        '
        'btnTxtcolor
        '
        Me.btnTxtcolor.Location = New System.Drawing.Point(5, 51)
        Me.btnTxtcolor.Name = "btnTxtcolor"
        Me.btnTxtcolor.Size = New System.Drawing.Size(48, 23)
        Me.btnTxtcolor.TabIndex = 5
        Me.btnTxtcolor.Text = "Set"
        Me.btnTxtcolor.UseVisualStyleBackColor = True
        '
        'btnBGColor
        '
        Me.btnBGColor.Location = New System.Drawing.Point(5, 19)
        Me.btnBGColor.Name = "btnBGColor"
        Me.btnBGColor.Size = New System.Drawing.Size(48, 23)
        Me.btnBGColor.TabIndex = 4
        Me.btnBGColor.Text = "Set"
        Me.btnBGColor.UseVisualStyleBackColor = True
        '
        'lblTXTColor
        '
        Me.lblTXTColor.AutoSize = True
        Me.lblTXTColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTXTColor.Location = New System.Drawing.Point(132, 56)
        Me.lblTXTColor.Name = "lblTXTColor"
        Me.lblTXTColor.Size = New System.Drawing.Size(49, 15)
        Me.lblTXTColor.TabIndex = 3
        Me.lblTXTColor.Text = "          "
        '
        'lblBGColor
        '
        Me.lblBGColor.AutoSize = True
        Me.lblBGColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBGColor.Location = New System.Drawing.Point(176, 25)
        Me.lblBGColor.Name = "lblBGColor"
        Me.lblBGColor.Size = New System.Drawing.Size(49, 15)
        Me.lblBGColor.TabIndex = 2
        Me.lblBGColor.Text = "          "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(59, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Text Color"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(59, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Background Color"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label9)
        Me.TabPage4.Controls.Add(Me.chkBandCNetNonTypical)
        Me.TabPage4.Controls.Add(Me.chkBandCGrNonTypical)
        Me.TabPage4.Controls.Add(Me.chkBandCNetTypical)
        Me.TabPage4.Controls.Add(Me.chkBandCGrTypical)
        Me.TabPage4.Controls.Add(Me.chkSCINonTypical)
        Me.TabPage4.Controls.Add(Me.chkSCITypical)
        Me.TabPage4.Controls.Add(Me.chkBTR)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(406, 320)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Scores"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(43, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(257, 13)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "Select the scores to show on the certificate."
        '
        'chkBandCNetNonTypical
        '
        Me.chkBandCNetNonTypical.AutoSize = True
        Me.chkBandCNetNonTypical.Location = New System.Drawing.Point(99, 201)
        Me.chkBandCNetNonTypical.Name = "chkBandCNetNonTypical"
        Me.chkBandCNetNonTypical.Size = New System.Drawing.Size(152, 17)
        Me.chkBandCNetNonTypical.TabIndex = 6
        Me.chkBandCNetNonTypical.Text = "B & C Net Non Typical"
        Me.chkBandCNetNonTypical.UseMnemonic = False
        Me.chkBandCNetNonTypical.UseVisualStyleBackColor = True
        '
        'chkBandCGrNonTypical
        '
        Me.chkBandCGrNonTypical.AutoSize = True
        Me.chkBandCGrNonTypical.Location = New System.Drawing.Point(99, 178)
        Me.chkBandCGrNonTypical.Name = "chkBandCGrNonTypical"
        Me.chkBandCGrNonTypical.Size = New System.Drawing.Size(166, 17)
        Me.chkBandCGrNonTypical.TabIndex = 5
        Me.chkBandCGrNonTypical.Text = "B & C Gross Non Typical"
        Me.chkBandCGrNonTypical.UseMnemonic = False
        Me.chkBandCGrNonTypical.UseVisualStyleBackColor = True
        '
        'chkBandCNetTypical
        '
        Me.chkBandCNetTypical.AutoSize = True
        Me.chkBandCNetTypical.Location = New System.Drawing.Point(99, 155)
        Me.chkBandCNetTypical.Name = "chkBandCNetTypical"
        Me.chkBandCNetTypical.Size = New System.Drawing.Size(126, 17)
        Me.chkBandCNetTypical.TabIndex = 4
        Me.chkBandCNetTypical.Text = "B & C Net Typical"
        Me.chkBandCNetTypical.UseMnemonic = False
        Me.chkBandCNetTypical.UseVisualStyleBackColor = True
        '
        'chkBandCGrTypical
        '
        Me.chkBandCGrTypical.AutoSize = True
        Me.chkBandCGrTypical.Location = New System.Drawing.Point(99, 132)
        Me.chkBandCGrTypical.Name = "chkBandCGrTypical"
        Me.chkBandCGrTypical.Size = New System.Drawing.Size(140, 17)
        Me.chkBandCGrTypical.TabIndex = 3
        Me.chkBandCGrTypical.Text = "B & C Gross Typical"
        Me.chkBandCGrTypical.UseMnemonic = False
        Me.chkBandCGrTypical.UseVisualStyleBackColor = True
        '
        'chkSCINonTypical
        '
        Me.chkSCINonTypical.AutoSize = True
        Me.chkSCINonTypical.Location = New System.Drawing.Point(99, 109)
        Me.chkSCINonTypical.Name = "chkSCINonTypical"
        Me.chkSCINonTypical.Size = New System.Drawing.Size(118, 17)
        Me.chkSCINonTypical.TabIndex = 2
        Me.chkSCINonTypical.Text = "SCI Non Typical"
        Me.chkSCINonTypical.UseVisualStyleBackColor = True
        '
        'chkSCITypical
        '
        Me.chkSCITypical.AutoSize = True
        Me.chkSCITypical.Location = New System.Drawing.Point(99, 86)
        Me.chkSCITypical.Name = "chkSCITypical"
        Me.chkSCITypical.Size = New System.Drawing.Size(92, 17)
        Me.chkSCITypical.TabIndex = 1
        Me.chkSCITypical.Text = "SCI Typical"
        Me.chkSCITypical.UseVisualStyleBackColor = True
        '
        'chkBTR
        '
        Me.chkBTR.AutoSize = True
        Me.chkBTR.Location = New System.Drawing.Point(99, 63)
        Me.chkBTR.Name = "chkBTR"
        Me.chkBTR.Size = New System.Drawing.Size(100, 17)
        Me.chkBTR.TabIndex = 0
        Me.chkBTR.Text = "Buckmasters"
        Me.chkBTR.UseVisualStyleBackColor = True
        '
        'pnlSideDisplay
        '
        Me.pnlSideDisplay.BackColor = System.Drawing.Color.White
        Me.pnlSideDisplay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSideDisplay.Controls.Add(Me.lblAdditionalContact)
        Me.pnlSideDisplay.Controls.Add(Me.Label7)
        Me.pnlSideDisplay.Controls.Add(Me.dPBox)
        Me.pnlSideDisplay.Controls.Add(Me.lblCaldario)
        Me.pnlSideDisplay.Controls.Add(Me.dHunterInfo)
        Me.pnlSideDisplay.Controls.Add(Me.dScoreDetail)
        Me.pnlSideDisplay.Location = New System.Drawing.Point(448, 41)
        Me.pnlSideDisplay.Name = "pnlSideDisplay"
        Me.pnlSideDisplay.Size = New System.Drawing.Size(446, 320)
        Me.pnlSideDisplay.TabIndex = 8
        '
        'lblAdditionalContact
        '
        Me.lblAdditionalContact.BackColor = System.Drawing.Color.Transparent
        Me.lblAdditionalContact.Font = New System.Drawing.Font("Verdana", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdditionalContact.Location = New System.Drawing.Point(48, 284)
        Me.lblAdditionalContact.Name = "lblAdditionalContact"
        Me.lblAdditionalContact.Size = New System.Drawing.Size(371, 20)
        Me.lblAdditionalContact.TabIndex = 10
        Me.lblAdditionalContact.Text = resources.GetString("lblAdditionalContact.Text")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(81, 276)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(322, 8)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Phone: 555-555-0100   Email: info@trophycert.example   Online: http://www.trophycert.example"
        '
        'dPBox
        '
        Me.dPBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.dPBox.Location = New System.Drawing.Point(32, 53)
        Me.dPBox.Name = "dPBox"
        Me.dPBox.Size = New System.Drawing.Size(152, 96)
        Me.dPBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.dPBox.TabIndex = 8
        Me.dPBox.TabStop = False
        '
        'lblCaldario
        '
        Me.lblCaldario.BackColor = System.Drawing.Color.Transparent
        Me.lblCaldario.Location = New System.Drawing.Point(3, 14)
        Me.lblCaldario.Name = "lblCaldario"
        Me.lblCaldario.Size = New System.Drawing.Size(400, 36)
        Me.lblCaldario.TabIndex = 7
        Me.lblCaldario.Text = "Caldario"
        Me.lblCaldario.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dHunterInfo
        '
        Me.dHunterInfo.AutoSize = True
        Me.dHunterInfo.BackColor = System.Drawing.Color.Transparent
        Me.dHunterInfo.Location = New System.Drawing.Point(47, 165)
        Me.dHunterInfo.Name = "dHunterInfo"
        Me.dHunterInfo.Size = New System.Drawing.Size(120, 13)
        Me.dHunterInfo.TabIndex = 6
        Me.dHunterInfo.Text = "Hunter  Information"
        '
        'dScoreDetail
        '
        Me.dScoreDetail.AutoSize = True
        Me.dScoreDetail.BackColor = System.Drawing.Color.Transparent
        Me.dScoreDetail.Location = New System.Drawing.Point(273, 50)
        Me.dScoreDetail.Name = "dScoreDetail"
        Me.dScoreDetail.Size = New System.Drawing.Size(77, 13)
        Me.dScoreDetail.TabIndex = 5
        Me.dScoreDetail.Text = "Score Detail"
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Location = New System.Drawing.Point(510, 367)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(85, 27)
        Me.btnPrint.TabIndex = 9
        Me.btnPrint.Text = "Generate"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnPDF
        '
        Me.btnPDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnPDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPDF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPDF.Location = New System.Drawing.Point(601, 367)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(85, 27)
        Me.btnPDF.TabIndex = 10
        Me.btnPDF.Text = "PDF"
        Me.btnPDF.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(808, 367)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 27)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnEmail
        '
        Me.btnEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnEmail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEmail.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEmail.Location = New System.Drawing.Point(692, 367)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(110, 27)
        Me.btnEmail.TabIndex = 12
        Me.btnEmail.Text = "Send as Email"
        Me.btnEmail.UseVisualStyleBackColor = False
        '
        'ofdLogo
        '
        Me.ofdLogo.Filter = "JPG File|*.jpg|GIF File|*.gif|PNG File|*.png|BMP File|*.bmp"
        '
        'fCertPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(905, 413)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnEmail)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnPDF)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.pnlSideDisplay)
        Me.Controls.Add(Me.tbCertlayout)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fCertPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Certificate Design"
        Me.tbCertlayout.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.pbFrame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImgTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.pnlSideDisplay.ResumeLayout(False)
        Me.pnlSideDisplay.PerformLayout()
        CType(Me.dPBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbCertlayout As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTXTColor As System.Windows.Forms.Label
    Friend WithEvents lblBGColor As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents fDialog As System.Windows.Forms.FontDialog
    Friend WithEvents cDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents btnTxtcolor As System.Windows.Forms.Button
    Friend WithEvents btnBGColor As System.Windows.Forms.Button
    Friend WithEvents btnFont As System.Windows.Forms.Button
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents rbNone As System.Windows.Forms.RadioButton
    Friend WithEvents rbBullet As System.Windows.Forms.RadioButton
    Friend WithEvents rbBroadhead As System.Windows.Forms.RadioButton
    Friend WithEvents rbArrowhead As System.Windows.Forms.RadioButton
    Friend WithEvents rbDeerTracks As System.Windows.Forms.RadioButton
    Friend WithEvents rbRackLogo As System.Windows.Forms.RadioButton
    Friend WithEvents chkInclude As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboFrame As System.Windows.Forms.ComboBox
    Friend WithEvents pbImgTemplate As System.Windows.Forms.PictureBox
    Friend WithEvents pbFrame As System.Windows.Forms.PictureBox
    Friend WithEvents lblPhoto As System.Windows.Forms.Label
    Friend WithEvents btnUDSwap As System.Windows.Forms.Button
    Friend WithEvents btnLRSwap As System.Windows.Forms.Button
    Friend WithEvents lblScoreDetail As System.Windows.Forms.Label
    Friend WithEvents lblHunterInfo As System.Windows.Forms.Label
    Friend WithEvents pnlSideDisplay As System.Windows.Forms.Panel
    Friend WithEvents lblCaldario As System.Windows.Forms.Label
    Friend WithEvents dHunterInfo As System.Windows.Forms.Label
    Friend WithEvents dScoreDetail As System.Windows.Forms.Label
    Friend WithEvents dPBox As System.Windows.Forms.PictureBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents lblAdditionalContact As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnPDF As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnEmail As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbCustomLogo As System.Windows.Forms.RadioButton
    Friend WithEvents btnSetLogo As System.Windows.Forms.Button
    Friend WithEvents ofdLogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkBandCNetNonTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBandCGrNonTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBandCNetTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBandCGrTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkSCINonTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkSCITypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBTR As System.Windows.Forms.CheckBox
End Class
