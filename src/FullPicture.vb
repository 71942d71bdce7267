''' <summary>
''' Shows an image file in a modal window, with the image control resized to follow the window.
''' </summary>
Public Class FullPicture


    Public Sub LoadPicture(ByVal sImg As String)
        Me.vImage.FileName = sImg
        Me.ShowDialog()
    End Sub

    Private Sub FullPicture_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FullPicture_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try

            ' Forms under 100 pixels high are skipped, so the control height (form height minus
            ' 40) stays at least 60.
            If Me.Height < 100 Then
                'don’t bother

            Else
                Me.vImage.Height = Me.Height - 40
                Me.vImage.Width = Me.Width - 15
            End If
        Catch ex As Exception
            'handle onces in a while error
            handleError(ex)
        End Try
    End Sub

End Class
