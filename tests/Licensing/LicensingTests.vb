Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports ActivationServer
Imports App.Licensing
Imports FENTEDOR.PDF.SplitMerge
Imports FENTEDOR.Toolbox

''' <summary>The licence check at the start, the activation window and deactivation, on the refusing stand-ins.</summary>
Public Class LicensingTests
    Implements IDisposable

    ''' <summary>
    ''' The text of each message dialog, in the order the dialogs were answered.
    ''' </summary>
    Private ReadOnly _messages As New List(Of String)
    ''' <summary>
    ''' The result given to every frmMessage. Tests change it to choose between answers such as Yes
    ''' and No.
    ''' </summary>
    Private _answer As DialogResult = DialogResult.OK
    ''' <summary>
    ''' A Windows Forms timer ticks only while a message loop runs, such as a dialog's modal loop or
    ''' the DoEvents calls in Pump, so it can answer modal dialogs that would otherwise block the
    ''' test.
    ''' </summary>
    Private ReadOnly _closer As New Windows.Forms.Timer With {.Interval = 50}
    Private _server As RefusingServer
    Private _form As frmActivate

    Public Sub New()
        ' Continuations posted through the synchronization context come back to this thread, where
        ' the DoEvents calls in Pump run them.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' Answers every message dialog (the suite's frmMessage) and notes its text.
        AddHandler _closer.Tick, Sub()
                                     ' ToList takes a copy first, because setting DialogResult
                                     ' closes a modal form and changes OpenForms while the loop is
                                     ' running.
                                     For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmMessage).ToList()
                                         _messages.Add(CType(f, frmMessage).Message)
                                         f.DialogResult = _answer
                                     Next
                                 End Sub
        _closer.Start()
        ' Each test starts without a stored licence, so no earlier test can make the program count
        ' as licensed.
        If File.Exists(KeyLicenseProvider.LicenseFilePath()) Then File.Delete(KeyLicenseProvider.LicenseFilePath())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _closer.Dispose()
        ' The null-conditional calls are needed because not every test opens a form or starts a
        ' server.
        _form?.Close()
        _server?.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the message loop until done returns True or the time runs out, 20 seconds by default. A
    ''' timeout returns quietly, and the asserts that follow report the failure.
    ''' </summary>
    Private Shared Sub Pump(done As Func(Of Boolean), Optional milliseconds As Integer = 20000)
        Dim watch = Stopwatch.StartNew()
        While Not done() AndAlso watch.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>The stand-in server on a free port of 127.0.0.1, with the program's setting pointing at it.</summary>
    Private Sub StartServer()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Global.My.MySettings.Default.ActivationServer = $"http://127.0.0.1:{port}/"
        _server = New RefusingServer(Global.My.MySettings.Default.ActivationServer)
    End Sub

    ''' <summary>The activation window shown on its online page, filled in unless told otherwise.</summary>
    Private Function OpenForm(fill As Boolean, Optional agree As Boolean = True) As frmActivate
        ' Show, not ShowDialog, returns at once, so the test can fill in and click the window
        ' itself. The 1×1 bitmap gives the window a logo.
        _form = New frmActivate With {.LicenseControl = New Licenser With {.SoftwareLogo = New Bitmap(1, 1)}}
        _form.Show()
        _form.rbOnline.Checked = True
        If fill Then
            _form.txt_0_Serial.Text = "SERIAL-1234"
            _form.txt_1_title.SelectedIndex = 0
            _form.txt_2_FirstName.Text = "Ada"
            _form.txt_3_LastName.Text = "Lovelace"
            _form.txt_4_Country.SelectedIndex = 1
            _form.txt_5_Email.Text = "ada@example.org"
            _form.chkAgreement.Checked = agree
        End If
        Return _form
    End Function

    Private Function ActivationRequests() As String()
        ' Only requests whose path starts with the activation link count. Any other request the
        ' server receives is ignored.
        Return _server.Requests.Where(Function(r) r.StartsWith("/" & LicenseCodes.AddClientIDLink)).ToArray()
    End Function

    <Fact>
    Public Sub StartWithoutLicenceOpensActivationWindowWithItsHeaderAndEndsWhenItIsClosed()
        Dim seen As Boolean = False
        Dim watcher As New Windows.Forms.Timer With {.Interval = 100}
        ' Every 100 ms the watcher looks for a visible activation window. Once it finds one, it
        ' records whether the header is correct and closes the window.
        AddHandler watcher.Tick, Sub()
                                     Dim activation = Application.OpenForms.OfType(Of frmActivate)().FirstOrDefault()
                                     If activation Is Nothing OrElse Not activation.Visible Then Return
                                     ' The version label must be at least as tall as its
                                     ' PreferredHeight, so its text is not cut off.
                                     seen = activation.pbLogo.Image IsNot Nothing AndAlso activation.lblSoftware.Text = "Softwarename: FENTEDOR" AndAlso
                                         activation.lblVersion.Text = "Versionsnummer: " & GetType(frmActivate).Assembly.GetName().Version.ToString() AndAlso
                                         activation.lblVersion.Height >= activation.lblVersion.PreferredHeight
                                     activation.Close()
                                 End Sub
        watcher.Start()
        ' Main runs its own message loop and blocks until the program ends. The watcher's ticks
        ' run inside that loop.
        Program.Main()
        watcher.Dispose()

        Assert.True(seen)
        ' No main window is open, so closing the activation window ended the program without
        ' starting it.
        Assert.Empty(Application.OpenForms.OfType(Of frmMain)())
    End Sub

    <Fact>
    Public Sub OnlineActivationIsRefusedByTheServerAndTheRefusalShown()
        StartServer()
        Dim form = OpenForm(fill:=True)
        Assert.True(form.btnActivate.Enabled)
        form.btnActivate.PerformClick()
        Pump(Function() _messages.Count > 0)

        ' Exactly one activation request reached the server. It must carry the serial number and
        ' the hardware ID built with the same flags as the form's.
        Dim request = Assert.Single(ActivationRequests())
        Assert.Contains("SERIAL-1234", request)
        Assert.Contains(KeyLicenseProvider.CreateLicenseKey(True, False, True, True, False, False), request)
        Assert.Contains("can not be activated", Assert.Single(_messages))
        Assert.Equal(LicenseCodes.ActivationResults.None, form.ActivationResult)
        ' The refusal leaves the result at None and stores no licence file.
        Assert.False(File.Exists(KeyLicenseProvider.LicenseFilePath()))
    End Sub

    <Fact>
    Public Sub EmptySerialOrUntickedAgreementIsRefusedBeforeAnyRequest()
        StartServer()
        Dim form = OpenForm(fill:=False)
        form.btnActivate.PerformClick()
        Pump(Function() _messages.Count > 0, 3000)
        ' With nothing filled in, the form asks for the serial number and sends nothing.
        Assert.Contains("serial number", Assert.Single(_messages))

        form.Close()
        form = OpenForm(fill:=True, agree:=False)
        ' Without the agreement ticked, the button is disabled. PerformClick on a disabled button
        ' does nothing, and the one-second pump gives any request time to arrive before the check.
        Assert.False(form.btnActivate.Enabled)
        form.btnActivate.PerformClick()
        Pump(Function() False, 1000)
        Assert.Empty(ActivationRequests())
    End Sub

    <Fact>
    Public Sub OfflineRequestFileHoldsTheHardwareIdAndTheFormData()
        Dim path = IO.Path.GetTempFileName()
        ' Writes the request file for offline activation directly, with no server involved.
        OpenForm(fill:=True).CreateRequest(path)

        Dim request = XElement.Load(path)
        File.Delete(path)
        Assert.Equal(KeyLicenseProvider.CreateLicenseKey(True, False, True, True, False, False), request.Element("HardwareID").Value)
        Assert.Equal("SERIAL-1234", request.Element("Serial").Value)
        Assert.Equal("Lovelace", request.Element("LastName").Value)
        Assert.Equal("ada@example.org", request.Element("Email").Value)
        Assert.Equal(_form.txt_4_Country.Text, request.Element("Country").Value)
    End Sub

    <Fact>
    Public Sub LicenceFileIsRefused()
        Dim path = IO.Path.GetTempFileName()
        ' A 256-byte signature of zeros over Unicode data, in the layout the program reads. It is
        ' loaded through the window, which must refuse it.
        File.WriteAllBytes(path, LicenceLayout(New Byte(255) {}, Text.Encoding.Unicode.GetBytes("Level|1")))
        Dim form = OpenForm(fill:=False)
        form.LoadLicenseFile(path)
        File.Delete(path)

        Assert.Contains("not valid", Assert.Single(_messages))
        Assert.Equal(LicenseCodes.ActivationResults.None, form.ActivationResult)
        Assert.False(File.Exists(KeyLicenseProvider.LicenseFilePath()))
    End Sub

    <Fact>
    Public Sub StoredLicenceWithoutTheProgramsSignatureIsRefused()
        ' A stored licence with a zero signature and 40 zero bytes of data. The start-up check
        ' must fail, and the licence provider must throw a LicenseException.
        File.WriteAllBytes(KeyLicenseProvider.LicenseFilePath(), LicenceLayout(New Byte(255) {}, New Byte(39) {}))
        Assert.False(LicenseChecker.Check())
        Assert.Throws(Of LicenseException)(Function() New KeyLicenseProvider().GetLicense(Nothing, GetType(Licenser), Nothing, True))
    End Sub

    ''' <summary>The licence file layout VerifySignature reads: signature length, signature, data.</summary>
    Private Shared Function LicenceLayout(signature As Byte(), data As Byte()) As Byte()
        ' BitConverter writes the Integer length as four bytes in the machine's byte order. For a
        ' 256-byte signature that gives 4 + 256 bytes, followed by the data.
        Return BitConverter.GetBytes(signature.Length).Concat(signature).Concat(data).ToArray()
    End Function

    <Fact>
    Public Sub SignatureCheckAcceptsOnlyTheKeysOwnSignatureOfTheData()
        Using rsa As New RSACryptoServiceProvider(2048)
            Dim data = Text.Encoding.Unicode.GetBytes("Level|1|Seats|1")
            Dim signature = rsa.SignData(data, "MD5")
            Dim verifier As New KeyLicenseProvider.LicenseVerifier(2048)
            ' The verifier receives only the public parameters, as the program would.
            ' ExportParameters(False) leaves out the private key.
            verifier.ImportParameters(rsa.ExportParameters(False))

            Assert.True(verifier.VerifyData(data, signature))
            ' Flipping one bit of the signed data must make the same signature fail.
            data(0) = data(0) Xor CByte(1)
            Assert.False(verifier.VerifyData(data, signature))
        End Using
    End Sub

    <Fact>
    Public Sub HardwareIdHasSixGroupsAndIsTheSameTwice()
        Dim id = KeyLicenseProvider.CreateLicenseKey(True, False, True, True, False, False)
        ' Each group is two hash bytes as hex, four characters, as FormatKey reads them back.
        Assert.Matches(New Regex("^\*{4}(-[0-9A-F]{4}){5}$"), id)
        ' The same flags must give the same ID on each call, or a stored licence could not match
        ' the machine again.
        Assert.Equal(id, KeyLicenseProvider.CreateLicenseKey(True, False, True, True, False, False))
    End Sub

    <Fact>
    Public Sub DeactivationRemovesTheStoredLicenceAndEndsTheProgram()
        Dim stored = KeyLicenseProvider.LicenseFilePath()
        ' The file's contents do not matter here; the test only checks whether the file is still
        ' there.
        File.WriteAllText(stored, "licence")
        Dim licenser As New Licenser()

        _answer = DialogResult.No
        ' Answering No cancels the deactivation and keeps the file. Answering Yes deletes it and
        ' returns Abort so that the program ends.
        Assert.Equal(DialogResult.Cancel, licenser.Deactivate())
        Assert.True(File.Exists(stored))

        _answer = DialogResult.Yes
        Assert.Equal(DialogResult.Abort, licenser.Deactivate())
        Assert.False(File.Exists(stored))
    End Sub

End Class
