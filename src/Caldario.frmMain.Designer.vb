<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnReadScore = New System.Windows.Forms.Button
        Me.spltr = New System.Windows.Forms.SplitContainer
        Me.lblSpreadDiff = New System.Windows.Forms.Label
        Me.lblRSpreadValue = New System.Windows.Forms.Label
        Me.lblRSpread = New System.Windows.Forms.Label
        Me.lblLSpreadValue = New System.Windows.Forms.Label
        Me.lblLSpread = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblScore9Value = New System.Windows.Forms.Label
        Me.lblScore8Value = New System.Windows.Forms.Label
        Me.lblScore7Value = New System.Windows.Forms.Label
        Me.lblScore6Value = New System.Windows.Forms.Label
        Me.lblScore5Value = New System.Windows.Forms.Label
        Me.lblScore4Value = New System.Windows.Forms.Label
        Me.lblScore3Value = New System.Windows.Forms.Label
        Me.lblScore2Value = New System.Windows.Forms.Label
        Me.lblScore1Value = New System.Windows.Forms.Label
        Me.lblScore9Hdr = New System.Windows.Forms.Label
        Me.lblScore8Hdr = New System.Windows.Forms.Label
        Me.lblScore7Hdr = New System.Windows.Forms.Label
        Me.lblScore6Hdr = New System.Windows.Forms.Label
        Me.lblScore5Hdr = New System.Windows.Forms.Label
        Me.lblScore4Hdr = New System.Windows.Forms.Label
        Me.lblScore3Hdr = New System.Windows.Forms.Label
        Me.lblScore2Hdr = New System.Windows.Forms.Label
        Me.lblScore1Hdr = New System.Windows.Forms.Label
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnScoreList = New System.Windows.Forms.Button
        Me.btnLookup = New System.Windows.Forms.Button
        Me.btnEditLists = New System.Windows.Forms.Button
        Me.btnDatabases = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnSetup = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.lblPercentages = New System.Windows.Forms.Label
        Me.lblPercentageValues1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblHunterName = New System.Windows.Forms.Label
        Me.lblHarvestDate = New System.Windows.Forms.Label
        Me.lblWeaponUsed = New System.Windows.Forms.Label
        Me.lblLocation = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblPercentageValues2 = New System.Windows.Forms.Label
        Me.lblMoreInfo = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.llWeb = New System.Windows.Forms.LinkLabel
        Me.Label16 = New System.Windows.Forms.Label
        Me.llEmail = New System.Windows.Forms.LinkLabel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.pboxLogo = New System.Windows.Forms.PictureBox
        Me.lblSpecies = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblCurrent = New System.Windows.Forms.Label
        Me.RackHelp = New System.Windows.Forms.HelpProvider
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.spltr.Panel1.SuspendLayout()
        Me.spltr.Panel2.SuspendLayout()
        Me.spltr.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnReadScore
        '
        Me.btnReadScore.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnReadScore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnReadScore.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.btnReadScore.FlatAppearance.BorderSize = 0
        Me.btnReadScore.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnReadScore.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnReadScore.Location = New System.Drawing.Point(19, 208)
        Me.btnReadScore.Name = "btnReadScore"
        Me.btnReadScore.Size = New System.Drawing.Size(118, 27)
        Me.btnReadScore.TabIndex = 0
        Me.btnReadScore.Text = "Read New Score"
        Me.btnReadScore.UseVisualStyleBackColor = False
        '
        'spltr
        '
        Me.spltr.BackColor = System.Drawing.Color.Transparent
        Me.spltr.Location = New System.Drawing.Point(142, 158)
        Me.spltr.Name = "spltr"
        '
        'spltr.Panel1
        '
        Me.spltr.Panel1.AutoScroll = True
        Me.spltr.Panel1.Controls.Add(Me.lblSpreadDiff)
        Me.spltr.Panel1.Controls.Add(Me.lblRSpreadValue)
        Me.spltr.Panel1.Controls.Add(Me.lblRSpread)
        Me.spltr.Panel1.Controls.Add(Me.lblLSpreadValue)
        Me.spltr.Panel1.Controls.Add(Me.lblLSpread)
        '
        'spltr.Panel2
        '
        Me.spltr.Panel2.Controls.Add(Me.Label1)
        Me.spltr.Panel2.Controls.Add(Me.lblScore9Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore8Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore7Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore6Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore5Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore4Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore3Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore2Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore1Value)
        Me.spltr.Panel2.Controls.Add(Me.lblScore9Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore8Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore7Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore6Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore5Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore4Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore3Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore2Hdr)
        Me.spltr.Panel2.Controls.Add(Me.lblScore1Hdr)
        Me.spltr.Size = New System.Drawing.Size(869, 355)
        Me.spltr.SplitterDistance = 517
        Me.spltr.SplitterWidth = 5
        Me.spltr.TabIndex = 1
        '
        'lblSpreadDiff
        '
        Me.lblSpreadDiff.AutoSize = True
        Me.lblSpreadDiff.BackColor = System.Drawing.Color.Transparent
        Me.lblSpreadDiff.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpreadDiff.ForeColor = System.Drawing.Color.Navy
        Me.lblSpreadDiff.Location = New System.Drawing.Point(430, 0)
        Me.lblSpreadDiff.Name = "lblSpreadDiff"
        Me.lblSpreadDiff.Size = New System.Drawing.Size(15, 13)
        Me.lblSpreadDiff.TabIndex = 35
        Me.lblSpreadDiff.Text = "0"
        '
        'lblRSpreadValue
        '
        Me.lblRSpreadValue.AutoSize = True
        Me.lblRSpreadValue.BackColor = System.Drawing.Color.Transparent
        Me.lblRSpreadValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRSpreadValue.ForeColor = System.Drawing.Color.Navy
        Me.lblRSpreadValue.Location = New System.Drawing.Point(345, 0)
        Me.lblRSpreadValue.Name = "lblRSpreadValue"
        Me.lblRSpreadValue.Size = New System.Drawing.Size(15, 13)
        Me.lblRSpreadValue.TabIndex = 34
        Me.lblRSpreadValue.Text = "0"
        '
        'lblRSpread
        '
        Me.lblRSpread.BackColor = System.Drawing.Color.Transparent
        Me.lblRSpread.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRSpread.Location = New System.Drawing.Point(197, 0)
        Me.lblRSpread.Name = "lblRSpread"
        Me.lblRSpread.Size = New System.Drawing.Size(133, 13)
        Me.lblRSpread.TabIndex = 33
        Me.lblRSpread.Text = "Longest Beam:"
        Me.lblRSpread.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblLSpreadValue
        '
        Me.lblLSpreadValue.AutoSize = True
        Me.lblLSpreadValue.BackColor = System.Drawing.Color.Transparent
        Me.lblLSpreadValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLSpreadValue.ForeColor = System.Drawing.Color.Navy
        Me.lblLSpreadValue.Location = New System.Drawing.Point(132, 0)
        Me.lblLSpreadValue.Name = "lblLSpreadValue"
        Me.lblLSpreadValue.Size = New System.Drawing.Size(59, 13)
        Me.lblLSpreadValue.TabIndex = 32
        Me.lblLSpreadValue.Text = "000 0/8"
        '
        'lblLSpread
        '
        Me.lblLSpread.BackColor = System.Drawing.Color.Transparent
        Me.lblLSpread.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLSpread.Location = New System.Drawing.Point(3, 0)
        Me.lblLSpread.Name = "lblLSpread"
        Me.lblLSpread.Size = New System.Drawing.Size(123, 13)
        Me.lblLSpread.TabIndex = 31
        Me.lblLSpread.Text = "Spread: "
        Me.lblLSpread.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(129, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 14)
        Me.Label1.TabIndex = 18
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.UseMnemonic = False
        '
        'lblScore9Value
        '
        Me.lblScore9Value.AutoSize = True
        Me.lblScore9Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore9Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore9Value.Location = New System.Drawing.Point(174, 240)
        Me.lblScore9Value.Name = "lblScore9Value"
        Me.lblScore9Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore9Value.TabIndex = 17
        Me.lblScore9Value.Text = "0"
        '
        'lblScore8Value
        '
        Me.lblScore8Value.AutoSize = True
        Me.lblScore8Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore8Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore8Value.Location = New System.Drawing.Point(174, 213)
        Me.lblScore8Value.Name = "lblScore8Value"
        Me.lblScore8Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore8Value.TabIndex = 16
        Me.lblScore8Value.Text = "0"
        '
        'lblScore7Value
        '
        Me.lblScore7Value.AutoSize = True
        Me.lblScore7Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore7Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore7Value.Location = New System.Drawing.Point(174, 185)
        Me.lblScore7Value.Name = "lblScore7Value"
        Me.lblScore7Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore7Value.TabIndex = 15
        Me.lblScore7Value.Text = "0"
        '
        'lblScore6Value
        '
        Me.lblScore6Value.AutoSize = True
        Me.lblScore6Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore6Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore6Value.Location = New System.Drawing.Point(174, 160)
        Me.lblScore6Value.Name = "lblScore6Value"
        Me.lblScore6Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore6Value.TabIndex = 14
        Me.lblScore6Value.Text = "0"
        '
        'lblScore5Value
        '
        Me.lblScore5Value.AutoSize = True
        Me.lblScore5Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore5Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore5Value.Location = New System.Drawing.Point(174, 132)
        Me.lblScore5Value.Name = "lblScore5Value"
        Me.lblScore5Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore5Value.TabIndex = 13
        Me.lblScore5Value.Text = "0"
        '
        'lblScore4Value
        '
        Me.lblScore4Value.AutoSize = True
        Me.lblScore4Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore4Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore4Value.Location = New System.Drawing.Point(174, 108)
        Me.lblScore4Value.Name = "lblScore4Value"
        Me.lblScore4Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore4Value.TabIndex = 12
        Me.lblScore4Value.Text = "0"
        '
        'lblScore3Value
        '
        Me.lblScore3Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore3Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore3Value.Location = New System.Drawing.Point(174, 82)
        Me.lblScore3Value.Name = "lblScore3Value"
        Me.lblScore3Value.Size = New System.Drawing.Size(171, 23)
        Me.lblScore3Value.TabIndex = 11
        Me.lblScore3Value.Text = "SEMI-IRREGULAR"
        '
        'lblScore2Value
        '
        Me.lblScore2Value.AutoSize = True
        Me.lblScore2Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore2Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore2Value.Location = New System.Drawing.Point(174, 58)
        Me.lblScore2Value.Name = "lblScore2Value"
        Me.lblScore2Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore2Value.TabIndex = 10
        Me.lblScore2Value.Text = "0"
        '
        'lblScore1Value
        '
        Me.lblScore1Value.AutoSize = True
        Me.lblScore1Value.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore1Value.ForeColor = System.Drawing.Color.Navy
        Me.lblScore1Value.Location = New System.Drawing.Point(174, 32)
        Me.lblScore1Value.Name = "lblScore1Value"
        Me.lblScore1Value.Size = New System.Drawing.Size(15, 13)
        Me.lblScore1Value.TabIndex = 9
        Me.lblScore1Value.Text = "0"
        '
        'lblScore9Hdr
        '
        Me.lblScore9Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore9Hdr.Location = New System.Drawing.Point(3, 240)
        Me.lblScore9Hdr.Name = "lblScore9Hdr"
        Me.lblScore9Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore9Hdr.TabIndex = 8
        Me.lblScore9Hdr.Text = "B & C Net Non Typical"
        Me.lblScore9Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore9Hdr.UseMnemonic = False
        '
        'lblScore8Hdr
        '
        Me.lblScore8Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore8Hdr.Location = New System.Drawing.Point(3, 213)
        Me.lblScore8Hdr.Name = "lblScore8Hdr"
        Me.lblScore8Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore8Hdr.TabIndex = 7
        Me.lblScore8Hdr.Text = "B & C Gross Non Typical"
        Me.lblScore8Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore8Hdr.UseMnemonic = False
        '
        'lblScore7Hdr
        '
        Me.lblScore7Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore7Hdr.Location = New System.Drawing.Point(3, 185)
        Me.lblScore7Hdr.Name = "lblScore7Hdr"
        Me.lblScore7Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore7Hdr.TabIndex = 6
        Me.lblScore7Hdr.Text = "B & C Net Typical"
        Me.lblScore7Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore7Hdr.UseMnemonic = False
        '
        'lblScore6Hdr
        '
        Me.lblScore6Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore6Hdr.Location = New System.Drawing.Point(3, 160)
        Me.lblScore6Hdr.Name = "lblScore6Hdr"
        Me.lblScore6Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore6Hdr.TabIndex = 5
        Me.lblScore6Hdr.Text = "B & C Gross Typical"
        Me.lblScore6Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore6Hdr.UseMnemonic = False
        '
        'lblScore5Hdr
        '
        Me.lblScore5Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore5Hdr.Location = New System.Drawing.Point(3, 132)
        Me.lblScore5Hdr.Name = "lblScore5Hdr"
        Me.lblScore5Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore5Hdr.TabIndex = 4
        Me.lblScore5Hdr.Text = "SCI Non Typical"
        Me.lblScore5Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore5Hdr.UseMnemonic = False
        '
        'lblScore4Hdr
        '
        Me.lblScore4Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore4Hdr.Location = New System.Drawing.Point(3, 108)
        Me.lblScore4Hdr.Name = "lblScore4Hdr"
        Me.lblScore4Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore4Hdr.TabIndex = 3
        Me.lblScore4Hdr.Text = "SCI Typical"
        Me.lblScore4Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore4Hdr.UseMnemonic = False
        '
        'lblScore3Hdr
        '
        Me.lblScore3Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore3Hdr.Location = New System.Drawing.Point(3, 82)
        Me.lblScore3Hdr.Name = "lblScore3Hdr"
        Me.lblScore3Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore3Hdr.TabIndex = 2
        Me.lblScore3Hdr.Text = "Classification"
        Me.lblScore3Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore3Hdr.UseMnemonic = False
        '
        'lblScore2Hdr
        '
        Me.lblScore2Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore2Hdr.Location = New System.Drawing.Point(3, 58)
        Me.lblScore2Hdr.Name = "lblScore2Hdr"
        Me.lblScore2Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore2Hdr.TabIndex = 1
        Me.lblScore2Hdr.Text = "(Composite) w/Spread"
        Me.lblScore2Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore2Hdr.UseMnemonic = False
        '
        'lblScore1Hdr
        '
        Me.lblScore1Hdr.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblScore1Hdr.Location = New System.Drawing.Point(3, 32)
        Me.lblScore1Hdr.Name = "lblScore1Hdr"
        Me.lblScore1Hdr.Size = New System.Drawing.Size(166, 13)
        Me.lblScore1Hdr.TabIndex = 0
        Me.lblScore1Hdr.Text = "BTR"
        Me.lblScore1Hdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblScore1Hdr.UseMnemonic = False
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Location = New System.Drawing.Point(19, 241)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(118, 27)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnScoreList
        '
        Me.btnScoreList.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnScoreList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnScoreList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnScoreList.Location = New System.Drawing.Point(19, 274)
        Me.btnScoreList.Name = "btnScoreList"
        Me.btnScoreList.Size = New System.Drawing.Size(118, 27)
        Me.btnScoreList.TabIndex = 3
        Me.btnScoreList.Text = "Score List"
        Me.btnScoreList.UseVisualStyleBackColor = False
        '
        'btnLookup
        '
        Me.btnLookup.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnLookup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLookup.Location = New System.Drawing.Point(19, 307)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(118, 27)
        Me.btnLookup.TabIndex = 4
        Me.btnLookup.Text = "Look up Score"
        Me.btnLookup.UseVisualStyleBackColor = False
        '
        'btnEditLists
        '
        Me.btnEditLists.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnEditLists.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnEditLists.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnEditLists.Location = New System.Drawing.Point(19, 340)
        Me.btnEditLists.Name = "btnEditLists"
        Me.btnEditLists.Size = New System.Drawing.Size(118, 27)
        Me.btnEditLists.TabIndex = 5
        Me.btnEditLists.Text = "Edit Lists"
        Me.btnEditLists.UseVisualStyleBackColor = False
        '
        'btnDatabases
        '
        Me.btnDatabases.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnDatabases.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnDatabases.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDatabases.Location = New System.Drawing.Point(19, 373)
        Me.btnDatabases.Name = "btnDatabases"
        Me.btnDatabases.Size = New System.Drawing.Size(118, 27)
        Me.btnDatabases.TabIndex = 6
        Me.btnDatabases.Text = "Databases"
        Me.btnDatabases.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHelp.Location = New System.Drawing.Point(19, 406)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(118, 27)
        Me.btnHelp.TabIndex = 7
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnSetup
        '
        Me.btnSetup.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnSetup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnSetup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSetup.Location = New System.Drawing.Point(19, 474)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(118, 27)
        Me.btnSetup.TabIndex = 8
        Me.btnSetup.Text = "Setup"
        Me.btnSetup.UseVisualStyleBackColor = False
        Me.btnSetup.Visible = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Location = New System.Drawing.Point(19, 439)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(118, 27)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'lblPercentages
        '
        Me.lblPercentages.AutoSize = True
        Me.lblPercentages.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentages.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentages.Location = New System.Drawing.Point(142, 523)
        Me.lblPercentages.Name = "lblPercentages"
        Me.lblPercentages.Size = New System.Drawing.Size(356, 13)
        Me.lblPercentages.TabIndex = 10
        Me.lblPercentages.Text = "Percentages are based on B & C GR Non Typical Score."
        Me.lblPercentages.UseMnemonic = False
        '
        'lblPercentageValues1
        '
        Me.lblPercentageValues1.AutoSize = True
        Me.lblPercentageValues1.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentageValues1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentageValues1.ForeColor = System.Drawing.Color.Navy
        Me.lblPercentageValues1.Location = New System.Drawing.Point(139, 538)
        Me.lblPercentageValues1.Name = "lblPercentageValues1"
        Me.lblPercentageValues1.Size = New System.Drawing.Size(15, 13)
        Me.lblPercentageValues1.TabIndex = 18
        Me.lblPercentageValues1.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(173, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Hunter's Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(184, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "Harvest Date:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(481, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Weapon Used:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(736, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Location:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(540, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Difference"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblHunterName
        '
        Me.lblHunterName.AutoSize = True
        Me.lblHunterName.BackColor = System.Drawing.Color.Transparent
        Me.lblHunterName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHunterName.ForeColor = System.Drawing.Color.Navy
        Me.lblHunterName.Location = New System.Drawing.Point(282, 103)
        Me.lblHunterName.Name = "lblHunterName"
        Me.lblHunterName.Size = New System.Drawing.Size(15, 13)
        Me.lblHunterName.TabIndex = 24
        Me.lblHunterName.Text = "0"
        '
        'lblHarvestDate
        '
        Me.lblHarvestDate.AutoSize = True
        Me.lblHarvestDate.BackColor = System.Drawing.Color.Transparent
        Me.lblHarvestDate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHarvestDate.ForeColor = System.Drawing.Color.Navy
        Me.lblHarvestDate.Location = New System.Drawing.Point(282, 116)
        Me.lblHarvestDate.Name = "lblHarvestDate"
        Me.lblHarvestDate.Size = New System.Drawing.Size(15, 13)
        Me.lblHarvestDate.TabIndex = 25
        Me.lblHarvestDate.Text = "0"
        '
        'lblWeaponUsed
        '
        Me.lblWeaponUsed.AutoSize = True
        Me.lblWeaponUsed.BackColor = System.Drawing.Color.Transparent
        Me.lblWeaponUsed.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeaponUsed.ForeColor = System.Drawing.Color.Navy
        Me.lblWeaponUsed.Location = New System.Drawing.Point(584, 116)
        Me.lblWeaponUsed.Name = "lblWeaponUsed"
        Me.lblWeaponUsed.Size = New System.Drawing.Size(15, 13)
        Me.lblWeaponUsed.TabIndex = 26
        Me.lblWeaponUsed.Text = "0"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.BackColor = System.Drawing.Color.Transparent
        Me.lblLocation.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.ForeColor = System.Drawing.Color.Navy
        Me.lblLocation.Location = New System.Drawing.Point(801, 103)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(15, 13)
        Me.lblLocation.TabIndex = 27
        Me.lblLocation.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(890, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "The World's Only"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(860, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(143, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Electronic Calculating"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(849, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(152, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Big Game Scoring Tool"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPercentageValues2
        '
        Me.lblPercentageValues2.AutoSize = True
        Me.lblPercentageValues2.BackColor = System.Drawing.Color.Transparent
        Me.lblPercentageValues2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentageValues2.ForeColor = System.Drawing.Color.Navy
        Me.lblPercentageValues2.Location = New System.Drawing.Point(139, 555)
        Me.lblPercentageValues2.Name = "lblPercentageValues2"
        Me.lblPercentageValues2.Size = New System.Drawing.Size(15, 13)
        Me.lblPercentageValues2.TabIndex = 31
        Me.lblPercentageValues2.Text = "0"
        '
        'lblMoreInfo
        '
        Me.lblMoreInfo.AutoSize = True
        Me.lblMoreInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblMoreInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMoreInfo.Font = New System.Drawing.Font("Verdana", 8.25!, CType(((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) _
                        Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoreInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMoreInfo.Location = New System.Drawing.Point(960, 116)
        Me.lblMoreInfo.Name = "lblMoreInfo"
        Me.lblMoreInfo.Size = New System.Drawing.Size(51, 13)
        Me.lblMoreInfo.TabIndex = 32
        Me.lblMoreInfo.Text = "More..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.llWeb)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.llEmail)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.pboxLogo)
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(15, 578)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(996, 91)
        Me.Panel1.TabIndex = 33
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Maroon
        Me.Label19.Location = New System.Drawing.Point(593, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Fax:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(623, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 13)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "555-555-0199"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Maroon
        Me.Label18.Location = New System.Drawing.Point(580, 21)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Phone:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(623, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 13)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "555-555-0100"
        '
        'llWeb
        '
        Me.llWeb.AutoSize = True
        Me.llWeb.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llWeb.Location = New System.Drawing.Point(623, 61)
        Me.llWeb.Name = "llWeb"
        Me.llWeb.Size = New System.Drawing.Size(161, 13)
        Me.llWeb.TabIndex = 7
        Me.llWeb.TabStop = True
        Me.llWeb.Text = "http://www.antler.example"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Maroon
        Me.Label16.Location = New System.Drawing.Point(589, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Web:"
        '
        'llEmail
        '
        Me.llEmail.AutoSize = True
        Me.llEmail.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llEmail.Location = New System.Drawing.Point(242, 61)
        Me.llEmail.Name = "llEmail"
        Me.llEmail.Size = New System.Drawing.Size(144, 13)
        Me.llEmail.TabIndex = 5
        Me.llEmail.TabStop = True
        Me.llEmail.Text = "contact@antler.example"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Maroon
        Me.Label15.Location = New System.Drawing.Point(195, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(43, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Email:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(242, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 26)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "P.O. Box 100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Springfield, ST 00000"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(202, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Mail:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(190, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(151, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Contact Caldario at:"
        '
        'pboxLogo
        '
        Me.pboxLogo.BackColor = System.Drawing.Color.White
        Me.pboxLogo.Image = My.Resources.Resources.logo
        Me.pboxLogo.Location = New System.Drawing.Point(0, 0)
        Me.pboxLogo.Margin = New System.Windows.Forms.Padding(0)
        Me.pboxLogo.Name = "pboxLogo"
        Me.pboxLogo.Size = New System.Drawing.Size(125, 89)
        Me.pboxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pboxLogo.TabIndex = 0
        Me.pboxLogo.TabStop = False
        '
        'lblSpecies
        '
        Me.lblSpecies.AutoSize = True
        Me.lblSpecies.BackColor = System.Drawing.Color.Transparent
        Me.lblSpecies.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpecies.ForeColor = System.Drawing.Color.Navy
        Me.lblSpecies.Location = New System.Drawing.Point(584, 103)
        Me.lblSpecies.Name = "lblSpecies"
        Me.lblSpecies.Size = New System.Drawing.Size(15, 13)
        Me.lblSpecies.TabIndex = 35
        Me.lblSpecies.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(519, 103)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(60, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "Species:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCurrent
        '
        Me.lblCurrent.AutoSize = True
        Me.lblCurrent.BackColor = System.Drawing.Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.lblCurrent.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.lblCurrent.Location = New System.Drawing.Point(19, 673)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(60, 13)
        Me.lblCurrent.TabIndex = 36
        Me.lblCurrent.Text = "Current:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 724)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 37
        Me.PictureBox1.TabStop = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1021, 692)
        Me.Controls.Add(Me.lblCurrent)
        Me.Controls.Add(Me.lblSpecies)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMoreInfo)
        Me.Controls.Add(Me.lblPercentageValues2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblWeaponUsed)
        Me.Controls.Add(Me.lblHarvestDate)
        Me.Controls.Add(Me.lblHunterName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblPercentageValues1)
        Me.Controls.Add(Me.lblPercentages)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnSetup)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnDatabases)
        Me.Controls.Add(Me.btnEditLists)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.btnScoreList)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.spltr)
        Me.Controls.Add(Me.btnReadScore)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Caldario"
        Me.spltr.Panel1.ResumeLayout(False)
        Me.spltr.Panel1.PerformLayout()
        Me.spltr.Panel2.ResumeLayout(False)
        Me.spltr.Panel2.PerformLayout()
        Me.spltr.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pboxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnReadScore As System.Windows.Forms.Button
    Friend WithEvents spltr As System.Windows.Forms.SplitContainer
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnScoreList As System.Windows.Forms.Button
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents btnEditLists As System.Windows.Forms.Button
    Friend WithEvents btnDatabases As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnSetup As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents lblScore2Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore1Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore9Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore8Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore7Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore6Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore5Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore4Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore3Hdr As System.Windows.Forms.Label
    Friend WithEvents lblScore9Value As System.Windows.Forms.Label
    Friend WithEvents lblScore8Value As System.Windows.Forms.Label
    Friend WithEvents lblScore7Value As System.Windows.Forms.Label
    Friend WithEvents lblScore6Value As System.Windows.Forms.Label
    Friend WithEvents lblScore5Value As System.Windows.Forms.Label
    Friend WithEvents lblScore4Value As System.Windows.Forms.Label
    Friend WithEvents lblScore3Value As System.Windows.Forms.Label
    Friend WithEvents lblScore2Value As System.Windows.Forms.Label
    Friend WithEvents lblScore1Value As System.Windows.Forms.Label
    Friend WithEvents lblPercentages As System.Windows.Forms.Label
    Friend WithEvents lblPercentageValues1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblHunterName As System.Windows.Forms.Label
    Friend WithEvents lblHarvestDate As System.Windows.Forms.Label
    Friend WithEvents lblWeaponUsed As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblSpreadDiff As System.Windows.Forms.Label
    Friend WithEvents lblRSpreadValue As System.Windows.Forms.Label
    Friend WithEvents lblRSpread As System.Windows.Forms.Label
    Friend WithEvents lblLSpreadValue As System.Windows.Forms.Label
    Friend WithEvents lblLSpread As System.Windows.Forms.Label
    Friend WithEvents lblPercentageValues2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMoreInfo As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSpecies As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblCurrent As System.Windows.Forms.Label
    Friend WithEvents pboxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents llWeb As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents llEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents RackHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
