<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fEditLists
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
        Me.tbSections = New System.Windows.Forms.TabControl
        Me.tbSpecies = New System.Windows.Forms.TabPage
        Me.dgSpecies = New System.Windows.Forms.DataGridView
        Me.id = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Species = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BTR = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.SCI = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.BandC = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.tbCategory = New System.Windows.Forms.TabPage
        Me.dgCategory = New System.Windows.Forms.DataGridView
        Me.tbClassification = New System.Windows.Forms.TabPage
        Me.dgClassification = New System.Windows.Forms.DataGridView
        Me.tbSections.SuspendLayout()
        Me.tbSpecies.SuspendLayout()
        CType(Me.dgSpecies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbCategory.SuspendLayout()
        CType(Me.dgCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbClassification.SuspendLayout()
        CType(Me.dgClassification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(-173, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(955, 15)
        Me.Label1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(-194, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(955, 15)
        Me.Label2.TabIndex = 5
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(187, Byte), Integer))
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(468, 17)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 27)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'tbSections
        '
        Me.tbSections.Controls.Add(Me.tbSpecies)
        Me.tbSections.Controls.Add(Me.tbCategory)
        Me.tbSections.Controls.Add(Me.tbClassification)
        Me.tbSections.Location = New System.Drawing.Point(6, 34)
        Me.tbSections.Name = "tbSections"
        Me.tbSections.SelectedIndex = 0
        Me.tbSections.Size = New System.Drawing.Size(459, 274)
        Me.tbSections.TabIndex = 14
        '
        'tbSpecies
        '
        Me.tbSpecies.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.tbSpecies.Controls.Add(Me.dgSpecies)
        Me.tbSpecies.Location = New System.Drawing.Point(4, 22)
        Me.tbSpecies.Name = "tbSpecies"
        Me.tbSpecies.Padding = New System.Windows.Forms.Padding(3)
        Me.tbSpecies.Size = New System.Drawing.Size(451, 248)
        Me.tbSpecies.TabIndex = 0
        Me.tbSpecies.Text = "Species"
        Me.tbSpecies.UseVisualStyleBackColor = True
        '
        'dgSpecies
        '
        Me.dgSpecies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSpecies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.id, Me.Species, Me.BTR, Me.SCI, Me.BandC})
        Me.dgSpecies.Location = New System.Drawing.Point(6, 6)
        Me.dgSpecies.Name = "dgSpecies"
        Me.dgSpecies.Size = New System.Drawing.Size(439, 236)
        Me.dgSpecies.TabIndex = 0
        '
        'id
        '
        Me.id.HeaderText = "ID"
        Me.id.Name = "id"
        Me.id.Visible = False
        '
        'Species
        '
        Me.Species.HeaderText = "Species"
        Me.Species.Name = "Species"
        Me.Species.Width = 200
        '
        'BTR
        '
        Me.BTR.HeaderText = "BTR"
        Me.BTR.Name = "BTR"
        Me.BTR.Width = 50
        '
        'SCI
        '
        Me.SCI.HeaderText = "SCI"
        Me.SCI.Name = "SCI"
        Me.SCI.Width = 50
        '
        'BandC
        '
        Me.BandC.HeaderText = "B & C"
        Me.BandC.Name = "BandC"
        Me.BandC.Width = 50
        '
        'tbCategory
        '
        Me.tbCategory.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.tbCategory.Controls.Add(Me.dgCategory)
        Me.tbCategory.Location = New System.Drawing.Point(4, 22)
        Me.tbCategory.Name = "tbCategory"
        Me.tbCategory.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCategory.Size = New System.Drawing.Size(451, 248)
        Me.tbCategory.TabIndex = 1
        Me.tbCategory.Text = "Category"
        Me.tbCategory.UseVisualStyleBackColor = True
        '
        'dgCategory
        '
        Me.dgCategory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgCategory.Location = New System.Drawing.Point(6, 6)
        Me.dgCategory.Name = "dgCategory"
        Me.dgCategory.Size = New System.Drawing.Size(382, 236)
        Me.dgCategory.TabIndex = 0
        '
        'tbClassification
        '
        Me.tbClassification.Controls.Add(Me.dgClassification)
        Me.tbClassification.Location = New System.Drawing.Point(4, 22)
        Me.tbClassification.Name = "tbClassification"
        Me.tbClassification.Size = New System.Drawing.Size(451, 248)
        Me.tbClassification.TabIndex = 2
        Me.tbClassification.Text = "Classification"
        Me.tbClassification.UseVisualStyleBackColor = True
        '
        'dgClassification
        '
        Me.dgClassification.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgClassification.Location = New System.Drawing.Point(6, 6)
        Me.dgClassification.Name = "dgClassification"
        Me.dgClassification.Size = New System.Drawing.Size(382, 236)
        Me.dgClassification.TabIndex = 1
        '
        'fEditLists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(561, 342)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbSections)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "fEditLists"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Lists"
        Me.tbSections.ResumeLayout(False)
        Me.tbSpecies.ResumeLayout(False)
        CType(Me.dgSpecies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbCategory.ResumeLayout(False)
        CType(Me.dgCategory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbClassification.ResumeLayout(False)
        CType(Me.dgClassification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents tbSections As System.Windows.Forms.TabControl
    Friend WithEvents tbSpecies As System.Windows.Forms.TabPage
    Friend WithEvents dgSpecies As System.Windows.Forms.DataGridView
    Friend WithEvents tbCategory As System.Windows.Forms.TabPage
    Friend WithEvents dgCategory As System.Windows.Forms.DataGridView
    Friend WithEvents id As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Species As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BTR As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents SCI As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BandC As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents tbClassification As System.Windows.Forms.TabPage
    Friend WithEvents dgClassification As System.Windows.Forms.DataGridView
End Class
