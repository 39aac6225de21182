''' <summary>
''' Shared GDI+ image filters. Most pass a ColorMatrix through ImageAttributes into DrawImage;
''' Sepia, XRay and Edge instead walk pixels with GetPixel and SetPixel, and Edge also applies 3x3
''' kernels. SetOpacity, GrayScale, Tint, ColorOverlay and SetImageBackColor build and return a new
''' bitmap. GausianBlur, Sepia, Negative, XRay and Edge draw onto the Bitmap they receive and return
''' that same instance, so callers who need the original must copy it first. ColorOverlay chains the
''' two private ColorOverlay_ overloads: first it makes a black silhouette, then it shifts that
''' silhouette from black to the requested color.
''' </summary>
Public Class Filters

    ''' <summary>
    ''' Uses an identity matrix with a translation row that adds (newColor - baseColor)/255 to each
    ''' RGB channel. Pixels of baseColor become newColor, and every other pixel shifts by the same
    ''' amount, clamped to range. Example: with base black and new (255,128,0), the row adds 1.0,
    ''' about 0.5 and 0, so a black pixel becomes (255,128,0). Alpha is untouched, and the result is
    ''' a new bitmap of the source size.
    ''' </summary>
    Private Shared Function ColorOverlay_(ByVal image As Image, ByVal baseColor As Color, ByVal newColor As Color) As Bitmap
        ' r, g, b, a, w
        Dim cm As New Imaging.ColorMatrix(New Single()() _
         {New Single() {1, 0, 0, 0, 0},
         New Single() {0, 1, 0, 0, 0},
         New Single() {0, 0, 1, 0, 0},
         New Single() {0, 0, 0, 1, 0},
         New Single() {(CInt(newColor.R) - baseColor.R) / 255.0F,
            (CInt(newColor.G) - baseColor.G) / 255.0F,
            (CInt(newColor.B) - baseColor.B) / 255.0F, 0, 1}})
        Dim ia As New Imaging.ImageAttributes()
        ia.SetColorMatrix(cm)

        Dim bmpimage As New Bitmap(image.Width, image.Height)
        Using g As Graphics = Graphics.FromImage(bmpimage)
            g.DrawImage(image,
             New Rectangle(0, 0, image.Width, image.Height),
             0, 0, image.Width, image.Height, GraphicsUnit.Pixel, ia)
        End Using
        ia.Dispose()

        Return bmpimage
    End Function

    ''' <summary>
    ''' Zeroes the red, green and blue rows and keeps the alpha row. Every pixel turns black but
    ''' keeps its transparency, giving the silhouette that ColorOverlay then recolors.
    ''' </summary>
    Private Shared Function ColorOverlay_(ByVal image As Image, ByVal _val As Color) As Bitmap
        ' r, g, b, a, w
        Dim cm As New Imaging.ColorMatrix(New Single()() _
         {New Single() {0, 0, 0, 0, 0},
         New Single() {0, 0, 0, 0, 0},
         New Single() {0, 0, 0, 0, 0},
         New Single() {0, 0, 0, 1, 0},
         New Single() {0, 0, 0, 0, 1}})
        Dim ia As New Imaging.ImageAttributes()
        ia.SetColorMatrix(cm)

        Dim bmpimage As New Bitmap(image.Width, image.Height)
        Using g As Graphics = Graphics.FromImage(bmpimage)
            g.DrawImage(image,
             New Rectangle(0, 0, image.Width, image.Height),
             0, 0, image.Width, image.Height, GraphicsUnit.Pixel, ia)
        End Using
        ia.Dispose()

        Return bmpimage
    End Function

    ''' <summary>
    ''' CType to Bitmap throws InvalidCastException when _Img is an Image that is not a Bitmap, such
    ''' as a Metafile.
    ''' </summary>
    Private Shared Function Overlay_(ByVal _Img As Image, ByVal _Color As Color) As Image
        Return ColorOverlay_(CType(_Img, Bitmap), _Color)
    End Function

    ''' <param name="sourceImage">The input image.</param>
    ''' <param name="opacityPercent">The desired opacity in percent [0, 100].</param>
    ''' <returns>
    ''' Result image. It is always a copy of the input image, 
    ''' even if the opacityPercent is equal to 100.
    ''' Target rectangle in the result image is [0, 0, sourceImage.Width, sourceImage.Height]
    ''' </returns>
    Public Shared Function SetOpacity(sourceImage As Image, opacityPercent As Single) As Bitmap
        If sourceImage Is Nothing Then Return Nothing
        Dim bm As New Bitmap(sourceImage.Width, sourceImage.Height)
        Using gr = Graphics.FromImage(bm)
            Using ia As New System.Drawing.Imaging.ImageAttributes
                ' A new ColorMatrix is the identity, so only Matrix33, the alpha scale, changes.
                ' Example: 50 gives 0.5, so a pixel with alpha 255 ends near 128.
                Dim colorMatrx = New System.Drawing.Imaging.ColorMatrix()
                colorMatrx.Matrix33 = opacityPercent / 100.0F
                ia.SetColorMatrix(colorMatrx)
                gr.DrawImage(sourceImage, New Rectangle(Point.Empty, bm.Size), _
                    0, 0, bm.Width, bm.Height, GraphicsUnit.Pixel, ia)
            End Using
        End Using
        Return bm
    End Function

    Public Shared Function GrayScale(ByVal img As Image) As Image

        ' Any failure, including a Nothing img, is caught and returns Nothing.
        Try

            'Make graphic from img
            Dim bm As New Bitmap(img.Width, img.Height)
            Dim g As Graphics = Graphics.FromImage(bm)

            'Create the grayscale ColorMatrix
            Dim colorMatrix As New Imaging.ColorMatrix(New Single()() _
            {
                New Single() {0.3, 0.3, 0.3, 0, 0},
                New Single() {0.59, 0.59, 0.59, 0, 0},
                New Single() {0.11, 0.11, 0.11, 0, 0},
                New Single() {0, 0, 0, 1, 0},
                New Single() {0, 0, 0, 0, 1}
            })

            'New ImageAttributes with ColorMatrix, then set with image graphics
            Dim attributes As New Imaging.ImageAttributes()
            ' Rows are input channels, so each output channel receives 0.3R + 0.59G + 0.11B. The
            ' weights sum to 1, so white stays white, and pure red (255,0,0) becomes a gray of
            ' about 77 in every channel.
            attributes.SetColorMatrix(colorMatrix)
            g.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, attributes)
            g.Dispose()

            Return bm

        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Changes the passed Bitmap in place and returns the same instance. Graphics.FromImage throws
    ''' for bitmaps with an indexed pixel format.
    ''' </summary>
    Public Shared Function GausianBlur(ByVal image As Bitmap, Optional BlurForce As Integer = 1) As Bitmap
        ' Blur MATRIX class as ( 1/2*GausianMatrix )
        Dim g As Graphics = Graphics.FromImage(image)
        Dim attributes As New Imaging.ImageAttributes()
        Dim colorMatrix As New Imaging.ColorMatrix()
        ' Halving alpha lets each offset copy blend with what is already drawn rather than cover
        ' it.
        colorMatrix.Matrix33 = 0.5F
        attributes.SetColorMatrix(colorMatrix)

        ' Send the image to blur as much as the blur force
        For x = -BlurForce To BlurForce
            ' The bitmap is drawn onto itself at every offset pair from -BlurForce to BlurForce.
            ' BlurForce 1 gives 9 draws and 2 gives 25. BlurForce 0 gives a single draw in place,
            ' and a negative value skips the loops and returns the image unchanged.
            For y = -BlurForce To BlurForce
                g.DrawImage(image, New Rectangle(x, y, image.Width, image.Height), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attributes)
            Next
        Next

        attributes.Dispose()
        g.Dispose()

        Return image
    End Function

    ''' <summary>
    ''' Changes the pixel color values of an image using ColorMatrix
    ''' </summary>
    ''' <param name="b">Drawing.Image</param>
    ''' <param name="color">The color to tint the image</param>
    ''' <param name="intensity">The intensity of the color tint. 1.0 and above.</param>
    ''' <returns>Drawing.Image</returns>
    Public Shared Function Tint(ByVal b As Image, ByVal color As Color, ByVal intensity As Single) As Image
        ' Returns a new bitmap. The matrix adds color/255 × intensity to each channel. Example:
        ' color (255,128,0) at intensity 0.5 adds 0.5 to red and about 0.25 to green, brightening
        ' toward the tint while alpha is kept.
        Dim bmp As New Bitmap(b.Width, b.Height)
        Dim ia As New Imaging.ImageAttributes()
        Dim colorMatrix As New Imaging.ColorMatrix(New Single()() _
        {
            New Single() {1, 0, 0, 0, 0},
            New Single() {0, 1, 0, 0, 0},
            New Single() {0, 0, 1, 0, 0},
            New Single() {0, 0, 0, 1, 0},
            New Single() {color.R / 255.0 * intensity, color.G / 255.0 * intensity, color.B / 255.0 * intensity, 0, 1}
        })

        ia.SetColorMatrix(colorMatrix)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.DrawImage(b, New Rectangle(0, 0, b.Width, b.Height), 0, 0, b.Width, b.Height, GraphicsUnit.Pixel, ia)
        g.Dispose()
        ia.Dispose()
        Return bmp
    End Function

    Public Shared Function ColorOverlay(_img As Image, _Color As Color) As Image
        ' Overlay_ yields a black silhouette, then the shift from black to _Color paints every
        ' pixel _Color with its original alpha. The silhouette is disposed when the Using block
        ' exits, after the returned bitmap has been built.
        Using silhouette = Overlay_(_img, _Color)
            Return ColorOverlay_(silhouette, Color.Black, _Color)
        End Using
    End Function

    Public Shared Function Sepia(ByVal bmpImage As Bitmap) As Bitmap
        Dim clr As Color
        Dim alpha, oldRed, oldGreen, oldBlue, newRed As Integer
        Dim newgreen, newblue As Integer
        ' Works pixel by pixel in place on bmpImage, row by row.
        For imgHeight As Integer = 0 To bmpImage.Height - 1
            For imgWidth As Integer = 0 To bmpImage.Width - 1
                clr = bmpImage.GetPixel(imgWidth, imgHeight)
                alpha = clr.A
                oldRed = clr.R
                oldGreen = clr.G
                oldBlue = clr.B
                ' Sepia weights; sums above 255 are capped, and the old* variables are reused to
                ' hold the capped outputs. Example: white (255,255,255) gives 345, 307 and 239, so
                ' it ends as (255,255,239). Alpha is copied unchanged.
                newRed = CInt(0.393 * oldRed + 0.769 * oldGreen + 0.189 * oldBlue)
                newgreen = CInt(0.349 * oldRed + 0.686 * oldGreen + 0.168 * oldBlue)
                newblue = CInt(0.272 * oldRed + 0.534 * oldGreen + 0.131 * oldBlue)
                If newRed > 255 Then
                    oldRed = 255
                Else
                    oldRed = newRed
                End If
                If newgreen > 255 Then
                    oldGreen = 255
                Else
                    oldGreen = newgreen
                End If
                If newblue > 255 Then
                    oldBlue = 255
                Else
                    oldBlue = newblue
                End If
                bmpImage.SetPixel(imgWidth, imgHeight, Color.FromArgb(alpha, oldRed, oldGreen, oldBlue))
            Next
        Next
        Return bmpImage
    End Function

    Public Shared Function Negative(bmpImage As Bitmap) As Bitmap
        Dim imgAttribute As New System.Drawing.Imaging.ImageAttributes()
        Dim clrMatrix As New System.Drawing.Imaging.ColorMatrix()
        ' A scale of -1 plus a translation of 1 maps each channel c to 1 - c, so (200,50,0)
        ' becomes (55,205,255). Alpha keeps its identity entry.
        clrMatrix.Matrix00 = -1.0F
        clrMatrix.Matrix11 = -1.0F
        clrMatrix.Matrix22 = -1.0F
        clrMatrix.Matrix40 = 1.0F
        clrMatrix.Matrix41 = 1.0F
        clrMatrix.Matrix42 = 1.0F
        imgAttribute.SetColorMatrix(clrMatrix)
        Dim srcRect As New Rectangle(0, 0, bmpImage.Width, bmpImage.Height)
        Dim g As Graphics = Graphics.FromImage(bmpImage)
        ' SourceCopy makes the drawn pixels replace the bitmap's own pixels rather than blend over
        ' them; this matters because the image is drawn onto itself.
        g.CompositingMode = Drawing2D.CompositingMode.SourceCopy
        g.DrawImage(bmpImage, srcRect, srcRect.X, srcRect.Y, srcRect.Width, srcRect.Height, GraphicsUnit.Pixel, imgAttribute)
        g.Dispose()
        imgAttribute.Dispose()
        Return bmpImage
    End Function


    Public Shared Function XRay(ByVal bmpImage As Bitmap) As Bitmap
        Dim imgWidth As Integer
        Dim imgHeight As Integer
        Dim grayscale As Integer
        For imgWidth = 0 To bmpImage.Width - 1
            For imgHeight = 0 To bmpImage.Height - 1
                ' Takes the integer average of the three channels. Example: (30,60,90) gives 60.
                ' Color.FromArgb with three arguments sets alpha to 255, so transparency is lost
                ' here.
                grayscale = (CInt(bmpImage.GetPixel(imgWidth, imgHeight).R) + bmpImage.GetPixel(imgWidth, imgHeight).G + bmpImage.GetPixel(imgWidth, imgHeight).B) \ 3
                bmpImage.SetPixel(imgWidth, imgHeight, Color.FromArgb(grayscale, grayscale, grayscale))
            Next imgHeight
        Next imgWidth
        ' Then inverts as Negative does, so 60 becomes 195. No SourceCopy is set, but every pixel
        ' is opaque by now, so drawing over it yields the source pixels.
        Dim imgAttribute As New System.Drawing.Imaging.ImageAttributes()
        Dim clrMatrix As New System.Drawing.Imaging.ColorMatrix()
        clrMatrix.Matrix00 = -1.0F
        clrMatrix.Matrix11 = -1.0F
        clrMatrix.Matrix22 = -1.0F
        clrMatrix.Matrix40 = 1.0F
        clrMatrix.Matrix41 = 1.0F
        clrMatrix.Matrix42 = 1.0F
        imgAttribute.SetColorMatrix(clrMatrix)
        Dim srcRect As New Rectangle(0, 0, bmpImage.Width, bmpImage.Height)
        Dim g As Graphics = Graphics.FromImage(bmpImage)
        g.DrawImage(bmpImage, srcRect, srcRect.X, srcRect.Y, srcRect.Width, srcRect.Height, GraphicsUnit.Pixel, imgAttribute)
        g.Dispose()
        imgAttribute.Dispose()
        Return bmpImage
    End Function


    Public Shared Function Edge(ByVal bmpImage As Bitmap) As Bitmap
        ' Reads come from this copy, so pixels already set to black or transparent do not feed
        ' later kernel sums.
        Dim bmpTemp As New Bitmap(bmpImage)
        Dim imgWidth As Integer = bmpTemp.Width
        Dim imgHeight As Integer = bmpTemp.Height
        ' MatrixX and MatrixY are Sobel kernels indexed (dy+1, dx+1) below, so MatrixX measures
        ' change across x and MatrixY measures change across y.
        Dim MatrixX As Integer(,) = New Integer(2, 2) {
          {-1, 0, 1},
          {-2, 0, 2},
          {-1, 0, 1}
        }
        Dim MatrixY As Integer(,) = New Integer(2, 2) {
          {1, 2, 1},
          {0, 0, 0},
          {-1, -2, -1}
        }
        ' Channel arrays are indexed (x, y), matching the GetPixel argument order.
        Dim clrRedImg As Integer(,) = New Integer(imgWidth - 1, imgHeight - 1) {}
        Dim clrGreenImg As Integer(,) = New Integer(imgWidth - 1, imgHeight - 1) {}
        Dim clrBlueImg As Integer(,) = New Integer(imgWidth - 1, imgHeight - 1) {}
        ' This is compared against squared gradient sums: 16384 is 128 squared, so a pixel turns
        ' transparent only when every channel's gradient magnitude is at most 128.
        Dim threshold As Integer = 16384
        For i = 0 To imgWidth - 1
            For j = 0 To imgHeight - 1
                clrRedImg(i, j) = bmpTemp.GetPixel(i, j).R
                clrGreenImg(i, j) = bmpTemp.GetPixel(i, j).G
                clrBlueImg(i, j) = bmpTemp.GetPixel(i, j).B
            Next j
        Next i
        Dim RX As Integer = 0
        Dim GX As Integer = 0
        Dim BX As Integer = 0
        Dim RY As Integer = 0
        Dim GY As Integer = 0
        Dim BY As Integer = 0
        Dim red As Integer = 0
        Dim green As Integer = 0
        Dim blue As Integer = 0
        ' Skips the outer one-pixel border, which keeps its original colors. Images under 3 pixels
        ' wide or high come back unchanged.
        For i = 1 To bmpTemp.Width - 1 - 1
            For j = 1 To bmpTemp.Height - 1 - 1
                RX = 0
                RY = 0
                GX = 0
                GY = 0
                BX = 0
                BY = 0
                red = 0
                green = 0
                blue = 0
                For dy = -1 To 1
                    For dx = -1 To 1
                        red = clrRedImg(i + dx, j + dy)
                        RX += MatrixX(dy + 1, dx + 1) * red
                        RY += MatrixY(dy + 1, dx + 1) * red
                        green = clrGreenImg(i + dx, j + dy)
                        GX += MatrixX(dy + 1, dx + 1) * green
                        GY += MatrixY(dy + 1, dx + 1) * green
                        blue = clrBlueImg(i + dx, j + dy)
                        BX += MatrixX(dy + 1, dx + 1) * blue
                        BY += MatrixY(dy + 1, dx + 1) * blue
                    Next dx
                Next dy
                ' Example: a vertical step from 0 to 255 in red gives RX = (1+2+1)·255 = 1020.
                ' Since 1020² far exceeds 16384, the pixel becomes black.
                If (RX * RX + RY * RY <= threshold) AndAlso (GX * GX + GY * GY <= threshold) AndAlso (BX * BX + BY * BY <= threshold) Then
                    bmpImage.SetPixel(i, j, Color.Transparent)
                Else
                    bmpImage.SetPixel(i, j, Color.Black)
                End If
            Next j
        Next i
        bmpTemp.Dispose()
        Return bmpImage
    End Function


    Public Shared Function SetImageBackColor(ByVal _bImg As Image, ByVal _c As Color) As Image
        ' Any exception, including a Nothing image, returns Nothing.
        Try
            Dim bmp As Bitmap = New Bitmap(_bImg.Width, _bImg.Height)
            Dim myg As Graphics = Graphics.FromImage(bmp)
            With myg
                .CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
                .InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                .SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighQuality
                .TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            End With
            ' Filling first and drawing the image over the fill makes transparent areas show _c
            ' and lets half-transparent pixels blend with it. Example: a 50% white pixel on black
            ' comes out mid gray.
            Dim sb As SolidBrush = New SolidBrush(_c)

            '/ Fill sb To bmp graphics from 0,0 to width,height
            myg.FillRectangle(sb, New RectangleF(0, 0, _bImg.Width, _bImg.Height))
            '/ Draw image from original bitmap, from original width, height to
            '/ newly defined bmp graphics at the same sizes. Drawing bmp to
            '/ the same sizes will retain the same quailty as the original image
            myg.DrawImage(_bImg, New Rectangle(0, 0, _bImg.Width, _bImg.Height),
            New Rectangle(0, 0, _bImg.Width, _bImg.Height),
            GraphicsUnit.Pixel)
            sb.Dispose()
            myg.Dispose()
            myg = Nothing
            Return bmp
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

End Class
