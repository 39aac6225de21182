Imports System.ComponentModel
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Numerics
Imports System.Text

Namespace App.Licensing
Partial Friend Class KeyLicenseProvider
    Inherits LicenseProvider

    Shared Sub New()
        SyncRoot = New Object()
    End Sub

    ''' <summary>The stored licence: license.license beside the executable.</summary>
    Friend Shared Function LicenseFilePath() As String
        Return Path.Combine(Path.GetDirectoryName(GetApplicationPath()), "license.license")
    End Function

    ''' <summary>
    ''' Reads the stored licence and checks its signature. Missing or not valid: Nothing, or a
    ''' LicenseException when allowExceptions is set.
    ''' </summary>
    Public Overrides Function GetLicense(ByVal context As LicenseContext, ByVal type As Type, ByVal instance As Object, ByVal allowExceptions As Boolean) As License
        Dim file As String = LicenseFilePath()

        If IO.File.Exists(file) AndAlso New LicenseSettings().VerifySignature(IO.File.ReadAllBytes(file)) Then
            Return New ProviderLicense(instance, CreateLicenseKey(True, False, True, True, False, False))
        End If

        If allowExceptions Then Throw New LicenseException(type, instance, "The licence is missing or not valid.")
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the clock encrypted to the application-data folder, one file per licensed type. An
    ''' existing file is kept unless overwrite is set; fileName Nothing gives the default file.
    ''' </summary>
    Friend Shared Sub SaveClock(ByVal clock As LicenseClock, ByVal licenseType As Type, ByVal overwrite As Boolean, ByVal fileName As String)
        If fileName Is Nothing Then fileName = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), licenseType.FullName & ".clock")
        If File.Exists(fileName) AndAlso Not overwrite Then Return

        Dim key As Byte() = StringTable.ComputeHash(Encoding.Unicode.GetBytes(licenseType.FullName))
        Dim iv As Byte() = StringTable.ComputeHash(Encoding.Unicode.GetBytes(GetKeyPrefix()))
        File.WriteAllText(fileName, clock.EncryptToBase64(key, iv))
    End Sub

#Region "Reminders and process (managed equivalents of the Windows calls)"

    Friend Shared ShowReminders As Boolean = True
    ''' <summary>Milliseconds before the first reminder.</summary>
    Friend Shared ReminderInterval As Integer = 30000

    ''' <summary>After expiry, keeps the main window disabled at every tick.</summary>
    Friend Class ReminderNotifier
        Friend Shared ReminderTimer As System.Threading.Timer

        Friend Sub OnReminder(ByVal state As Object)
            SetMainWindowState(Process.GetCurrentProcess.MainWindowHandle, False)
        End Sub
    End Class

    ''' <summary>Enables or disables the window with the given handle.</summary>
    Friend Shared Function SetMainWindowState(ByVal windowHandle As IntPtr, ByVal enabled As Boolean) As Boolean
        Dim window As Control = Control.FromHandle(windowHandle)
        If window Is Nothing Then Return False

        window.Invoke(Sub() window.Enabled = enabled)
        Return True
    End Function

    ''' <summary>The pseudo handle that stands for the current process.</summary>
    Friend Shared Function GetCurrentProcessHandle() As IntPtr
        Return New IntPtr(-1)
    End Function

    ''' <summary>Ends the current process with the exit code; any other handle is refused.</summary>
    Friend Shared Function TerminateProcess(ByVal processHandle As IntPtr, ByVal exitCode As Integer) As Boolean
        If processHandle <> GetCurrentProcessHandle() Then Return False

        Environment.Exit(exitCode)
        Return True
    End Function

    ''' <summary>Writes the executable's path (module Zero) into the buffer, cut to size; returns its length.</summary>
    Friend Shared Function GetModuleFileName(ByVal moduleHandle As IntPtr, ByVal buffer As StringBuilder, ByVal size As Integer) As Integer
        Dim fileName As String = Process.GetCurrentProcess.MainModule.FileName
        If fileName.Length > size Then fileName = fileName.Substring(0, size)

        buffer.Clear().Append(fileName)
        Return fileName.Length
    End Function

#End Region

    ''' <summary>Placeholders in the expiry messages and the field names of the licence text.</summary>
    Friend NotInheritable Class MessageTokens
        Friend Const ExpiryDate As String = "%ExpiryDate%"
        Friend Const CurrentDate As String = "%CurrentDate%"
        Friend Const DaysUsed As String = "%DaysUsed%"
        Friend Const DaysLimit As String = "%DaysLimit%"
        Friend Const DaysLeft As String = "%DaysLeft%"
        Friend Const TimeUsed As String = "%TimeUsed%"
        Friend Const TimeLimit As String = "%TimeLimit%"
        Friend Const TimeLeft As String = "%TimeLeft%"

        Friend Const LevelKey As String = "Level"
        Friend Const SeatCountKey As String = "Seats"
        Friend Const TrialDaysKey As String = "TrialDays"
        Friend Const GraceDaysKey As String = "GraceDays"
        Friend Const SerialNumberKey As String = "Serial"
        Friend Const IssuedOnKey As String = "IssuedOn"
        Friend Const ExpiresOnKey As String = "ExpiresOn"
        Friend Const MaintenanceEndKey As String = "MaintenanceEnd"
        Friend Const TrialKey As String = "Trial"
        Friend Const OwnerNameKey As String = "OwnerName"
        Friend Const OwnerEmailKey As String = "OwnerEmail"
        Friend Const NotesKey As String = "Notes"

        Friend Const DefaultLanguage As String = "en"
    End Class

    Partial Friend Class LicenseSettings
        ''' <summary>Days of use after which the trial has expired: the trial period.</summary>
        Friend ReadOnly Property MaxExpirationDays As Integer
            Get
                Return TrialPeriodDays
            End Get
        End Property
    End Class

    ''' <summary>How often a trial has been found expired, and how often that is allowed.</summary>
    Friend Class ExpiryCounter
        Friend ExpiredCount As Integer
        Friend MaxExpiredCount As Integer = 1
    End Class

