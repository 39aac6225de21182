Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Public Class Resize

    ''' <summary>
    ''' Draws the whole source image into a new bitmap of the computed size. With
    ''' preserveAspectRatio the result fits inside size and keeps its proportions; otherwise it is
    ''' stretched to exactly size. The input image is only read, and the caller gets a separate
    ''' Bitmap.
    ''' </summary>
    Public Shared Function ResizeImage(image As Image,
                     size As Size,
                     Optional preserveAspectRatio As Boolean = True) As Image
        If image Is Nothing Then Return Nothing
        Dim newWidth As Integer
        Dim newHeight As Integer
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            ' The smaller ratio is used so the result fits inside size. For example, 400×200 into
            ' 100×100 gives ratios 0.25 and 0.5, so the result is 100×50.
            Dim percentWidth As Single = CType(size.Width, Single) / CType(originalWidth, Single)
            Dim percentHeight As Single = CType(size.Height, Single) / CType(originalHeight, Single)
            Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
            ' A very thin image keeps at least one pixel. For example, 1000×1 into 10×10 gives 10×1.
            newWidth = Math.Max(1, CType(originalWidth * percent, Integer))
            ' CType from Single to Integer rounds to the nearest value rather than truncating, so
            ' a product such as 99.99999 caused by float error becomes 100, not 99.
            newHeight = Math.Max(1, CType(originalHeight * percent, Integer))
        Else
            newWidth = size.Width
            ' Here there is no minimum of one pixel, so a zero or negative size reaches the Bitmap
            ' constructor below, which throws an ArgumentException.
            newHeight = size.Height
        End If
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        ' The Using block releases the Graphics before the bitmap is returned. Drawing at 0,0 with
        ' the target width and height scales the full source to cover the whole new bitmap.
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

    ''' <summary>
    ''' Works like the Size overload, but the ratios use the fractional target. For example, 50×25.5
    ''' for a 200×100 image gives ratios 0.25 and 0.255, so the smaller 0.25 yields 50×25.
    ''' </summary>
    Public Shared Function ResizeImage(image As Image,
                     size As SizeF,
                     Optional preserveAspectRatio As Boolean = True) As Image
        If image Is Nothing Then Return Nothing
        Dim newWidth As Integer
        Dim newHeight As Integer
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            Dim percentWidth As Single = size.Width / CType(originalWidth, Single)
            Dim percentHeight As Single = size.Height / CType(originalHeight, Single)
            Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
            newWidth = Math.Max(1, CType(originalWidth * percent, Integer))
            newHeight = Math.Max(1, CType(originalHeight * percent, Integer))
        Else
            ' CInt rounds the fractional size to the nearest integer.
            newWidth = CInt(size.Width)
            newHeight = CInt(size.Height)
        End If
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

    ''' <summary>
    ''' Loads the image from imagePath through Codes.LoadImage, then sizes and draws it with the
    ''' same steps as the Size overload.
    ''' </summary>
    Public Shared Function ResizeImage(imagePath As String,
                     size As Size,
                     Optional preserveAspectRatio As Boolean = True) As Image

        Dim newWidth As Integer
        Dim newHeight As Integer

        ' An empty path makes LoadImage return Nothing, which is handled on the next line.
        Dim image As Image = Codes.LoadImage(imagePath)

        If image Is Nothing Then Return Nothing
        If preserveAspectRatio Then
            Dim originalWidth As Integer = image.Width
            Dim originalHeight As Integer = image.Height
            Dim percentWidth As Single = CType(size.Width, Single) / CType(originalWidth, Single)
            Dim percentHeight As Single = CType(size.Height, Single) / CType(originalHeight, Single)
            Dim percent As Single = If(percentHeight < percentWidth, percentHeight, percentWidth)
            newWidth = Math.Max(1, CType(originalWidth * percent, Integer))
            newHeight = Math.Max(1, CType(originalHeight * percent, Integer))
        Else
            newWidth = size.Width
            newHeight = size.Height
        End If
        Dim newImage As Image = New Bitmap(newWidth, newHeight)
        Using graphicsHandle As Graphics = Graphics.FromImage(newImage)
            graphicsHandle.InterpolationMode = InterpolationMode.HighQualityBicubic
            graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight)
        End Using
        Return newImage
    End Function

    ''' <summary>
    ''' Align Image For Icon
    ''' </summary>
    Public Shared Function AlignImageForIcon(_Image As Image) As Image
        ' Pads the image to a square whose side is its longer dimension and centres the shorter
        ' axis. The area outside the drawn image keeps the new bitmap's initial pixels. For
        ' example, 100×60 becomes 100×100 with the image drawn at y = 20. An image that is already
        ' square is returned as the same instance, not copied.
        If _Image Is Nothing Then Return Nothing

        If _Image.Width < _Image.Height Then
            Dim squareImage As New Bitmap(_Image.Height, _Image.Height)
            Dim g As Graphics = Graphics.FromImage(squareImage)
            ' An odd difference gives a half-pixel offset. For example, 60×101 is drawn at x =
            ' 20.5.
            Dim offset As Double = (_Image.Height - _Image.Width) / 2
            ' The source and destination rectangles have equal width and height, so the image is
            ' only shifted and never scaled.
            g.DrawImage(_Image,
                            New RectangleF(CSng(offset), 0, _Image.Width, _Image.Height),
                            New RectangleF(0, 0, _Image.Width, _Image.Height),
                            GraphicsUnit.Pixel)
            g.Dispose()
            ' Reassigning the parameter changes only the local reference, so the caller's image
            ' object is left unchanged.
            _Image = squareImage
        ElseIf _Image.Width > _Image.Height Then
            Dim squareImage As New Bitmap(_Image.Width, _Image.Width)
            Dim g As Graphics = Graphics.FromImage(squareImage)
            Dim offset As Double = (_Image.Width - _Image.Height) / 2
            g.DrawImage(_Image,
                            New RectangleF(0, CSng(offset), _Image.Width, _Image.Height),
                            New RectangleF(0, 0, _Image.Width, _Image.Height),
                            GraphicsUnit.Pixel)
            g.Dispose()
            _Image = squareImage
        End If

        Return _Image
    End Function

    ''' <summary>
    ''' Applies the same square padding as the overload above.
    ''' </summary>
    Public Shared Function AlignImageForIcon(_Image As Image, _size As Size) As Image
        If _Image Is Nothing Then Return _Image

        ' A portrait image is padded on the left and right, and a landscape image on the top and
        ' bottom, with the same centring arithmetic as the overload above.
        If _Image.Width < _Image.Height Then
            Dim squareImage As New Bitmap(_Image.Height, _Image.Height)
            Dim g As Graphics = Graphics.FromImage(squareImage)
            Dim offset As Double = (_Image.Height - _Image.Width) / 2
            g.DrawImage(_Image,
                            New RectangleF(CSng(offset), 0, _Image.Width, _Image.Height),
                            New RectangleF(0, 0, _Image.Width, _Image.Height),
                            GraphicsUnit.Pixel)
            g.Dispose()
            _Image = squareImage
        ElseIf _Image.Width > _Image.Height Then
            Dim squareImage As New Bitmap(_Image.Width, _Image.Width)
            Dim g As Graphics = Graphics.FromImage(squareImage)
            Dim offset As Double = (_Image.Width - _Image.Height) / 2
            g.DrawImage(_Image,
                            New RectangleF(0, CSng(offset), _Image.Width, _Image.Height),
                            New RectangleF(0, 0, _Image.Width, _Image.Height),
                            GraphicsUnit.Pixel)
            g.Dispose()
            _Image = squareImage
        End If

        Return _Image
    End Function

    ''' <summary>
    ''' Copies a _w×_h region that starts at (_x, _y) into a new bitmap at a 1:1 scale. For example,
    ''' 10, 20, 30, 40 copies columns 10–39 and rows 20–59 to the new bitmap's origin.
    ''' </summary>
    Public Shared Function CropImage(_nImage As Image, _x As Integer, _y As Integer, _w As Integer, _h As Integer) As Image
        Dim srcB As New Bitmap(_w, _h)
        Dim g As Graphics = Graphics.FromImage(srcB)

        g.DrawImage(_nImage, New Rectangle(0, 0, _w, _h),
                    New Rectangle(_x, _y, _w, _h), GraphicsUnit.Pixel)
        g.Dispose()

        Return srcB
    End Function

    ''' <summary>
    ''' Performs the same 1:1 region copy as the overload above, with the location and size passed
    ''' as a Point and a Size.
    ''' </summary>
    Public Shared Function CropImage(_nImage As Image, _loc As Point, _size As Size) As Image
        Dim srcB As New Bitmap(_size.Width, _size.Height)
        Dim g As Graphics = Graphics.FromImage(srcB)

        g.DrawImage(_nImage, New Rectangle(0, 0, _size.Width, _size.Height),
                    New Rectangle(_loc.X, _loc.Y, _size.Width, _size.Height), GraphicsUnit.Pixel)
        g.Dispose()

        Return srcB
    End Function

    ''' <summary>
    ''' Reads only the dimensions from encoded image bytes and does not keep the decoded image. Bad
    ''' or unsupported data raises an exception, which the Catch turns into 0×0.
    ''' </summary>
    Public Shared Function GetImageSize(_img As Byte()) As Size
        Try
            ' The nested Using blocks dispose the image before its stream. The order matters
            ' because an image from Image.FromStream needs its stream open for as long as the
            ' image is in use.
            Using strmImg As New System.IO.MemoryStream(_img)

                ' validateImageData False skips full validation, so only enough of the data is parsed
                ' to read the size.
                Using img As Image = Image.FromStream(strmImg, False, False)
                    Return img.Size
                End Using
            End Using
        Catch ex As Exception
            ' Nothing for a Size yields 0×0, so callers must treat Size.Empty as failure.
            Return Nothing
        End Try
    End Function


    Public Shared Function GetImageSize(_ImgPath As String) As Size
        Try
            ' Reads the whole file into memory first, so the file is already closed before
            ' decoding starts. A missing or unreadable file falls into the Catch like bad data
            ' does.
            Dim b As Byte() = FileIO.FileSystem.ReadAllBytes(_ImgPath)

            Using strmImg As New System.IO.MemoryStream(b)

                Using img As Image = Image.FromStream(strmImg, False, False)
                    Return img.Size
                End Using
            End Using
        Catch ex As Exception
            ' Gives the same 0×0 Size as the byte-array overload, so callers test for Size.Empty
            ' in both cases.
            Return Nothing
        End Try
    End Function

End Class
