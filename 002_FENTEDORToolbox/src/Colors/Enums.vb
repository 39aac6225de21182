Namespace Colors.Enums

    ''' <summary>
    ''' The colour schemes RGB.CompoundColors builds around a colour.
    ''' </summary>
    Public Enum CompoundModes
        SplitComplements
        Triads
        Tetrads
        Quintads
        Analogous
    End Enum

End Namespace
