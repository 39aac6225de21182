' Stands in for SharpShell (the shell-extension library): a server and its kind.
Namespace SharpShell

    ''' <summary>A shell-extension server: a class that Windows Explorer loads through COM.</summary>
    Public Interface ISharpShellServer
        ReadOnly Property ServerType As ServerType
    End Interface

    ''' <summary>The kind of shell extension a server is; it decides where the server is registered.</summary>
    Public Enum ServerType
        ShellContextMenu
        ShellIconOverlayHandler
    End Enum

End Namespace
