Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Advanced
Imports PdfSharp.Pdf.Filters
Imports PdfSharp.Pdf.IO

Namespace FENTEDOR.PDF.SplitMerge
    Public Class clsHelper
        ''' <summary>
        ''' The options of the compress page (chkCompressImage, chkOptimizeContents, chkOptimizeFonts,
        ''' chkRemoveMetaData); frmMain keeps them in step with its check boxes, which start checked.
        ''' </summary>
        Public Shared CompressImages As Boolean = True
        Public Shared OptimizeContents As Boolean = True
        Public Shared OptimizeFonts As Boolean = True
        Public Shared RemoveMetaData As Boolean = True

        ''' <summary>
        ''' Writes path to output as far as PDFsharp does the work: RGB images re-encoded as JPEG at
        ''' quality (5-100) where that is smaller, unfiltered page, form and font streams deflated, and
        ''' the document information emptied (PDFsharp writes its XMP from it). password is "" for an
        ''' open file.
        ''' </summary>
        Public Shared Sub CompressPdf(path As String, output As String, quality As Integer, password As String)
            Using doc As PdfDocument = OpenEditable(path, password)
                For Each obj As PdfObject In doc.Internals.GetAllObjects()
                    Dim dict As PdfDictionary = TryCast(obj, PdfDictionary)
                    If dict Is Nothing Then Continue For
                    Dim subtype As String = dict.Elements.GetName("/Subtype")
                    If CompressImages AndAlso subtype = "/Image" AndAlso dict.Stream IsNot Nothing Then
                        RecompressImage(dict, quality)
                    ElseIf OptimizeContents AndAlso subtype = "/Form" AndAlso dict.Stream IsNot Nothing Then
                        dict.Stream.Zip()
                    ElseIf OptimizeFonts AndAlso dict.Elements.GetName("/Type") = "/FontDescriptor" Then
                        For Each key In {"/FontFile", "/FontFile2", "/FontFile3"}
                            Dim font As PdfDictionary = TryCast(dict.Elements.GetReference(key)?.Value, PdfDictionary)
                            If font?.Stream IsNot Nothing Then font.Stream.Zip()
                        Next
                    End If
                Next
                If OptimizeContents Then
                    doc.Options.CompressContentStreams = True
                    doc.Options.FlateEncodeMode = PdfFlateEncodeMode.BestCompression
                    For Each page As PdfPage In doc.Pages
                        For Each item In page.Contents.Elements
                            Dim content As PdfDictionary = TryCast(TryCast(item, PdfReference)?.Value, PdfDictionary)
                            If content?.Stream IsNot Nothing Then content.Stream.Zip()
                        Next
                    Next
                End If
                If RemoveMetaData Then
                    doc.Info.Elements.Clear()
                End If
                doc.Save(output)
            End Using
        End Sub

        ''' <summary>
        ''' Opens a file to be changed and saved. PDFsharp opens a file in Modify mode only with its
        ''' owner password, so a file opened without it (one with an owner password only, or one given
        ''' its user password) comes as a new document holding its pages with their annotations. A
        ''' wrong or missing password throws.
        ''' </summary>
        Public Shared Function OpenEditable(path As String, password As String) As PdfDocument
            Try
                Return PdfReader.Open(path, password, PdfDocumentOpenMode.Modify)
            Catch ex As PdfReaderException
                Using src As PdfDocument = PdfReader.Open(path, password, PdfDocumentOpenMode.Import)
                    Dim doc As New PdfDocument
                    For Each page As PdfPage In src.Pages
                        doc.AddPage(page)
                    Next
                    Return doc
                End Using
            End Try
        End Function

        ''' <summary>
        ''' An 8-bit DeviceRGB image, stored as JPEG or deflated without predictor, gets the JPEG of
        ''' the given quality when that is smaller. Others (masks, CMYK, grey, predictors) stay.
        ''' </summary>
        Private Shared Sub RecompressImage(img As PdfDictionary, quality As Integer)
            Dim filter As String = TryCast(img.Elements("/Filter"), PdfName)?.Value
            If img.Elements.GetName("/ColorSpace") <> "/DeviceRGB" OrElse img.Elements.GetInteger("/BitsPerComponent") <> 8 _
                OrElse img.Elements.ContainsKey("/Mask") OrElse img.Elements.ContainsKey("/DecodeParms") Then Return
            Dim bmp As Bitmap
            If filter = "/DCTDecode" Then
                bmp = New Bitmap(New MemoryStream(img.Stream.Value))
            ElseIf filter = "/FlateDecode" Then
                Dim w As Integer = img.Elements.GetInteger("/Width"), h As Integer = img.Elements.GetInteger("/Height")
                Dim raw As Byte() = Filtering.Decode(img.Stream.Value, "/FlateDecode")
                bmp = New Bitmap(w, h, PixelFormat.Format24bppRgb)
                Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, w, h), ImageLockMode.WriteOnly, bmp.PixelFormat)
                Dim rows(data.Stride * h - 1) As Byte
                ' PDF rows are RGB without padding; the bitmap's are BGR padded to the stride.
                For y As Integer = 0 To h - 1
                    For x As Integer = 0 To w - 1
                        Dim s As Integer = (y * w + x) * 3, d As Integer = y * data.Stride + x * 3
                        rows(d) = raw(s + 2) : rows(d + 1) = raw(s + 1) : rows(d + 2) = raw(s)
                    Next
                Next
                Marshal.Copy(rows, 0, data.Scan0, rows.Length)
                bmp.UnlockBits(data)
            Else
                Return
            End If
            Using ms As New MemoryStream
                Dim codec = ImageCodecInfo.GetImageEncoders().First(Function(c) c.FormatID = ImageFormat.Jpeg.Guid)
                Dim params As New EncoderParameters(1)
                params.Param(0) = New EncoderParameter(Encoder.Quality, CLng(quality))
                bmp.Save(ms, codec, params)
                bmp.Dispose()
                If ms.Length < img.Stream.Value.Length Then
                    img.Stream.Value = ms.ToArray()
                    img.Elements.SetName("/Filter", "/DCTDecode")
                End If
            End Using
        End Sub
    End Class
End Namespace
