' Installs or removes a shell extension server whose assembly file name is read as text from a
' file named server.dll next to the executable. On load, a last command-line argument ending in /i
' or /u runs the matching handler and then exits the application. On a 32-bit operating system
' each handler only starts a batch file. Otherwise it loads the servers from the named assembly
' and runs separate install and register steps for the 32-bit and 64-bit registry views, each in
' its own Try so one failure does not stop the rest. Each step shows an ok or cancel image in its
' own picture box.
Imports ServerManager
Imports SharpShell.ServerRegistration
Imports SharpShell
Imports SharpShell.Diagnostics

Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Icon = My.Resources.Install

        ' When no arguments are given, Last is the executable path itself, so only an argument
        ' ending in /i or /u, in any case, triggers a silent run.
        Dim lastParam As String = Environment.GetCommandLineArgs().Last.ToLower

        If lastParam.EndsWith("/i") Then
            ' The handlers never read sender or e, so Nothing is passed for both.
            btnInstall_Click(Nothing, Nothing)
            ' Exits the application once the handler has returned.
            btnClose_Click(Nothing, Nothing)
            Exit Sub
        End If

        If lastParam.EndsWith("/u") Then
            btnUnInstall_Click(Nothing, Nothing)
            btnClose_Click(Nothing, Nothing)
            Exit Sub
        End If

    End Sub

    Private Sub btnInstall_Click(sender As Object, e As EventArgs) Handles btnInstall.Click

        Try


            ' The whole text of the file, including any trailing line break, becomes the file name
            ' joined to the folder path.
            Dim serverFileName As String = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\server.dll")
            Dim serverPath As String = My.Application.Info.DirectoryPath & "\" & serverFileName

            If Environment.Is64BitOperatingSystem = False Then

                ' Process.Start does not wait, so the ok image is shown as soon as the batch file
                ' starts, not when it finishes.
                Process.Start(My.Application.Info.DirectoryPath & "\install.bat")

                pbImage_1.Image = My.Resources.Ok_16px

                Exit Sub
            End If


            Dim servers = ServerManagerApi.LoadServers(serverPath)

            ' Only the first server is used; if the list is empty, the indexer throws and the
            ' outer Catch leaves all four icons unchanged.
            Dim s = servers(0)

            ' Register it.
            Try
                ServerRegistrationManager.InstallServer(s.Server, RegistrationType.OS32Bit, True)
                pbImage_1.Image = My.Resources.Ok_16px
            Catch ex As Exception
                pbImage_1.Image = My.Resources.Cancel_16px
            End Try
            Try
                ServerRegistrationManager.RegisterServer(s.Server, RegistrationType.OS32Bit)
                ' Runs after each successful register, so an icon overlay server can prompt twice,
                ' once per registry view.
                CheckIfRegisterOrUnregisterRequiresExplorerRestart(s.Server)
                pbImage_2.Image = My.Resources.Ok_16px

            Catch ex As Exception
                pbImage_2.Image = My.Resources.Cancel_16px
            End Try


            'For 64-bit shells there is also the 64-bit reg part
            Try
                ServerRegistrationManager.InstallServer(s.Server, RegistrationType.OS64Bit, True)
                pbImage_3.Image = My.Resources.Ok_16px

            Catch ex As Exception
                pbImage_3.Image = My.Resources.Cancel_16px
            End Try

            Try
                ServerRegistrationManager.RegisterServer(s.Server, RegistrationType.OS64Bit)
                CheckIfRegisterOrUnregisterRequiresExplorerRestart(s.Server)
                pbImage_4.Image = My.Resources.Ok_16px
            Catch ex As Exception
                pbImage_4.Image = My.Resources.Cancel_16px
            End Try

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only icon overlay handlers need a prompt; answering Yes restarts Explorer through
    ''' SharpShell's ExplorerManager.
    ''' </summary>
    Private Sub CheckIfRegisterOrUnregisterRequiresExplorerRestart(
        server As ISharpShellServer)
        'Handling for icon overlay servers
        If server.ServerType = ServerType.ShellIconOverlayHandler Then
            'tell the user that a restart may be required
            If MessageBox.Show(Me, "This change will not take effect until Windows Explorer is restarted. Would you like to restart Windows Explorer now?", "Restart Explorer?",
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ExplorerManager.RestartExplorer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors install in reverse: for each registry view, 32-bit first, the server is unregistered
    ''' before it is uninstalled.
    ''' </summary>
    Private Sub btnUnInstall_Click(sender As Object, e As EventArgs) Handles btnUnInstall.Click

        Try
            Dim serverFileName As String = My.Computer.FileSystem.ReadAllText(My.Application.Info.DirectoryPath & "\server.dll")
            Dim serverPath As String = My.Application.Info.DirectoryPath & "\" & serverFileName

            If Environment.Is64BitOperatingSystem = False Then

                ' On this path only pbImage_5 is set, and icons 6 to 8 keep their previous images.
                Process.Start(My.Application.Info.DirectoryPath & "\uninstall.bat")

                pbImage_5.Image = My.Resources.Ok_16px

                Exit Sub
            End If

            Dim servers = ServerManagerApi.LoadServers(serverPath)


            Try
                ' Reads servers(0) again in every step, so an empty list fails here and the outer
                ' Catch skips the remaining steps.
                ServerRegistrationManager.UnregisterServer(servers(0).Server, RegistrationType.OS32Bit)
                CheckIfRegisterOrUnregisterRequiresExplorerRestart(servers(0).Server)
                pbImage_5.Image = My.Resources.Ok_16px

            Catch ex As Exception
                pbImage_5.Image = My.Resources.Cancel_16px
            End Try

            Try
                ServerRegistrationManager.UninstallServer(servers(0).Server, RegistrationType.OS32Bit)
                pbImage_6.Image = My.Resources.Ok_16px
            Catch ex As Exception
                pbImage_6.Image = My.Resources.Cancel_16px
            End Try

            Try
                'For 64-bit shells there is also the 64-bit reg part
                ServerRegistrationManager.UnregisterServer(servers(0).Server, RegistrationType.OS64Bit)
                CheckIfRegisterOrUnregisterRequiresExplorerRestart(servers(0).Server)
                pbImage_7.Image = My.Resources.Ok_16px

            Catch ex As Exception
                pbImage_7.Image = My.Resources.Cancel_16px
            End Try

            Try
                ServerRegistrationManager.UninstallServer(servers(0).Server, RegistrationType.OS64Bit)
                pbImage_8.Image = My.Resources.Ok_16px
            Catch ex As Exception
                pbImage_8.Image = My.Resources.Cancel_16px
            End Try

        Catch ex As Exception
            ' As in install, a missing name file or server ends the steps with the icons unchanged.
        End Try

    End Sub


    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Application.Exit()
    End Sub

End Class
