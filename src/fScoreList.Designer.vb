<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fScoreList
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnContinue = New System.Windows.Forms.Button
        Me.btnPDF = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstCategory = New System.Windows.Forms.ListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboSpecies = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboDateCompare = New System.Windows.Forms.ComboBox
        Me.dDate1 = New System.Windows.Forms.MaskedTextBox
        Me.dDate2 = New System.Windows.Forms.MaskedTextBox
        Me.lblAnd = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTop = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboScoreOrder = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkBTR = New System.Windows.Forms.CheckBox
        Me.chkBTRS = New System.Windows.Forms.CheckBox
        Me.chkSCITypical = New System.Windows.Forms.CheckBox
        Me.chkSCINonTypical = New System.Windows.Forms.CheckBox
        Me.chkBCGrTypical = New System.Windows.Forms.CheckBox
        Me.chkBCNetTypical = New System.Windows.Forms.CheckBox
        Me.chkBCGrNonTypical = New System.Windows.Forms.CheckBox
        Me.chkBCNetNonTypical = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(-199, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1114, 15)
        Me.Label1.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(-148, 376)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1114, 15)
        Me.Label2.TabIndex = 6
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(475, 93)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(107, 27)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'btnContinue
        '
        Me.btnContinue.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnContinue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnContinue.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnContinue.Location = New System.Drawing.Point(475, 26)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(107, 27)
        Me.btnContinue.TabIndex = 15
        Me.btnContinue.Text = "Continue"
        Me.btnContinue.UseVisualStyleBackColor = False
        '
        'btnPDF
        '
        Me.btnPDF.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnPDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPDF.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPDF.Location = New System.Drawing.Point(475, 60)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(107, 27)
        Me.btnPDF.TabIndex = 16
        Me.btnPDF.Text = "PDF"
        Me.btnPDF.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(98, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Category"
        '
        'lstCategory
        '
        Me.lstCategory.FormattingEnabled = True
        Me.lstCategory.Location = New System.Drawing.Point(173, 26)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstCategory.Size = New System.Drawing.Size(152, 95)
        Me.lstCategory.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(107, 145)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Species"
        '
        'cboSpecies
        '
        Me.cboSpecies.FormattingEnabled = True
        Me.cboSpecies.Location = New System.Drawing.Point(173, 137)
        Me.cboSpecies.Name = "cboSpecies"
        Me.cboSpecies.Size = New System.Drawing.Size(152, 21)
        Me.cboSpecies.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(80, 182)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Date Scored"
        '
        'cboDateCompare
        '
        Me.cboDateCompare.FormattingEnabled = True
        Me.cboDateCompare.Items.AddRange(New Object() {"Equal To", "Between"})
        Me.cboDateCompare.Location = New System.Drawing.Point(173, 173)
        Me.cboDateCompare.Name = "cboDateCompare"
        Me.cboDateCompare.Size = New System.Drawing.Size(121, 21)
        Me.cboDateCompare.TabIndex = 22
        Me.cboDateCompare.Text = "Between"
        '
        'dDate1
        '
        Me.dDate1.Location = New System.Drawing.Point(300, 174)
        Me.dDate1.Mask = "00/00/0000"
        Me.dDate1.Name = "dDate1"
        Me.dDate1.Size = New System.Drawing.Size(85, 21)
        Me.dDate1.TabIndex = 23
        Me.dDate1.ValidatingType = GetType(Date)
        '
        'dDate2
        '
        Me.dDate2.Location = New System.Drawing.Point(431, 174)
        Me.dDate2.Mask = "00/00/0000"
        Me.dDate2.Name = "dDate2"
        Me.dDate2.Size = New System.Drawing.Size(85, 21)
        Me.dDate2.TabIndex = 24
        Me.dDate2.ValidatingType = GetType(Date)
        '
        'lblAnd
        '
        Me.lblAnd.AutoSize = True
        Me.lblAnd.Location = New System.Drawing.Point(396, 182)
        Me.lblAnd.Name = "lblAnd"
        Me.lblAnd.Size = New System.Drawing.Size(28, 13)
        Me.lblAnd.TabIndex = 25
        Me.lblAnd.Text = "and"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(130, 211)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Top"
        '
        'txtTop
        '
        Me.txtTop.Location = New System.Drawing.Point(173, 208)
        Me.txtTop.Name = "txtTop"
        Me.txtTop.Size = New System.Drawing.Size(49, 21)
        Me.txtTop.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(228, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Records"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(170, 232)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(214, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Note: Leave blank to list all records."
        '
        'cboScoreOrder
        '
        Me.cboScoreOrder.FormattingEnabled = True
        Me.cboScoreOrder.Items.AddRange(New Object() {"BTR", "BTR w/Spread", "SCI Typical", "SCI Non Typical", "B & C GR Typical", "B & C Net Typical", "B & C GR Non Typical", "B & C Net Non Typical"})
        Me.cboScoreOrder.Location = New System.Drawing.Point(173, 265)
        Me.cboScoreOrder.Name = "cboScoreOrder"
        Me.cboScoreOrder.Size = New System.Drawing.Size(152, 21)
        Me.cboScoreOrder.TabIndex = 30
        Me.cboScoreOrder.Text = "BTR"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 273)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(135, 13)
        Me.Label9.TabIndex = 31
        Me.Label9.Text = "Order by which score?"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(23, 311)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(260, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Select additional scores to list on the report."
        '
        'chkBTR
        '
        Me.chkBTR.AutoSize = True
        Me.chkBTR.Location = New System.Drawing.Point(26, 328)
        Me.chkBTR.Name = "chkBTR"
        Me.chkBTR.Size = New System.Drawing.Size(49, 17)
        Me.chkBTR.TabIndex = 33
        Me.chkBTR.Text = "BTR"
        Me.chkBTR.UseVisualStyleBackColor = True
        '
        'chkBTRS
        '
        Me.chkBTRS.AutoSize = True
        Me.chkBTRS.Location = New System.Drawing.Point(155, 328)
        Me.chkBTRS.Name = "chkBTRS"
        Me.chkBTRS.Size = New System.Drawing.Size(108, 17)
        Me.chkBTRS.TabIndex = 34
        Me.chkBTRS.Text = "BTR w/Spread"
        Me.chkBTRS.UseVisualStyleBackColor = True
        '
        'chkSCITypical
        '
        Me.chkSCITypical.AutoSize = True
        Me.chkSCITypical.Location = New System.Drawing.Point(287, 328)
        Me.chkSCITypical.Name = "chkSCITypical"
        Me.chkSCITypical.Size = New System.Drawing.Size(92, 17)
        Me.chkSCITypical.TabIndex = 35
        Me.chkSCITypical.Text = "SCI Typical"
        Me.chkSCITypical.UseVisualStyleBackColor = True
        '
        'chkSCINonTypical
        '
        Me.chkSCINonTypical.AutoSize = True
        Me.chkSCINonTypical.Location = New System.Drawing.Point(441, 328)
        Me.chkSCINonTypical.Name = "chkSCINonTypical"
        Me.chkSCINonTypical.Size = New System.Drawing.Size(118, 17)
        Me.chkSCINonTypical.TabIndex = 36
        Me.chkSCINonTypical.Text = "SCI Non Typical"
        Me.chkSCINonTypical.UseVisualStyleBackColor = True
        '
        'chkBCGrTypical
        '
        Me.chkBCGrTypical.AutoSize = True
        Me.chkBCGrTypical.Location = New System.Drawing.Point(26, 351)
        Me.chkBCGrTypical.Name = "chkBCGrTypical"
        Me.chkBCGrTypical.Size = New System.Drawing.Size(124, 17)
        Me.chkBCGrTypical.TabIndex = 37
        Me.chkBCGrTypical.Text = "B & C GR Typical"
        Me.chkBCGrTypical.UseMnemonic = False
        Me.chkBCGrTypical.UseVisualStyleBackColor = True
        '
        'chkBCNetTypical
        '
        Me.chkBCNetTypical.AutoSize = True
        Me.chkBCNetTypical.Location = New System.Drawing.Point(155, 351)
        Me.chkBCNetTypical.Name = "chkBCNetTypical"
        Me.chkBCNetTypical.Size = New System.Drawing.Size(126, 17)
        Me.chkBCNetTypical.TabIndex = 38
        Me.chkBCNetTypical.Text = "B & C Net Typical"
        Me.chkBCNetTypical.UseMnemonic = False
        Me.chkBCNetTypical.UseVisualStyleBackColor = True
        '
        'chkBCGrNonTypical
        '
        Me.chkBCGrNonTypical.AutoSize = True
        Me.chkBCGrNonTypical.Location = New System.Drawing.Point(287, 351)
        Me.chkBCGrNonTypical.Name = "chkBCGrNonTypical"
        Me.chkBCGrNonTypical.Size = New System.Drawing.Size(150, 17)
        Me.chkBCGrNonTypical.TabIndex = 39
        Me.chkBCGrNonTypical.Text = "B & C GR Non Typical"
        Me.chkBCGrNonTypical.UseMnemonic = False
        Me.chkBCGrNonTypical.UseVisualStyleBackColor = True
        '
        'chkBCNetNonTypical
        '
        Me.chkBCNetNonTypical.AutoSize = True
        Me.chkBCNetNonTypical.Location = New System.Drawing.Point(441, 351)
        Me.chkBCNetNonTypical.Name = "chkBCNetNonTypical"
        Me.chkBCNetNonTypical.Size = New System.Drawing.Size(152, 17)
        Me.chkBCNetNonTypical.TabIndex = 40
        Me.chkBCNetNonTypical.Text = "B & C Net Non Typical"
        Me.chkBCNetNonTypical.UseMnemonic = False
        Me.chkBCNetNonTypical.UseVisualStyleBackColor = True
        '
        'fScoreList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(607, 392)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkBCNetNonTypical)
        Me.Controls.Add(Me.chkBCGrNonTypical)
        Me.Controls.Add(Me.chkBCNetTypical)
        Me.Controls.Add(Me.chkBCGrTypical)
        Me.Controls.Add(Me.chkSCINonTypical)
        Me.Controls.Add(Me.chkSCITypical)
        Me.Controls.Add(Me.chkBTRS)
        Me.Controls.Add(Me.chkBTR)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboScoreOrder)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTop)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblAnd)
        Me.Controls.Add(Me.dDate2)
        Me.Controls.Add(Me.dDate1)
        Me.Controls.Add(Me.cboDateCompare)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboSpecies)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstCategory)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnPDF)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fScoreList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Score List Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnContinue As System.Windows.Forms.Button
    Friend WithEvents btnPDF As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lstCategory As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboSpecies As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboDateCompare As System.Windows.Forms.ComboBox
    Friend WithEvents dDate1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents dDate2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblAnd As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTop As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cboScoreOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkBTR As System.Windows.Forms.CheckBox
    Friend WithEvents chkBTRS As System.Windows.Forms.CheckBox
    Friend WithEvents chkSCITypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkSCINonTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBCGrTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBCNetTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBCGrNonTypical As System.Windows.Forms.CheckBox
    Friend WithEvents chkBCNetNonTypical As System.Windows.Forms.CheckBox
End Class
