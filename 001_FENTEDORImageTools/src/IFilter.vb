''' <summary>
''' Contract for a filter that maps one input image to an output image.
''' </summary>
Public Interface IFilter

    Function ExecuteFilter(inputImage As Image) As Image

End Interface
