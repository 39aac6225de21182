' Stands in for SharpShell's ServerManager: finds the servers in a server assembly.
Imports System.Reflection
Imports SharpShell

Namespace ServerManager

    ''' <summary>One server found in an assembly.</summary>
    Public Class ServerEntry
        Public Property Server As ISharpShellServer
    End Class

    Public Class ServerManagerApi

        ''' <summary>Loads the assembly at <paramref name="path"/> and makes one instance of each class in it that is a server.</summary>
        Public Shared Function LoadServers(path As String) As ServerEntry()
            Return (From t In Assembly.LoadFrom(path).GetTypes()
                    Where t.IsClass AndAlso Not t.IsAbstract AndAlso GetType(ISharpShellServer).IsAssignableFrom(t)
                    Select New ServerEntry With {.Server = CType(Activator.CreateInstance(t), ISharpShellServer)}).ToArray()
        End Function

    End Class

End Namespace
