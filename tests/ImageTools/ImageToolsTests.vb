Imports System.Windows.Forms
Imports FENTEDOR.ImageTools

Namespace ImageTools

Friend Module Img
    ''' <summary>A w×h bitmap of one colour.</summary>
    Public Function Solid(w As Integer, h As Integer, c As Color) As Bitmap
        ' A new Bitmap(w, h) is 32-bit ARGB, and Clear sets every pixel's alpha as well, so a
        ' partly transparent colour stays partly transparent.
        Dim b As New Bitmap(w, h)
        Using g = Graphics.FromImage(b)
            g.Clear(c)
        End Using
        Return b
    End Function

    ''' <summary>
    ''' Colour-matrix filters round their results, so values are compared with a tolerance. Both
    ''' ends count: an expected 140 with tol 2 accepts 138 to 142.
    ''' </summary>
    Public Sub Near(expected As Integer, actual As Integer, Optional tol As Integer = 2)
        Assert.InRange(actual, expected - tol, expected + tol)
    End Sub

    Public Function TempFile(ext As String) As String
        ' A GUID file name cannot clash with other files or with another run. Each caller deletes
        ' the file itself.
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ext)
    End Function
End Module

Public Class LoadingTests

    <Fact> Public Sub LoadImage_FromPathAndBytes_EmptyPathGivesNothing()
        Dim p = TempFile(".png")
        Solid(3, 2, Color.FromArgb(255, 10, 20, 30)).Save(p, Imaging.ImageFormat.Png)
        ' Both overloads must decode the same file to the same size and the same pixel colour.
        For Each img In {LoadImage(p), LoadImage(IO.File.ReadAllBytes(p))}
            Assert.Equal(New Size(3, 2), img.Size)
            Assert.Equal(Color.FromArgb(255, 10, 20, 30), CType(img, Bitmap).GetPixel(1, 1))
        Next
        Assert.Null(LoadImage(""))
        IO.File.Delete(p)
    End Sub

    <Fact> Public Sub LoadSvgImage_RendersAtWidth()
        Dim p = TempFile(".svg")
        ' The SVG is 20×10 and filled with one red rectangle. Drawn at width 40, the height must
        ' scale by the same factor, 40/20 = 2, giving 10 × 2 = 20.
        IO.File.WriteAllText(p, "<svg xmlns=""http://www.w3.org/2000/svg"" width=""20"" height=""10""><rect width=""20"" height=""10"" fill=""#ff0000""/></svg>")
        Dim img = CType(LoadSvgImage(p, 40), Bitmap)
        Assert.Equal(New Size(40, 20), img.Size)
        ' The centre pixel (20, 10) lies inside the scaled rectangle, so it must be opaque red.
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), img.GetPixel(20, 10))
        Assert.Null(LoadSvgImage("", 40))
        IO.File.Delete(p)
    End Sub
End Class

Public Class FilterTests

    <Fact> Public Sub SetOpacity_ScalesAlpha()
        ' An alpha of 200 at 50 percent opacity becomes 200 × 0.5 = 100.
        Near(100, Filters.SetOpacity(Solid(2, 2, Color.FromArgb(200, 10, 20, 30)), 50).GetPixel(0, 0).A)
    End Sub

    <Fact> Public Sub GrayScale_WeightsChannels_NothingGivesNothing()
        Dim c = CType(Filters.GrayScale(Solid(2, 2, Color.FromArgb(100, 150, 200))), Bitmap).GetPixel(0, 0)
        ' A plain mean of 100, 150 and 200 would be 150. The expected 140 shows that the channels
        ' are weighted, with green counting most, and that R, G and B come out equal.
        Near(140, c.R) : Near(140, c.G) : Near(140, c.B)
        Assert.Null(Filters.GrayScale(Nothing))
    End Sub

    <Fact> Public Sub GausianBlur_MixesEdgeInPlace()
        Dim b = Solid(10, 10, Color.Black)
        Using g = Graphics.FromImage(b)
            ' The left half, columns 0 to 4, stays black and the right half, columns 5 to 9, is
            ' white, so there is one vertical edge between columns 4 and 5.
            g.FillRectangle(Brushes.White, 5, 0, 5, 10)
        End Using
        ' Assert.Same shows that the blur works on the given bitmap and returns it, not a copy.
        Assert.Same(b, Filters.GausianBlur(b))
        ' Column 4, next to the edge, must be a mix of the two sides. Column 8 is three columns
        ' inside the white half and must stay pure white.
        Assert.InRange(CInt(b.GetPixel(4, 5).R), 1, 254)
        Assert.Equal(255, CInt(b.GetPixel(8, 5).R))
    End Sub

    <Fact> Public Sub Tint_AddsColour_InputUnchanged()
        Dim src = Solid(2, 2, Color.Black)
        Dim c = CType(Filters.Tint(src, Color.FromArgb(128, 0, 0), 1), Bitmap).GetPixel(0, 0)
        Near(128, c.R) : Assert.Equal(0, CInt(c.G)) : Assert.Equal(0, CInt(c.B))
        Assert.Equal(Color.FromArgb(255, 0, 0, 0), src.GetPixel(0, 0))
    End Sub

    <Fact> Public Sub ColorOverlay_OpaqueBecomesColour_TransparentStays()
        Dim src = Solid(2, 1, Color.Red)
        src.SetPixel(1, 0, Color.Transparent)
        Dim r = CType(Filters.ColorOverlay(src, Color.Blue), Bitmap)
        ' The opaque pixel takes the overlay colour in full. The transparent pixel keeps alpha 0,
        ' so the overlay follows the image's shape.
        Assert.Equal(Color.FromArgb(255, 0, 0, 255), r.GetPixel(0, 0))
        Assert.Equal(0, CInt(r.GetPixel(1, 0).A))
    End Sub

    <Fact> Public Sub Sepia_CapsAndKeepsAlpha()
        Dim b = Solid(2, 1, Color.White)
        b.SetPixel(1, 0, Color.FromArgb(128, 100, 100, 100))
        Filters.Sepia(b)
        ' For white, only blue stays below 255, at 239. Red and green hit the top and are held at
        ' 255 instead of wrapping round.
        Assert.Equal(Color.FromArgb(255, 255, 255, 239), b.GetPixel(0, 0))
        Dim c = b.GetPixel(1, 0)
        ' The half-transparent grey pixel keeps its alpha of 128 while its colour moves to about
        ' 135, 120 and 94.
        Assert.Equal(128, CInt(c.A)) : Near(135, c.R) : Near(120, c.G) : Near(94, c.B)
    End Sub

    <Fact> Public Sub Negative_InvertsInPlace_AlphaKept()
        Dim b = Solid(2, 2, Color.FromArgb(128, 100, 150, 50))
        Assert.Same(b, Filters.Negative(b))
        Dim c = b.GetPixel(0, 0)
        ' Each channel becomes 255 minus its value, for example 255 − 100 = 155, while alpha stays
        ' at 128. Assert.Same shows the change is made in place.
        Near(128, c.A) : Near(155, c.R) : Near(105, c.G) : Near(205, c.B)
    End Sub

    <Fact> Public Sub XRay_InvertedGray_Opaque()
        Dim c = Filters.XRay(Solid(2, 2, Color.FromArgb(100, 90, 60, 30))).GetPixel(0, 0)
        Assert.Equal(255, CInt(c.A))
        ' A result of 195 for every channel is 255 − 60, that is, an inverted grey. The alpha
        ' becomes 255 even though the input's alpha was 100.
        Near(195, c.R) : Near(195, c.G) : Near(195, c.B)
    End Sub

    <Fact> Public Sub Edge_BlackOnEdge_TransparentElsewhere_FrameKept()
        Dim b = Solid(6, 6, Color.Black)
        Using g = Graphics.FromImage(b)
            ' Columns 0 to 2 stay black and columns 3 to 5 become white, so the edge lies between
            ' columns 2 and 3.
            g.FillRectangle(Brushes.White, 3, 0, 3, 6)
        End Using
        Filters.Edge(b)
        ' Columns 1 and 4 each have the same colour on both sides, so they become fully
        ' transparent. Column 2 borders the white half and turns opaque black.
        Assert.Equal(0, CInt(b.GetPixel(1, 2).A))
        Assert.Equal(Color.FromArgb(255, 0, 0, 0), b.GetPixel(2, 2))
        Assert.Equal(0, CInt(b.GetPixel(4, 2).A))
        ' Pixel (5, 0) is on the image's border and keeps its original white, so the outer frame
        ' is not processed.
        Assert.Equal(Color.FromArgb(255, 255, 255, 255), b.GetPixel(5, 0))
    End Sub

    <Fact> Public Sub SetImageBackColor_FillsTransparent_NothingGivesNothing()
        Dim src = Solid(2, 1, Color.Red)
        src.SetPixel(1, 0, Color.Transparent)
        Dim r = CType(Filters.SetImageBackColor(src, Color.Blue), Bitmap)
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), r.GetPixel(0, 0))
        ' The opaque red pixel is kept, and only the transparent pixel takes the background
        ' colour.
        Assert.Equal(Color.FromArgb(255, 0, 0, 255), r.GetPixel(1, 0))
        Assert.Null(Filters.SetImageBackColor(Nothing, Color.Blue))
    End Sub
End Class

Public Class ResizeTests

    <Fact> Public Sub ResizeImage_WithAndWithoutAspectRatio()
        Dim src = Solid(400, 200, Color.Red)
        ' With the aspect ratio kept, 400×200 scaled into a 100×100 box uses the smaller factor,
        ' min(100/400, 100/200) = 0.25, which gives 100×50. With False the image is stretched to
        ' the exact size.
        Assert.Equal(New Size(100, 50), Resize.ResizeImage(src, New Size(100, 100)).Size)
        Assert.Equal(New Size(100, 100), Resize.ResizeImage(src, New Size(100, 100), False).Size)
        ' Fractional sizes are rounded rather than truncated: 10.6 gives 11, and 20.4 gives 20.
        Assert.Equal(New Size(11, 20), Resize.ResizeImage(src, New SizeF(10.6F, 20.4F), False).Size)
        Dim p = TempFile(".png")
        src.Save(p, Imaging.ImageFormat.Png)
        Assert.Equal(New Size(100, 50), Resize.ResizeImage(p, New Size(100, 100)).Size)
        Assert.Null(Resize.ResizeImage("", New Size(100, 100)))
        IO.File.Delete(p)
    End Sub

    <Fact> Public Sub AlignImageForIcon_PadsToSquareCentred()
        Dim tall = CType(Resize.AlignImageForIcon(Solid(4, 10, Color.Red)), Bitmap)
        Assert.Equal(New Size(10, 10), tall.Size)
        Assert.Equal(0, CInt(tall.GetPixel(1, 5).A))
        ' A 4-wide image in a 10-wide square is offset by (10 − 4) / 2 = 3, so columns 3 to 6 are
        ' red. Column 1 is padding and stays transparent.
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), tall.GetPixel(5, 5))
        ' A 10×4 image becomes 10×10 even when a 16×16 size is passed, so here the square follows
        ' the image's longer side.
        Assert.Equal(New Size(10, 10), Resize.AlignImageForIcon(Solid(10, 4, Color.Red), New Size(16, 16)).Size)
    End Sub

    <Fact> Public Sub CropImage_ExactArea_PixelForPixel()
        Dim src = Solid(20, 20, Color.Blue)
        src.SetPixel(10, 5, Color.Red)
        Dim r = CType(Resize.CropImage(src, 10, 5, 10, 10), Bitmap)
        Assert.Equal(New Size(10, 10), r.Size)
        ' The red pixel set at (10, 5) arrives at (0, 0) and its neighbour stays blue, which shows
        ' the crop is exact with no offset or smoothing.
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), r.GetPixel(0, 0))
        Assert.Equal(Color.FromArgb(255, 0, 0, 255), r.GetPixel(1, 0))
        r = CType(Resize.CropImage(src, New Point(10, 5), New Size(10, 10)), Bitmap)
        Assert.Equal(New Size(10, 10), r.Size)
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), r.GetPixel(0, 0))
    End Sub

    <Fact> Public Sub GetImageSize_FromBytesAndPath_BadFileEmpty()
        Dim p = TempFile(".png")
        Solid(7, 5, Color.Red).Save(p, Imaging.ImageFormat.Png)
        Assert.Equal(New Size(7, 5), Resize.GetImageSize(IO.File.ReadAllBytes(p)))
        Assert.Equal(New Size(7, 5), Resize.GetImageSize(p))
        IO.File.WriteAllText(p, "not an image")
        ' A file that cannot be read as an image gives Size.Empty instead of throwing.
        Assert.Equal(Size.Empty, Resize.GetImageSize(p))
        IO.File.Delete(p)
    End Sub
End Class

Public Class ScreenShotTests

    <Fact> Public Sub FullScreenImage_CapturesWindowOnScreen()
        ' The borderless red form covers screen pixels 100 to 299 on each axis, so the screen
        ' point (200, 200) falls inside it.
        Using f As New Form With {.BackColor = Color.Red, .FormBorderStyle = FormBorderStyle.None,
                                  .StartPosition = FormStartPosition.Manual, .Location = New Point(100, 100), .Size = New Size(200, 200)}
            f.Show()
            ' Twenty rounds of 50 ms, about one second in all, let the window appear and paint
            ' before the screen is captured.
            For i = 1 To 20
                Application.DoEvents()
                Threading.Thread.Sleep(50)
            Next
            Dim shot = CType(ScreenShot.FullScreenImage(), Bitmap)
            Assert.Equal(Screen.PrimaryScreen.Bounds.Size, shot.Size)
            Assert.Equal(Color.FromArgb(255, 255, 0, 0), shot.GetPixel(200, 200))
        End Using
    End Sub
End Class

End Namespace
