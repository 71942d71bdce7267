''' <summary>
''' One photo thumbnail on the hunter entry screen. The picture is scaled to fit the control; the
''' certificate photo is marked with a thick border and the thumbnail under the pointer with a thin
''' one.
''' </summary>
Public Class ImageViewer
    Inherits Control

    Private m_Image As Image
    Private bSelected As Boolean = False
    Private bActive As Boolean = False

    Public Property ImageLocation() As String
    Public Property IsThumbnail() As Boolean

    Public Property IsActive() As Boolean
        Get
            Return bActive
        End Get
        Set(ByVal value As Boolean)
            bActive = value
            Me.Invalidate()
        End Set
    End Property

    Public Sub New()
        Me.DoubleBuffered = True
        Me.Margin = New Padding(4)
    End Sub

    Public Sub LoadImage(ByVal sFileName As String, ByVal nWidth As Integer, ByVal nHeight As Integer)
        Dim img As New RackImager
        If img.LoadImage(sFileName, nWidth, nHeight) Then
            m_Image = img.Image
        End If
        Me.Invalidate()
    End Sub

    Public Sub SetSelected()
        bSelected = True
        Me.Invalidate()
    End Sub

    Public Sub UnsetSelected()
        bSelected = False
        Me.Invalidate()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not m_Image Is Nothing Then m_Image.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If Not m_Image Is Nothing Then
            ' The same fit rule as RackImager: the smaller ratio keeps the whole picture in view.
            Dim scaleF As Double = Math.Min((Me.Width - 8) / m_Image.Width, (Me.Height - 8) / m_Image.Height)
            Dim nWidth As Integer = CInt(m_Image.Width * scaleF)
            Dim nHeight As Integer = CInt(m_Image.Height * scaleF)
            e.Graphics.DrawImage(m_Image, (Me.Width - nWidth) \ 2, (Me.Height - nHeight) \ 2, nWidth, nHeight)
        End If
        If bSelected Then
            Using pen As New Pen(Color.Red, 4)
                e.Graphics.DrawRectangle(pen, 2, 2, Me.Width - 4, Me.Height - 4)
            End Using
        End If
        If bActive Then
            e.Graphics.DrawRectangle(Pens.RoyalBlue, 0, 0, Me.Width - 1, Me.Height - 1)
        End If
    End Sub
End Class
