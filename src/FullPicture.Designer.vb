<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FullPicture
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
        Me.vImage = New RALSANOImage
        Me.SuspendLayout()
        '
        'vImage
        '
        Me.vImage.BackColor = System.Drawing.SystemColors.Control
        Me.vImage.FileName = Nothing
        Me.vImage.Location = New System.Drawing.Point(2, 3)
        Me.vImage.Name = "vImage"
        Me.vImage.Size = New System.Drawing.Size(353, 332)
        Me.vImage.TabIndex = 0
        Me.vImage.ZoomLevel = 0
        '
        'FullPicture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 549)
        Me.Controls.Add(Me.vImage)
        Me.Name = "FullPicture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Picture"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents vImage As RALSANOImage
End Class
