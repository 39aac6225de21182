''' <summary>
''' Holds FileIconSizes; its values are not contiguous, Jumbo being 4.
''' </summary>
Public Module Enums

    Public Enum FileIconSizes As Integer
        Large = 0
        Small = 1
        ExtraLarge = 2
        Jumbo = 4
    End Enum

End Module
