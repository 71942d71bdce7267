''' <summary>
''' Shows status text in a label, processing pending window messages so the new text appears at
''' once.
''' </summary>
Public Class fStatus

    Public Sub SetStatus(ByVal sMsg As String)
        Me.lblStatus.Text = sMsg
        Application.DoEvents()
    End Sub

    Private Sub fStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
