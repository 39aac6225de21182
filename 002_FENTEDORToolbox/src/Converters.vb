''' <summary>
''' Conversions of values to display text.
''' </summary>
Public Module Converters

    ''' <summary>
    ''' A byte count as readable size text in steps of 1024, for example 512 gives "512 B" and
    ''' 1536 gives "1.5 KB".
    ''' </summary>
    Public Function SizeToString(bytes As Long) As String
        Dim units() As String = {"B", "KB", "MB", "GB", "TB", "PB"}
        Dim size As Double = bytes
        Dim unit As Integer = 0
        While Math.Abs(size) >= 1024 AndAlso unit < units.Length - 1
            size /= 1024
            unit += 1
        End While
        Return size.ToString("0.##") & " " & units(unit)
    End Function

End Module
