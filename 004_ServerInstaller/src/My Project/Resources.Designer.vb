Namespace My.Resources

    ''' <summary>The program's images, read from Resources.resx.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ServerInstaller.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>The form's icon.</summary>
        Friend ReadOnly Property Install As Icon
            Get
                Return CType(ResourceManager.GetObject("Install"), Icon)
            End Get
        End Property

        ''' <summary>A step that worked.</summary>
        Friend ReadOnly Property Ok_16px As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ok_16px"), Bitmap)
            End Get
        End Property

        ''' <summary>A step that failed.</summary>
        Friend ReadOnly Property Cancel_16px As Bitmap
            Get
                Return CType(ResourceManager.GetObject("Cancel_16px"), Bitmap)
            End Get
        End Property

    End Module

End Namespace
