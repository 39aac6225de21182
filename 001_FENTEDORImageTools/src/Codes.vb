''' <summary>
''' Loads an Image from a file's bytes, an SVG file at a given width, or a byte array, all through
''' Convertor; an empty or Nothing path returns Nothing.
''' </summary>
Public Module Codes

    Public Function LoadImage(ByVal _Path As String) As Image
        If _Path = "" Then
            Return Nothing
        End If

        Return Convertor.ImageFromByte(FileIO.FileSystem.ReadAllBytes(_Path))
    End Function

    Public Function LoadSvgImage(ByVal _Path As String, _width As Integer) As Image
        If _Path = "" Then
            Return Nothing
        End If

        Return Convertor.ImagreFromSvgFile(_Path, _width)
    End Function

    Public Function LoadImage(ByVal _Image As Byte()) As Image
        Return Convertor.ImageFromByte(_Image)
    End Function

End Module
