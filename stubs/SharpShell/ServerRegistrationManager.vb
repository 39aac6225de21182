' Stands in for SharpShell's SharpShell.ServerRegistration: installs and registers a server in the registry.
Imports Microsoft.Win32

Namespace SharpShell.ServerRegistration

    ''' <summary>The view of the registry a step writes in.</summary>
    Public Enum RegistrationType
        OS32Bit
        OS64Bit
    End Enum

    ''' <summary>
    ''' Install writes the server's COM class entry (HKCR\CLSID\{class id}), register writes the entry that
    ''' hands the class to Explorer for the server's type. Unregister and uninstall delete them again; what
    ''' is already gone is no fault. Whatever the registry refuses throws.
    ''' </summary>
    Public Class ServerRegistrationManager

        Public Shared Sub InstallServer(server As ISharpShellServer, registrationType As RegistrationType, codeBase As Boolean)
            Dim type = server.GetType()
            Using root = OpenView(RegistryHive.ClassesRoot, registrationType),
                  key = root.CreateSubKey(ClassKey(server)),
                  inproc = key.CreateSubKey("InprocServer32")
                key.SetValue("", type.FullName)
                inproc.SetValue("", "mscoree.dll")
                inproc.SetValue("ThreadingModel", "Both")
                inproc.SetValue("Class", type.FullName)
                inproc.SetValue("Assembly", type.Assembly.FullName)
                If codeBase Then inproc.SetValue("CodeBase", type.Assembly.CodeBase)
            End Using
        End Sub

        Public Shared Sub UninstallServer(server As ISharpShellServer, registrationType As RegistrationType)
            Using root = OpenView(RegistryHive.ClassesRoot, registrationType)
                root.DeleteSubKeyTree(ClassKey(server), False)
            End Using
        End Sub

        Public Shared Sub RegisterServer(server As ISharpShellServer, registrationType As RegistrationType)
            Dim hive As RegistryHive, path As String = Nothing
            HandlerKey(server, hive, path)
            Using root = OpenView(hive, registrationType), key = root.CreateSubKey(path)
                key.SetValue("", server.GetType().GUID.ToString("B"))
            End Using
        End Sub

        Public Shared Sub UnregisterServer(server As ISharpShellServer, registrationType As RegistrationType)
            Dim hive As RegistryHive, path As String = Nothing
            HandlerKey(server, hive, path)
            Using root = OpenView(hive, registrationType)
                root.DeleteSubKeyTree(path, False)
            End Using
        End Sub

        Private Shared Function OpenView(hive As RegistryHive, registrationType As RegistrationType) As RegistryKey
            Return RegistryKey.OpenBaseKey(hive, If(registrationType = RegistrationType.OS64Bit, RegistryView.Registry64, RegistryView.Registry32))
        End Function

        Private Shared Function ClassKey(server As ISharpShellServer) As String
            Return "CLSID\" & server.GetType().GUID.ToString("B")
        End Function

        ' Where Explorer looks for a server of this type, named by the server's class.
        Private Shared Sub HandlerKey(server As ISharpShellServer, ByRef hive As RegistryHive, ByRef path As String)
            If server.ServerType = ServerType.ShellIconOverlayHandler Then
                hive = RegistryHive.LocalMachine
                path = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\" & server.GetType().Name
            Else
                hive = RegistryHive.ClassesRoot
                path = "*\shellex\ContextMenuHandlers\" & server.GetType().Name
            End If
        End Sub

    End Class

End Namespace