#Region "Machine facts behind the hardware ID"

    ''' <summary>Computer name.</summary>
    Friend Shared Function GetSegmentSource1() As String
        Return Environment.MachineName
    End Function

    ''' <summary>Processor: its identifier and count.</summary>
    Friend Shared Function GetSegmentSource2() As String
        Return Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER") & Environment.ProcessorCount.ToString()
    End Function

    ''' <summary>Operating system and its version.</summary>
    Friend Shared Function GetSegmentSource3() As String
        Return Environment.OSVersion.VersionString
    End Function

    ''' <summary>System folder.</summary>
    Friend Shared Function GetSegmentSource3Secondary() As String
        Return Environment.SystemDirectory
    End Function

    ''' <summary>The installation's machine ID (/etc/machine-id, or MachineGuid on Windows).</summary>
    Friend Shared Function GetSegmentSource4() As String
        If File.Exists("/etc/machine-id") Then Return File.ReadAllText("/etc/machine-id").Trim()
        Return CStr(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Cryptography", "MachineGuid", ""))
    End Function

    ''' <summary>Hardware addresses of all network adapters.</summary>
    Friend Shared Function GetSegmentSource5() As String
        Return String.Join("", GetAdapters().Select(Function(n) n.GetPhysicalAddress().ToString()))
    End Function

    ''' <summary>Hardware address of the first network adapter.</summary>
    Friend Shared Function GetSegmentSource5Primary() As String
        Dim adapter As NetworkInterface = GetAdapters().FirstOrDefault()
        Return If(adapter Is Nothing, "", adapter.GetPhysicalAddress().ToString())
    End Function

    ''' <summary>Id of the first network adapter.</summary>
    Friend Shared Function GetSegmentSource5Secondary() As String
        Dim adapter As NetworkInterface = GetAdapters().FirstOrDefault()
        Return If(adapter Is Nothing, "", adapter.Id)
    End Function

    ''' <summary>Domain of the computer.</summary>
    Friend Shared Function GetSegmentSource6() As String
        Return Environment.UserDomainName
    End Function

    ''' <summary>The adapters other than loopback, in a fixed order.</summary>
    Private Shared Function GetAdapters() As IEnumerable(Of NetworkInterface)
        Return NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.NetworkInterfaceType <> NetworkInterfaceType.Loopback).OrderBy(Function(n) n.Id)
    End Function

