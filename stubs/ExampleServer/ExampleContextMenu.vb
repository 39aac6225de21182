' An example server for the SharpShell stand-in (stands in for a real shell extension such as a context menu).
Imports System.Runtime.InteropServices
Imports SharpShell

<Guid("079dddf9-51c5-4a5c-b83b-95dc2f184c5a")>
Public Class ExampleContextMenu
    Implements ISharpShellServer

    Public ReadOnly Property ServerType As ServerType Implements ISharpShellServer.ServerType
        Get
            Return ServerType.ShellContextMenu
        End Get
    End Property

End Class
