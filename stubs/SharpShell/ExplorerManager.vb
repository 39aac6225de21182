' Stands in for SharpShell's SharpShell.Diagnostics.ExplorerManager. Windows Explorer, the host program,
' is not here: a plain stand-in.
Namespace SharpShell.Diagnostics

    Public Class ExplorerManager

        ''' <summary>Would restart Windows Explorer so it loads the changed servers; there is no Explorer to restart.</summary>
        Public Shared Sub RestartExplorer()
        End Sub

    End Class

End Namespace