#End Region

#Region "Signature check"

    ''' <summary>A verifier of the given size holding the public key given as RSA key XML.</summary>
    Friend Shared Function LoadPublicKey(ByVal keyXml As String, ByVal keySize As Integer) As LicenseVerifier
        Dim verifier As New LicenseVerifier(keySize)
        verifier.FromXmlString(keyXml)
        Return verifier
    End Function

    Friend Shared Function VerifyData(ByVal verifier As LicenseVerifier, ByVal data As Byte(), ByVal signature As Byte()) As Boolean
        Return verifier.VerifyData(data, signature)
    End Function

    Partial Friend Class LicenseVerifier

        ' The DER prefix of an MD5 DigestInfo, with the byte VerifySignature checks and clears (13) as 0.
        Shared Sub New()
            DigestInfoPrefix = New Byte() {&H30, &H20, &H30, &HC, &H6, &H8, &H2A, &H86, &H48, &H86, &HF7, &HD, &H2, &H0, &H5, &H0, &H4, &H10}
        End Sub

        Friend Shared Function CompareBytes(ByVal first As Byte(), ByVal firstOffset As Integer, ByVal second As Byte(), ByVal secondOffset As Integer, ByVal count As Integer) As Boolean
            If first.Length < firstOffset + count OrElse second.Length < secondOffset + count Then Return False

            For i As Integer = 0 To count - 1
                If first(firstOffset + i) <> second(secondOffset + i) Then Return False
            Next

            Return True
        End Function

        ''' <summary>Left-pads with zero bytes to the length.</summary>
        Friend Function PadBytes(ByVal value As Byte(), ByVal length As Integer) As Byte()
            If value.Length >= length Then Return value

            Dim padded(length - 1) As Byte
            Array.Copy(value, 0, padded, length - value.Length, value.Length)
            Return padded
        End Function

        ''' <summary>When the element is the one named, reads its Base64 content into value.</summary>
        Friend Function ReadKeyValue(ByVal reader As System.Xml.XmlTextReader, ByVal elementName As String, ByVal expectedName As String, ByRef value As BigNumber) As Boolean
            If elementName <> expectedName Then Return False

            value = New BigNumber(Convert.FromBase64String(reader.ReadString()))
            Return True
        End Function

    End Class

    ''' <summary>An unsigned big-endian integer, as RSA keys hold them, on BigInteger.</summary>
    Friend Class BigNumber
        Private ReadOnly _value As BigInteger

        Public Sub New(ByVal bigEndian As Byte())
            Dim littleEndian(bigEndian.Length) As Byte
            For i As Integer = 0 To bigEndian.Length - 1
                littleEndian(i) = bigEndian(bigEndian.Length - 1 - i)
            Next
            _value = New BigInteger(littleEndian)
        End Sub

        Private Sub New(ByVal value As BigInteger)
            _value = value
        End Sub

        Public Function ModPow(ByVal exponent As BigNumber, ByVal modulus As BigNumber) As BigNumber
            Return New BigNumber(BigInteger.ModPow(_value, exponent._value, modulus._value))
        End Function

        ''' <summary>Big-endian bytes without leading zeros.</summary>
        Public Function GetBytes() As Byte()
            Dim bytes As Byte() = _value.ToByteArray()
            Dim length As Integer = bytes.Length
            While length > 1 AndAlso bytes(length - 1) = 0
                length -= 1
            End While

            Dim result(length - 1) As Byte
            For i As Integer = 0 To length - 1
                result(i) = bytes(length - 1 - i)
            Next
            Return result
        End Function

        Public Shared Operator >=(ByVal left As BigNumber, ByVal right As BigNumber) As Boolean
            Return left._value >= right._value
        End Operator

        Public Shared Operator <=(ByVal left As BigNumber, ByVal right As BigNumber) As Boolean
            Return left._value <= right._value
        End Operator
    End Class

#End Region

End Class
End Namespace
