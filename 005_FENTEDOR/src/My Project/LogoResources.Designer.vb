Imports System.Resources

Namespace My.Resources

    ''' <summary>The program's icon and logo, read from LogoResources.resx.</summary>
    Friend Module LogoResources
        Private mResourceManager As ResourceManager

        Friend ReadOnly Property ResourceManager As ResourceManager
            Get
                If mResourceManager Is Nothing Then mResourceManager = New ResourceManager("LogoResources", GetType(LogoResources).Assembly)
                Return mResourceManager
            End Get
        End Property

        Friend ReadOnly Property Icon As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Icon"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PDFLogo As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PDFLogo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
