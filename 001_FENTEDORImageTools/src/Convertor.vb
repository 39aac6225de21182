Imports Svg

Public Module Convertor

    ''' <summary>
    ''' Decodes image bytes. The stream stays open, as GDI+ reads from it for the image's life.
    ''' </summary>
    Public Function ImageFromByte(ByVal _Bytes As Byte()) As Image
        Return Image.FromStream(New IO.MemoryStream(_Bytes))
    End Function

    ''' <summary>
    ''' Renders the SVG file at _width pixels wide; the height follows the document's aspect ratio.
    ''' </summary>
    Public Function ImagreFromSvgFile(ByVal _Path As String, ByVal _width As Integer) As Image
        Return SvgDocument.Open(Of SvgDocument)(_Path).Draw(_width, 0)
    End Function

End Module
