Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports SharpShell

' An icon overlay handler, so that installing asks about restarting Explorer. Its server assembly is
' this test assembly (the example server is a context menu).
<Runtime.InteropServices.Guid("67d94039-1202-40f4-9975-1452c919867a")>
Public Class TestOverlayServer
    Implements ISharpShellServer

    ''' <summary>
    ''' Returning the overlay type is what makes installing this server ask about restarting
    ''' Explorer.
    ''' </summary>
    Public ReadOnly Property ServerType As ServerType Implements ISharpShellServer.ServerType
        Get
            Return ServerType.ShellIconOverlayHandler
        End Get
    End Property
End Class

Public Class ServerInstallerTests
    Implements IDisposable

    ''' <summary>
    ''' These are the registry keys installs write: the example server's class, its context menu
    ''' handler, the overlay's class and its identifier under LocalMachine. Dispose deletes all
    ''' four.
    ''' </summary>
    Const ExampleClass = "CLSID\{079dddf9-51c5-4a5c-b83b-95dc2f184c5a}"
    Const ExampleHandler = "*\shellex\ContextMenuHandlers\ExampleContextMenu"
    Const OverlayClass = "CLSID\{67d94039-1202-40f4-9975-1452c919867a}"
    Const OverlayHandler = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\TestOverlayServer"

    ' The build puts the program, server.dll and the example server in BinDir. frmMain reads server.dll in
    ' AppDir: the same folder, unless the test runner has shadow-copied the program elsewhere.
    Shared ReadOnly BinDir As String = Path.GetDirectoryName(New Uri(GetType(Global.ServerInstaller.frmMain).Assembly.CodeBase).LocalPath)
    Shared ReadOnly AppDir As String = Global.ServerInstaller.My.MyProject.Application.Info.DirectoryPath
    Shared ReadOnly TestsFile As String = Path.GetFileName(New Uri(GetType(TestOverlayServer).Assembly.CodeBase).LocalPath)
    ''' <summary>
    ''' server.dll is read and written as text. The overlay check puts the test assembly's file name
    ''' in it.
    ''' </summary>
    ReadOnly ServerFile As String = Path.Combine(AppDir, "server.dll")
    ReadOnly Shipped As String
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets a fresh, shown form.
    ''' </summary>
    ReadOnly Main As New Global.ServerInstaller.frmMain

    Shared Sub New()
        ' Mono keeps the registry in files: these tests, and the program runs they start, use a folder of their own.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Path.GetTempPath(), "ServerInstallerTests.registry"))
    End Sub

    Public Sub New()
        For Each name In {"server.dll", "ExampleServer.dll", TestsFile}
            ' Files are copied only when missing, so a shared folder is left as it is.
            If Not File.Exists(Path.Combine(AppDir, name)) Then File.Copy(Path.Combine(BinDir, name), Path.Combine(AppDir, name))
        Next
        ' Kept so that Dispose can restore server.dll after a test rewrites or deletes it.
        Shipped = File.ReadAllText(ServerFile)
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Dispose()
        File.WriteAllText(ServerFile, Shipped)
        For Each key In {ExampleClass, ExampleHandler, OverlayClass}
            ' With False, DeleteSubKeyTree does not throw for a key that was never written.
            Registry.ClassesRoot.DeleteSubKeyTree(key, False)
        Next
        Registry.LocalMachine.DeleteSubKeyTree(OverlayHandler, False)
    End Sub

    ' The placeholder images are flat colours, so one pixel tells OK from Cancel.
    Private Shared Function ShowOk(ParamArray boxes As PictureBox()) As Boolean
        Dim ok = Global.ServerInstaller.My.Resources.Ok_16px.GetPixel(0, 0)
        ' A box with no image fails the check, as does one whose first pixel differs from the OK
        ' image's.
        Return boxes.All(Function(b) b.Image IsNot Nothing AndAlso CType(b.Image, Bitmap).GetPixel(0, 0) = ok)
    End Function

    ' Starts the program itself with a switch as its last argument; it must close by itself.
    Private Shared Sub RunProgram(switch As String)
        ' The program is started through mono with its path quoted. The parent's environment,
        ' including the registry folder, is passed on.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(BinDir, "ServerInstaller.exe") & """ " & switch) With {.UseShellExecute = False}
        Using p = Process.Start(start)
            Assert.True(p.WaitForExit(60000), "the program did not close by itself")
        End Using
    End Sub

    Private Shared Function ExampleInstalled() As Boolean
        ' Both parts must hold. The ?. makes a missing handler key give Nothing, and CStr(Nothing)
        ' is "", which never matches.
        Return Registry.ClassesRoot.OpenSubKey(ExampleClass & "\InprocServer32") IsNot Nothing AndAlso
            CStr(Registry.ClassesRoot.OpenSubKey(ExampleHandler)?.GetValue("")) = "{079dddf9-51c5-4a5c-b83b-95dc2f184c5a}"
    End Function

    <Fact>
    Public Sub InstallButton_ShowsOkAndWritesTheEntries()
        Main.btnInstall.PerformClick()
        Assert.True(ShowOk(Main.pbImage_1, Main.pbImage_2, Main.pbImage_3, Main.pbImage_4))
        Assert.True(ExampleInstalled())
    End Sub

    <Fact>
    Public Sub InstallSwitch_WritesTheEntriesAndCloses()
        RunProgram("/i")
        Assert.True(ExampleInstalled())
    End Sub

    <Fact>
    Public Sub UninstallButton_ShowsOkAndRemovesTheEntries()
        Main.btnInstall.PerformClick()
        Main.btnUnInstall.PerformClick()
        Assert.True(ShowOk(Main.pbImage_5, Main.pbImage_6, Main.pbImage_7, Main.pbImage_8))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(ExampleClass))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(ExampleHandler))
    End Sub

    <Fact>
    Public Sub UninstallSwitch_RemovesTheEntriesAndCloses()
        RunProgram("/i")
        RunProgram("/U")
        Assert.Null(Registry.ClassesRoot.OpenSubKey(ExampleClass))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(ExampleHandler))
    End Sub

    <Fact>
    Public Sub OverlayHandler_AsksToRestartExplorerOncePerBitness()
        ' Now the installer finds the test assembly's overlay server instead of the example
        ' server.
        File.WriteAllText(ServerFile, TestsFile)
        Dim asked As New List(Of String)
        Dim lastBox As Form = Nothing
        Using answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick,
                Sub()
                    ' Answers any form but Main, skipping the last box answered while it closes.
                    ' The install click blocks in each modal box, and the timer ticks inside that
                    ' loop.
                    Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot Main AndAlso f IsNot lastBox)
                    If box Is Nothing Then Return
                    asked.Add(box.Text)
                    lastBox = box
                    box.DialogResult = DialogResult.Yes
                End Sub
            answer.Start()
            Main.btnInstall.PerformClick()
        End Using
        ' Two boxes are expected, and each is answered Yes.
        Assert.Equal({"Restart Explorer?", "Restart Explorer?"}, asked)
        Assert.True(ShowOk(Main.pbImage_2, Main.pbImage_4))
        Assert.NotNull(Registry.LocalMachine.OpenSubKey(OverlayHandler))
    End Sub

    <Fact>
    Public Sub InstallWithoutServerFile_LeavesTheIconsUnchanged()
        ' Dispose writes the file back from Shipped.
        File.Delete(ServerFile)
        Main.btnInstall.PerformClick()
        Assert.All({Main.pbImage_1, Main.pbImage_2, Main.pbImage_3, Main.pbImage_4}, Sub(b) Assert.Null(b.Image))
    End Sub

    <Fact>
    Public Sub CloseButton_EndsTheProgram()
        Using click As New Timer With {.Interval = 100}
            AddHandler click.Tick, Sub() Main.btnClose.PerformClick()
            click.Start()
            ' Run returns once the timer's click closes Main, and closing disposes it.
            Application.Run(Main)
        End Using
        Assert.True(Main.IsDisposed)
    End Sub

End Class
