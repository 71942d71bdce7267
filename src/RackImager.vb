Option Explicit On
Option Strict Off

''' <summary>
''' Holds one working image; each LoadImage overload replaces it, and the Add methods draw onto it
''' in place, so call LoadImage first.
''' </summary>
Public Class RackImager
    Private m_FileName As String
    Private m_Image As System.Drawing.Image
    Public Property Image() As System.Drawing.Image
        Get
            Return m_Image
        End Get
        Set(ByVal value As System.Drawing.Image)
            m_Image = value
        End Set
    End Property

    ''' <summary>
    ''' Saves a Image to the file system
    ''' </summary>
    ''' <param name="sFileName">path and file of image</param>
    ''' <returns>True or False depending on successful check and save</returns>
    Public Function SaveToFile(ByVal sFileName As String) As Boolean
        Try
            'Save if we can
            If m_Image Is Nothing Then Return False
            ' Written through a file stream, as PNG, the format Image.Save gives a new bitmap.
            Using fs As New IO.FileStream(sFileName, IO.FileMode.Create)
                m_Image.Save(fs, System.Drawing.Imaging.ImageFormat.Png)
            End Using
            If IO.File.Exists(sFileName) = True Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' Any exception is passed to handleError and the caller only sees False.
            SaveToFile = False
            handleError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Based on LoadImage. This routine used for creating backgrounds and other adornments on an image
    ''' </summary>
    ''' <param name="iImg">Image to process</param>
    ''' <param name="cBackgroundColor">Color for the image background</param>
    Public Function LoadImage(ByVal iImg As System.Drawing.Image, _
                         ByVal cBackgroundColor As System.Drawing.Color)

        'declare our variables
        Try

            'load our original case drawing based on the image passed
            Dim iCase As System.Drawing.Image = iImg
            ' The output keeps the source size; this overload adds a background and does no
            ' scaling.
            Dim nWidth As Integer = iCase.Width
            Dim nHeight As Integer = iCase.Height
            Dim iBrushBckgrd As SolidBrush
            Dim iDr2DBckgrd As Graphics

            'get the proper size for the image to be returned
            m_Image = New Bitmap(nWidth, nHeight)

            'add a background to our image so we match system-wise
            iBrushBckgrd = New SolidBrush(cBackgroundColor)
            iDr2DBckgrd = Graphics.FromImage(m_Image)
            ' The fill comes before the picture is drawn, so transparent areas of the source show
            ' the background color.
            iDr2DBckgrd.FillRectangle(iBrushBckgrd, 0, 0, nWidth, nHeight)

            'new high quality method!
            iDr2DBckgrd.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

            'add to the background buffer
            iDr2DBckgrd.DrawImage(iCase, 0, 0, nWidth, nHeight)

            'cleanup of object references
            iDr2DBckgrd.Dispose()
            iBrushBckgrd.Dispose()
            ' The caller's image is disposed here, so the caller must not use it after this call.
            iCase.Dispose()

            'return the results to the calling program
            Return True

        Catch ex As Exception

            'catch on the error and report
            LoadImage = False
            handleError(ex)

        End Try ' catch for errors

    End Function


    ''' <summary>
    ''' This function is used for the frame we normally put around the case
    ''' </summary>
    Public Function AddFrameToImage(ByVal iFrame As Image)

        Try

            'exit if we don't have a base image to work with
            If m_Image Is Nothing Then
                Return False
            End If

            'declare our variables
            Dim nHeight As Integer
            Dim nWidth As Integer
            Dim iDr As Graphics

            'use our image width and height
            nWidth = m_Image.Width
            ' The frame is stretched to the working image's size and drawn on top, so the picture
            ' shows only where the frame is transparent. The caller keeps ownership of the frame
            ' image.
            nHeight = m_Image.Height

            'set our buffer to the current case drawing
            iDr = Graphics.FromImage(m_Image)

            'new high quality method!
            iDr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

            'add to the background buffer
            iDr.DrawImage(iFrame, 0, 0, nWidth, nHeight)

            'cleanup of object references
            iDr.Dispose()

            'return the results to the calling program
            Return True

        Catch ex As Exception

            'catch on the error and report
            AddFrameToImage = False
            handleError(ex)

        End Try ' catch for errors

    End Function

    ''' <summary>
    ''' Add an image to the upper right of an image
    ''' </summary>
    ''' <param name="sLogo">path and file of logo</param>
    Public Function AddLogoToImage(ByVal sLogo As String)
        Try

            'exit if we don't have a base image to work with
            If m_Image Is Nothing Then
                Return False
            End If

            'declare our variables
            Dim iDr As Graphics
            Dim iLogo As Image
            Dim nTop As Integer = 0
            Dim nLeft As Integer
            ' A separate RackImager is used so that loading the logo does not replace this
            ' instance's working image.
            Dim iLogoLoader As New RackImager

            'load the logo to our image
            If iLogoLoader.LoadImage(sLogo, 300, 100) Then

                ' The logo has been scaled to fit within 300 by 100 with its aspect ratio kept. If
                ' the working image is narrower than the logo, the left position is negative and
                ' the left side of the logo is cut off.
                iLogo = iLogoLoader.Image()

                'place the logo against the right edge
                nLeft = m_Image.Width - iLogo.Width

                'set our buffer to the current case drawing
                iDr = Graphics.FromImage(m_Image)

                'new high quality method!
                iDr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

                iDr.DrawImage(iLogo, nLeft, nTop, iLogo.Width, iLogo.Height)

                'cleanup of object references
                iDr.Dispose()
                iLogo.Dispose()

                'success
                AddLogoToImage = True

            Else

                'make sure we're dumped in case something bad happened
                iLogo = Nothing
                ' This branch is reached when the logo file is missing or its load failed. A load
                ' failure has already been reported by the helper's own handleError.
                AddLogoToImage = False

            End If

            'tidy up
            iLogoLoader = Nothing

        Catch ex As Exception

            'catch on the error and report
            AddLogoToImage = False
            handleError(ex)

        End Try ' catch for errors
    End Function

    ''' <summary>
    ''' Overloaded function from the above - this one loads an image file and scales it
    ''' </summary>
    ''' <param name="sFileName">path to image file</param>
    ''' <param name="nWidth">width of image</param>
    ''' <param name="nHeight">height of image</param>
    ''' <returns>boolean</returns>
    Public Function LoadImage(ByVal sFileName As String, ByVal nWidth As Long, ByVal nHeight As Long)
        Try
            ' A missing file returns False without calling handleError.
            If System.IO.File.Exists(sFileName) = True Then

                Dim iImg As System.Drawing.Image
                Dim iDr2D As Graphics

                'load our original image
                iImg = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(sFileName)))

                'declare our variables
                Dim nTmpHeight As Integer
                Dim nTmpWidth As Integer

                'get the dimensions of the image
                nTmpWidth = iImg.Width
                nTmpHeight = iImg.Height

                'get us to an easy number to use for the math required
                Dim scaleF As Double
                Dim scaleW As Double
                Dim scaleH As Double

                'do the math
                scaleW = nWidth / CDbl(nTmpWidth)
                scaleH = nHeight / CDbl(nTmpHeight)
                ' The smaller ratio makes the result fit inside the box with the aspect ratio
                ' kept. For example, 1200x800 into 300x100 gives 0.25 and 0.125, so the result is
                ' 150x100. Smaller sources are scaled up: 100x50 gives 200x100.
                If scaleW <= scaleH Then
                    scaleF = scaleW
                Else
                    scaleF = scaleH
                End If

                'scale to the given scale factor
                nTmpWidth = CInt(nTmpWidth * scaleF)
                ' CInt rounds to the nearest whole number. A size that rounds to 0 makes the
                ' Bitmap constructor throw, which is caught below.
                nTmpHeight = CInt(nTmpHeight * scaleF)

                'get the proper size for the image to be returned
                m_Image = New Bitmap(nTmpWidth, nTmpHeight)

                'now we test
                iDr2D = Graphics.FromImage(m_Image)
                iDr2D.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                iDr2D.DrawImage(iImg, 0, 0, nTmpWidth, nTmpHeight)
                ' The image loaded by FromFile keeps the file locked until it is disposed on the
                ' next line.
                iDr2D.Dispose()

                'cleanup of object references
                iImg.Dispose()

                Return True
            Else
                'file does not exist
                Return False
            End If

        Catch exc As Exception
            'report any error
            LoadImage = False
            handleError(exc)
        End Try
    End Function

    ''' <summary>
    ''' Overloaded function from the above for small images
    ''' </summary>
    ''' <param name="iImg">image to work with</param>
    ''' <param name="nWidth">desired width</param>
    ''' <param name="nHeight">desired height</param>
    ''' <returns>boolean</returns>
    Public Function LoadImage(ByVal iImg As System.Drawing.Image, _
                              ByVal nWidth As Long, _
                              ByVal nHeight As Long)
        Try

            'declare our variables
            Dim nTmpHeight As Integer
            Dim nTmpWidth As Integer
            Dim iDr2D As Graphics

            'get the dimensions of the image
            nTmpWidth = iImg.Width
            nTmpHeight = iImg.Height

            'calculate our scale factor
            'get us to an easy number to use for the math required
            Dim scaleF As Double
            Dim scaleW As Double
            Dim scaleH As Double

            'do the math
            scaleW = nWidth / CDbl(nTmpWidth)
            scaleH = nHeight / CDbl(nTmpHeight)
            ' This uses the same fit rule as the file overload.
            If scaleW <= scaleH Then
                scaleF = scaleW
            Else
                scaleF = scaleH
            End If

            'scale to the given scale factor
            nTmpWidth = nTmpWidth * scaleF
            ' With Option Strict Off, the Double product is converted to Integer implicitly, with
            ' the same rounding as CInt.
            nTmpHeight = nTmpHeight * scaleF

            'get the proper size for the image to be returned
            m_Image = New Bitmap(nTmpWidth, nTmpHeight)

            'now we test
            iDr2D = Graphics.FromImage(m_Image)
            iDr2D.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic  ' set the quality to high (slow)
            iDr2D.DrawImage(iImg, 0, 0, nTmpWidth, nTmpHeight)
            iDr2D.Dispose()

            'cleanup of object references
            iImg.Dispose()

            ' The caller's image has been disposed, so the caller must not use it after this call.
            Return True

        Catch exc As Exception
            'Handle the exception
            LoadImage = False
            handleError(exc)
        End Try
    End Function


End Class ' RackImager
