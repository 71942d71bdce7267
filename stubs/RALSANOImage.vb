' Stand-in for RALSANOImage, a third-party image viewer control that no registry serves.
' It has only the members that FullPicture uses: setting FileName shows that file's picture,
' fitted to the control when ZoomLevel is 0 and at its own size otherwise.
Public Class RALSANOImage
    Inherits PictureBox

    Private m_FileName As String
    Private m_ZoomLevel As Integer

    Public Property FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal value As String)
            m_FileName = value
            If value = "" Then
                Me.Image = Nothing
            Else
                ' Read through the managed file calls so that a path joined with "\" is found.
                Me.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(value)))
            End If
        End Set
    End Property

    Public Property ZoomLevel() As Integer
        Get
            Return m_ZoomLevel
        End Get
        Set(ByVal value As Integer)
            m_ZoomLevel = value
            If value = 0 Then
                Me.SizeMode = PictureBoxSizeMode.Zoom
            Else
                Me.SizeMode = PictureBoxSizeMode.CenterImage
            End If
        End Set
    End Property
End Class
