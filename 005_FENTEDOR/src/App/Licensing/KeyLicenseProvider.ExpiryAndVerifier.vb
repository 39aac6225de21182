Imports System.ComponentModel
Imports System.Security.Cryptography

Namespace App.Licensing
Partial Friend Class KeyLicenseProvider
    Inherits LicenseProvider

    Partial Private Class ExpiryWatcher

        Friend ExpiryTimer As System.Threading.Timer
        Friend Counter As ExpiryCounter
        Private _hasCounted As Boolean
        Private _settings As LicenseSettings
        Private _clock As LicenseClock
        Private _licenseType As Type

        ''' <summary>
        ''' Timer callback; the state argument is not read. Under the provider-wide SyncRoot lock it
        ''' moves the stored clock forward to now and saves it. When the stored time has reached
        ''' ExpiryCheckDate, it counts the expiry. Once the counter allows, it marks the licence
        ''' expired and ends the session.
        ''' </summary>
        Friend Sub CheckExpiry(ByVal e As Object)
            SyncLock SyncRoot
                ' IssuedOn only moves forward. When the machine clock reads earlier than the
                ' stored value, nothing is written, so setting the clock back leaves the later
                ' stored time in place for the comparison below.
                If Date.Now >= _clock.IssuedOn Then
                    _clock.IssuedOn = Date.Now
                    ' Overwrite is True, so the saved clock is replaced every time the stored time
                    ' advances.
                    KeyLicenseProvider.SaveClock(_clock, _licenseType, True, Nothing)
                End If

                ' The test uses the stored time, not Date.Now. A stored IssuedOn two days past
                ' ExpiryCheckDate still counts as expired after the machine clock is turned back.
                If _clock.IssuedOn >= _settings.ExpiryCheckDate Then
                    'trial expired

                    If _hasCounted = False Then
                        ' _hasCounted keeps repeated ticks of the same watcher from adding more
                        ' than one to ExpiredCount.
                        Counter.ExpiredCount = Counter.ExpiredCount + 1
                        _hasCounted = True
                    End If

                    ' With AllowCopy, expiry takes effect only once ExpiredCount reaches
                    ' MaxExpiredCount: with the default of 1 the first count suffices, and with 2
                    ' a second count is needed. Without AllowCopy, any count above zero is enough.
                    ' Otherwise only the count has changed and the lock is left.
                    If (_settings.AllowCopy AndAlso Counter.MaxExpiredCount <= Counter.ExpiredCount) OrElse _
                        (Not _settings.AllowCopy AndAlso Counter.ExpiredCount > 0) Then

                        ' An exception from any step below is caught and dropped, and the method
                        ' then leaves the lock normally.
                        Try
                            ' AllowAnalytics picks between the two expired statuses: set gives
                            ' FullVersionExpired, clear gives EvaluationExpired.
                            If _settings IsNot Nothing AndAlso _settings.AllowAnalytics Then
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus = IntelliLock.Licensing.LicenseStatus.FullVersionExpired
                            Else
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus = IntelliLock.Licensing.LicenseStatus.EvaluationExpired
                            End If

                            ' The status is also copied to the field for the place the licence was
                            ' loaded from, HDD or an external assembly; other locations keep only
                            ' the main status.
                            If IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseLocation = IntelliLock.Licensing.LicenseLocation.HDD Then
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus_HDD = IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus
                            End If

                            If IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseLocation = IntelliLock.Licensing.LicenseLocation.ExternalAssembly Then
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus_ExternalAssembly = IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus
                            End If

                            ' Disposed before the message, so no further tick repeats this path
                            ' while the message is up or the process is ending.
                            ExpiryTimer.Dispose()

                            ' AllowSearch decides whether a message appears. Its text is the
                            ' SupportUrl setting used as a template, with the expiry-date and
                            ' current-date tokens replaced.
                            If _settings.AllowSearch Then
                                Dim msg As String = _settings.SupportUrl
                                msg = msg.Replace(MessageTokens.ExpiryDate, _settings.ExpiryCheckDate.ToString())
                                msg = msg.Replace(MessageTokens.CurrentDate, Date.Now.ToString())

                                ' AllowRedo controls two things: disabling the main window, now
                                ' and again on each reminder tick, and ending the process after
                                ' LicenseExpiredCall.
                                If _settings.AllowRedo Then
                                    If ShowReminders Then
                                        ' The reminder's first tick comes after ReminderInterval
                                        ' milliseconds (30000 unless changed), then every 30000
                                        ' ms. Each tick disables the main window again. The timer
                                        ' is kept in the shared ReminderTimer field.
                                        ReminderNotifier.ReminderTimer = New System.Threading.Timer(AddressOf (New ReminderNotifier).OnReminder, Nothing, ReminderInterval, 30000)
                                    End If

                                    Try
                                        ' SetMainWindowState returns False when the handle belongs
                                        ' to no control of this program, for example a zero handle
                                        ' when there is no main window. Exceptions from its Invoke
                                        ' are dropped here.
                                        SetMainWindowState(Process.GetCurrentProcess.MainWindowHandle, False)
                                    Catch ex As Exception
                                    End Try
                                End If

                                ' The message comes before LicenseExpiredCall and before the
                                ' process is ended.
                                ShowMessage(msg)
                            End If

                            'call LicenseExpired
                            IntelliLock.Licensing.LicenseMonitor.LicenseExpiredCall()

                            If _settings.AllowRedo Then
                                'end process
                                Try
                                    ' GetCurrentProcessHandle gives the -1 handle that
                                    ' TerminateProcess accepts, so this reaches Environment.Exit
                                    ' with exit code 1.
                                    TerminateProcess(GetCurrentProcessHandle(), 1)
                                Catch ex As Exception
                                End Try
                            End If

                            Return
                        Catch ex As Exception
                        End Try
                    End If
                End If

            End SyncLock

        End Sub

    End Class

    ''' <summary>
    ''' Counts days of use. Each check adds the whole days passed since the last recorded time to
    ''' TrialDays. Once TrialDays exceeds MaxExpirationDays, it takes the same expiry steps as
    ''' ExpiryWatcher, with its own message settings.
    ''' </summary>
    Private Class DaysExpiryWatcher

        ''' <summary>
        ''' The single active watcher; ReleaseTimer clears it.
        ''' </summary>
        Friend Shared Instance As DaysExpiryWatcher
        Friend Timer As System.Threading.Timer
        Private _settings As LicenseSettings
        Private _clock As LicenseClock
        Friend Counter As ExpiryCounter
        Private _hasCounted As Boolean
        Private _licenseType As Type
        Dim _keyBytes() As Byte = New Byte() {}
        Dim _signatureBytes() As Byte = New Byte() {}

        ''' <summary>
        ''' The checks change _clock itself and save it, so the clock passed in here is what gets
        ''' written back.
        ''' </summary>
        Public Sub New(ByVal settings As LicenseSettings, ByVal clock As LicenseClock, ByVal type As Type, ByVal fingerPrintArrayPt As Byte(), ByVal fingerPrintArrayBt As Byte())
            _settings = settings
            _clock = clock
            _licenseType = type

            _keyBytes = fingerPrintArrayPt
            _signatureBytes = fingerPrintArrayBt
        End Sub

        ''' <summary>
        ''' Does nothing to the timer when none was set. In either case it clears Instance.
        ''' </summary>
        Public Sub ReleaseTimer()
            If Timer IsNot Nothing Then
                Timer.Dispose()
            End If

            Instance = Nothing
        End Sub

        ''' <summary>
        ''' Timer callback; the state argument is not read. It first brings TrialDays up to date
        ''' from the time elapsed since ExpiresOn, saving the clock when that changes. Then it tests
        ''' TrialDays against the limit under the same SyncRoot lock as the other watchers.
        ''' </summary>
        Friend Sub CheckDaysExpiry(ByVal e As Object)

            SyncLock SyncRoot
                ' Holds TrialDays before this check. The test below is therefore true exactly when
                ' at least one whole day lies between now and ExpiresOn, in either direction.
                Dim tempExpirationDays As Integer = _clock.TrialDays

                ' TimeSpan.Days drops the fraction: 23 hours since ExpiresOn gives 0 and nothing
                ' changes, while 2 days and 5 hours gives 2.
                If tempExpirationDays <> _clock.TrialDays + Math.Abs(Date.Now.Subtract(_clock.ExpiresOn).Days) Then
                    ' Only time going forward adds days. With TrialDays 3 and ExpiresOn 2 days
                    ' ago, TrialDays becomes 5. If the clock was set back 2 days, nothing is
                    ' added, but ExpiresOn is still moved to now.
                    If Date.Now.CompareTo(_clock.ExpiresOn) > 0 Then
                        _clock.TrialDays += Math.Abs(Date.Now.Subtract(_clock.ExpiresOn).Days)
                    End If

                    Dim tempDt As Date = Date.Now
                    ' ExpiresOn serves as the time of the last count, so the next check measures
                    ' from this moment.
                    _clock.ExpiresOn = tempDt

                    ' Publishes the new day count on the current licence.
                    IntelliLock.Licensing.LicenseMonitor.CurrentLicense.ExpirationDays_Current = _clock.TrialDays

                    KeyLicenseProvider.SaveClock(_clock, _licenseType, True, Nothing)
                End If

                ' Strictly greater: with MaxExpirationDays 30, a TrialDays of 30 still runs and 31
                ' expires.
                If _clock.TrialDays > _settings.MaxExpirationDays Then
                    'trial expired

                    If _hasCounted = False Then
                        Counter.ExpiredCount = Counter.ExpiredCount + 1
                        _hasCounted = True
                    End If

                    If (_settings.AllowCopy AndAlso Counter.MaxExpiredCount <= Counter.ExpiredCount) OrElse _
                        (Not _settings.AllowCopy AndAlso Counter.ExpiredCount > 0) Then

                        Try
                            If _settings IsNot Nothing AndAlso _settings.AllowAnalytics Then
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus = IntelliLock.Licensing.LicenseStatus.FullVersionExpired
                            Else
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus = IntelliLock.Licensing.LicenseStatus.EvaluationExpired
                            End If

                            If IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseLocation = IntelliLock.Licensing.LicenseLocation.HDD Then
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus_HDD = IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus
                            End If

                            If IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseLocation = IntelliLock.Licensing.LicenseLocation.ExternalAssembly Then
                                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus_ExternalAssembly = IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus
                            End If

                            Timer.Dispose()

                            ' AllowPrint decides whether a message appears. Its text is the
                            ' HelpUrl setting used as a template, filled with days used, the limit
                            ' and days left.
                            If _settings.AllowPrint Then
                                ' Days left are clamped at zero: 31 used of 30 would give -1,
                                ' shown as 0.
                                Dim sCountdownDays As Integer = _settings.MaxExpirationDays - _clock.TrialDays
                                If sCountdownDays < 0 Then
                                    sCountdownDays = 0
                                End If

                                Dim expiredMsg As String = _settings.HelpUrl
                                expiredMsg = expiredMsg.Replace(MessageTokens.DaysUsed, _clock.TrialDays.ToString())
                                expiredMsg = expiredMsg.Replace(MessageTokens.DaysLimit, _settings.MaxExpirationDays.ToString())
                                expiredMsg = expiredMsg.Replace(MessageTokens.DaysLeft, sCountdownDays.ToString())

                                If _settings.AllowRedo Then
                                    If ShowReminders Then
                                        ReminderNotifier.ReminderTimer = New System.Threading.Timer(AddressOf (New ReminderNotifier).OnReminder, Nothing, ReminderInterval, 30000)
                                    End If

                                    Try
                                        SetMainWindowState(Process.GetCurrentProcess.MainWindowHandle, False)
                                    Catch ex As Exception
                                    End Try
                                End If

                                ' As in ExpiryWatcher, the message comes before LicenseExpiredCall
                                ' and before the process is ended.
                                ShowMessage(expiredMsg)
                            End If

                            'call LicenseExpired
                            IntelliLock.Licensing.LicenseMonitor.LicenseExpiredCall()

                            If _settings.AllowRedo Then
                                'end process
                                Try
                                    TerminateProcess(GetCurrentProcessHandle(), 1)
                                Catch ex As Exception
                                End Try
                            End If
                            Return
                        Catch ex As Exception
                        End Try
                    End If
                End If

            End SyncLock

        End Sub

    End Class

    ''' <summary>
    ''' Counts ticks of use in SeatCount and saves after each one. Expires when SeatCount reaches
    ''' ReconnectSeconds, then takes the same expiry steps with its own message settings.
    ''' </summary>
    Private Class GlobalTimeWatcher
        Friend Shared Instance As GlobalTimeWatcher
        Friend Timer As System.Threading.Timer
        Private _settings As LicenseSettings
        Private _clock As LicenseClock
        Friend Counter As ExpiryCounter
        Private _hasCounted As Boolean
        Private _licenseType As Type
        Dim _keyBytes() As Byte = New Byte() {}
        Dim _signatureBytes() As Byte = New Byte() {}

        Public Sub ReleaseTimer()
            If Timer IsNot Nothing Then
                Timer.Dispose()
            End If

            Instance = Nothing
        End Sub

        Public Sub New(ByVal settings As LicenseSettings, ByVal clock As LicenseClock, ByVal type As Type, ByVal fingerPrintArrayPt As Byte(), ByVal fingerPrintArrayBt As Byte())
            _settings = settings
            _clock = clock
            _licenseType = type

            _keyBytes = fingerPrintArrayPt
            _signatureBytes = fingerPrintArrayBt
        End Sub

        Friend Sub CheckGlobalTimeExpiry(ByVal e As Object)
            SyncLock SyncRoot
                ' Each tick adds one. The count is saved every tick, so it carries over through
                ' the clock file to the next run.
                _clock.SeatCount += 1

                IntelliLock.Licensing.LicenseMonitor.CurrentLicense.GlobalTime_Current = _clock.SeatCount

                KeyLicenseProvider.SaveClock(_clock, _licenseType, True, Nothing)

                ' Reaching the limit is enough here: with ReconnectSeconds 3600, the tick that
                ' makes SeatCount 3600 expires the trial.
                If _clock.SeatCount >= _settings.ReconnectSeconds Then
                    'trial expired

                    If _hasCounted = False Then
                        Counter.ExpiredCount = Counter.ExpiredCount + 1
                        _hasCounted = True
                    End If

                    ' Same counter rule as the other watchers. There is no surrounding Try here,
                    ' so an exception from these steps leaves the callback.
                    If (_settings.AllowCopy AndAlso Counter.MaxExpiredCount <= Counter.ExpiredCount) OrElse _
                        (Not _settings.AllowCopy AndAlso Counter.ExpiredCount > 0) Then
                        If _settings IsNot Nothing AndAlso _settings.AllowAnalytics Then
                            IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus = IntelliLock.Licensing.LicenseStatus.FullVersionExpired
                        Else
                            IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus = IntelliLock.Licensing.LicenseStatus.EvaluationExpired
                        End If

                        If IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseLocation = IntelliLock.Licensing.LicenseLocation.HDD Then
                            IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus_HDD = IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus
                        End If

                        If IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseLocation = IntelliLock.Licensing.LicenseLocation.ExternalAssembly Then
                            IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus_ExternalAssembly = IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus
                        End If

                        Timer.Dispose()

                        ' AllowShare decides whether a message appears. TermsUrl is the template,
                        ' filled with the count used, the limit and the remainder, with the
                        ' remainder clamped at zero.
                        If _settings.AllowShare Then
                            Dim sCountdownDays As Integer = _settings.ReconnectSeconds - _clock.SeatCount
                            If sCountdownDays < 0 Then
                                sCountdownDays = 0
                            End If

                            Dim expiredMsg As String = _settings.TermsUrl
                            expiredMsg = expiredMsg.Replace(MessageTokens.TimeUsed, _clock.SeatCount.ToString())
                            expiredMsg = expiredMsg.Replace(MessageTokens.TimeLimit, _settings.ReconnectSeconds.ToString())
                            expiredMsg = expiredMsg.Replace(MessageTokens.TimeLeft, sCountdownDays.ToString())

                            If _settings.AllowRedo Then
                                If ShowReminders Then
                                    ReminderNotifier.ReminderTimer = New System.Threading.Timer(AddressOf (New ReminderNotifier).OnReminder, Nothing, ReminderInterval, 30000)
                                End If

                                Try
                                    SetMainWindowState(Process.GetCurrentProcess.MainWindowHandle, False)
                                Catch ex As Exception
                                End Try
                            End If

                            ShowMessage(expiredMsg)
                        End If

                        'call LicenseExpired
                        IntelliLock.Licensing.LicenseMonitor.LicenseExpiredCall()

                        If _settings.AllowRedo Then
                            'end process
                            Try
                                TerminateProcess(GetCurrentProcessHandle(), 1)
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
            End SyncLock
        End Sub

    End Class

    ''' <summary>
    ''' The component-model attribute names KeyLicenseProvider as the licence provider for this
    ''' class.
    ''' </summary>
    <LicenseProvider(GetType(KeyLicenseProvider))> _
    Private Class LicenseValidator

        Private Sub Validate()
            ' LicenseManager.Validate throws a LicenseException when no valid licence is granted
            ' for the type.
            LicenseManager.Validate(GetType(KeyLicenseProvider))
        End Sub

    End Class

    ''' <summary>
    ''' The licence object GetLicense returns. It carries the key string and the instance it was
    ''' issued for.
    ''' </summary>
    Friend Class ProviderLicense
        Inherits License

        Private _owner As Object

        Private _licenseKey As String
        Public Overrides ReadOnly Property LicenseKey() As String
            Get
                Return Me._licenseKey
            End Get
        End Property

        Public Sub New(ByVal control As Object, ByVal key As String)
            Me._owner = control
            Me._licenseKey = key
        End Sub

        ' Implements License.Dispose().
        Public Overrides Sub Dispose()
        End Sub

        Friend _context As Object
    End Class

    Partial Friend Class LicenseVerifier
        Inherits RSA
        Private Const SignatureBlockType As Integer = 1
        Private Const EncryptionBlockType As Integer = 2
        ''' <summary>
        ''' Set in the shared constructor. VerifySignature compares the 18 bytes after the padding
        ''' with it.
        ''' </summary>
        Friend Shared DigestInfoPrefix() As Byte
        ''' <summary>
        ''' Key length in bytes. Every input to the RSA operations must be exactly this long, and
        ''' their outputs are padded to it.
        ''' </summary>
        Friend _keySizeBytes As Integer

        ''' <summary>
        ''' Key parts as unsigned big-endian numbers. The operations here use only modulus, exponent
        ''' and private exponent; ExportParameters returns the rest.
        ''' </summary>
        Friend _modulus, _exponent, _primeP, _primeQ, _exponentP, _exponentQ, _coefficient, _privateExponent As BigNumber

        Public Sub New()
            ' 512 >> 1 is 256 bytes, a 2048-bit key; KeySize then reports 256 << 3 = 2048.
            _keySizeBytes = 512 >> 1
        End Sub

        Public Sub New(ByVal dwKeySize As Integer)
            ' The size arrives in bits: 1024 >> 3 gives 128 bytes. A size not divisible by 8 is
            ' rounded down.
            _keySizeBytes = (dwKeySize >> 3)
        End Sub

        ''' <summary>
        ''' Loads the key parts from RSA key XML, each element holding a Base64 number.
        ''' </summary>
        Public Overrides Sub FromXmlString(ByVal xmlString As String)
            Dim stringReader As New System.IO.StringReader(xmlString)
            Dim xmlTextReader As New System.Xml.XmlTextReader(stringReader)
            ' With no resolver, external references in the XML are not fetched.
            xmlTextReader.XmlResolver = Nothing

            ' All parts are cleared first, so parts missing from this XML do not keep values from
            ' an earlier key.
            With Me
                ._privateExponent = Nothing
                ._coefficient = Nothing
                ._exponentQ = Nothing
                ._exponentP = Nothing
                ._primeQ = Nothing
                ._primeP = Nothing
                ._exponent = Nothing
                ._modulus = Nothing
            End With

            ' MoveToContent skips whitespace and declarations. It returns None at the end of
            ' input, which ends the loop.
            While xmlTextReader.MoveToContent() <> System.Xml.XmlNodeType.None
                If xmlTextReader.NodeType = System.Xml.XmlNodeType.Element Then
                    Dim keyName As String = xmlTextReader.Name

                    ' Each expected name is tried in turn. A match reads the element's text, and
                    ' the loop carries on from the reader's new position.
                    If Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(77738), Me._modulus) Then
                        Continue While
                    ElseIf Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(77756), Me._exponent) Then
                        Continue While
                    ElseIf Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(77776), Me._primeP) Then
                        Continue While
                    ElseIf Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(77782), Me._primeQ) Then
                        Continue While
                    ElseIf Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(77788), Me._exponentP) Then
                        Continue While
                    ElseIf Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(77796), Me._exponentQ) Then
                        Continue While
                    ElseIf Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(77804), Me._coefficient) Then
                        Continue While
                    ElseIf Me.ReadKeyValue(xmlTextReader, keyName, StringTable.StringTable.GetString(72680), Me._privateExponent) Then
                        Continue While
                    End If
                    ' An element with no known name, such as an enclosing one, has its text read
                    ' so the reader moves past it.
                    xmlTextReader.ReadString()
                ElseIf xmlTextReader.NodeType = System.Xml.XmlNodeType.EndElement Then
                    xmlTextReader.ReadEndElement()
                Else
                    ' Any other node kind at content level, such as loose text, is rejected.
                    Throw New ArgumentException()
                End If
            End While
        End Sub

        ''' <summary>
        ''' Modulus and exponent are always taken. The private parts become Nothing when absent,
        ''' which is how PrivateDecrypt detects a public-only key.
        ''' </summary>
        Public Overrides Sub ImportParameters(ByVal parameters As RSAParameters)
            Me._modulus = New BigNumber(parameters.Modulus)
            Me._exponent = New BigNumber(parameters.Exponent)
            Me._primeP = If(Not Object.ReferenceEquals(parameters.P, Nothing), New BigNumber(parameters.P), Nothing)
            Me._primeQ = If(Not Object.ReferenceEquals(parameters.Q, Nothing), New BigNumber(parameters.Q), Nothing)
            Me._exponentP = If(Not Object.ReferenceEquals(parameters.DP, Nothing), New BigNumber(parameters.DP), Nothing)
            Me._exponentQ = If(Not Object.ReferenceEquals(parameters.DQ, Nothing), New BigNumber(parameters.DQ), Nothing)
            Me._coefficient = If(Not Object.ReferenceEquals(parameters.InverseQ, Nothing), New BigNumber(parameters.InverseQ), Nothing)
            Me._privateExponent = If(Not Object.ReferenceEquals(parameters.D, Nothing), New BigNumber(parameters.D), Nothing)
        End Sub

        ''' <summary>
        ''' With includePrivateParameters, all six private parts must have been loaded, as each is
        ''' read without a check.
        ''' </summary>
        Public Overrides Function ExportParameters(ByVal includePrivateParameters As Boolean) As RSAParameters
            Dim parameters As New RSAParameters()
            parameters.Modulus = Me._modulus.GetBytes()
            parameters.Exponent = Me._exponent.GetBytes()

            If includePrivateParameters Then
                parameters.P = Me._primeP.GetBytes()
                parameters.Q = Me._primeQ.GetBytes()
                parameters.DP = Me._exponentP.GetBytes()
                parameters.DQ = Me._exponentQ.GetBytes()
                parameters.InverseQ = Me._coefficient.GetBytes()
                parameters.D = Me._privateExponent.GetBytes()
            End If

            Return parameters
        End Function

        ''' <summary>
        ''' Raw RSA with the public exponent. It checks the input length, that a modulus is loaded,
        ''' and that the number is below the modulus. It then returns value^exponent mod modulus as
        ''' exactly _keySizeBytes bytes.
        ''' </summary>
        Public Function PublicEncrypt(ByVal data As Byte()) As Byte()
            If data.Length <> Me._keySizeBytes Then
                Throw New ArgumentException(StringTable.StringTable.GetString(77824))
            End If

            If Object.ReferenceEquals(Me._modulus, Nothing) Then
                Throw New ArgumentException(StringTable.StringTable.GetString(77896))
            End If

            Dim value As New BigNumber(data)

            If value >= Me._modulus Then
                Throw New ArgumentException(StringTable.StringTable.GetString(77922))
            End If

            value = value.ModPow(Me._exponent, Me._modulus)

            Dim result As Byte() = value.GetBytes()
            ' GetBytes drops leading zeros. A 255-byte result for a 256-byte key therefore gets
            ' one zero byte in front, and VerifySignature relies on that leading zero.
            Return Me.PadBytes(result, Me._keySizeBytes)
        End Function

        ''' <summary>
        ''' Same checks, but with the private exponent; the prime and CRT parts are not used.
        ''' </summary>
        Public Function PrivateDecrypt(ByVal data As Byte()) As Byte()
            If data.Length <> Me._keySizeBytes Then
                Throw New ArgumentException(StringTable.StringTable.GetString(77824))
            End If

            If Object.ReferenceEquals(Me._privateExponent, Nothing) Then
                Throw New ArgumentException(StringTable.StringTable.GetString(77968))
            End If

            Dim value As New BigNumber(data)

            If value >= Me._modulus Then
                Throw New ArgumentException(StringTable.StringTable.GetString(77922))
            End If

            value = value.ModPow(Me._privateExponent, Me._modulus)

            Dim result As Byte() = value.GetBytes()
            Return Me.PadBytes(result, Me._keySizeBytes)
        End Function

        ''' <summary>
        ''' Accepts a block laid out as 00 01, then FF bytes, then 00, then 34 bytes: the 18-byte
        ''' DigestInfoPrefix followed by a 16-byte hash.
        ''' </summary>
        Public Function VerifySignature(ByVal hash As Byte(), ByVal signature As Byte()) As Boolean
            Dim signatureLength As Integer = signature.Length

            ' A wrong length returns False. A signature numerically at or above the modulus still
            ' throws from PublicEncrypt.
            If signatureLength <> Me._keySizeBytes Then
                Return False
            End If

            Dim decoded As Byte() = Me.PublicEncrypt(signature)

            If (decoded(0) <> &H0 OrElse decoded(1) <> &H1) Then
                Return False
            End If

            Dim decodedLength As Integer = decoded.Length

            ' Scans the padding: FF continues, the first 00 ends it, and any other byte fails.
            For i As Integer = 2 To decodedLength - 2
                Dim currByte As Byte = decoded(i)

                If currByte = &H0 Then
                    ' Moves to the first byte after the separator. Assigning the loop variable is
                    ' allowed, and every path below returns.
                    i += 1
                    Dim remaining As Integer = decodedLength - i

                    ' Example for a 128-byte key: 00 01, then 91 FF bytes, then 00 at index 93. So
                    ' i becomes 94, and 128 − 94 = 34 bytes remain.
                    If remaining <> 34 Then
                        Return False
                    End If

                    ' Byte 13 of the 34 must be 5. It is then zeroed in this fresh array so the
                    ' comparison with DigestInfoPrefix, which holds 0 at that place, can pass.
                    If decoded(i + 13) <> 5 Then
                        Return False
                    End If

                    decoded(i + 13) = &H0

                    If Not CompareBytes(decoded, i, DigestInfoPrefix, 0, 18) Then
                        Return False
                    End If

                    ' The last 16 bytes must equal the first 16 bytes of hash; a hash shorter than
                    ' 16 bytes fails in CompareBytes.
                    Return CompareBytes(decoded, i + 18, hash, 0, 16)
                ElseIf currByte <> &HFF Then
                    Return False
                End If
            Next i

            ' No 00 separator before the last byte means the block is not accepted.
            Return False
        End Function

        Public Function VerifyData(ByVal data As Byte(), ByVal signature As Byte()) As Boolean
            ' The hash comes from StringTable.StringTable.ComputeHash; only its first 16 bytes are
            ' compared.
            Dim hash As Byte() = StringTable.StringTable.ComputeHash(data)
            Return Me.VerifySignature(hash, signature)
        End Function

        ''' <summary>
        ''' RSA's raw value operations map to the public and private operations above, with the same
        ''' length and range checks.
        ''' </summary>
        Public Overrides Function EncryptValue(ByVal value As Byte()) As Byte()
            Return Me.PublicEncrypt(value)
        End Function

        Public Overrides Function DecryptValue(ByVal value As Byte()) As Byte()
            Return Me.PrivateDecrypt(value)
        End Function

        Public Overloads Overrides ReadOnly Property KeyExchangeAlgorithm() As String
            Get
                Return StringTable.StringTable.GetString(78010)
            End Get
        End Property

        Public Overloads Overrides ReadOnly Property SignatureAlgorithm() As String
            Get
                Return StringTable.StringTable.GetString(78044)
            End Get
        End Property

        ''' <summary>
        ''' Reported in bits from the byte count. The setter throws, so the size stays as the
        ''' constructor set it.
        ''' </summary>
        Public Overrides Property KeySize() As Integer
            Get
                Return Me._keySizeBytes << 3
            End Get

            Set
                Throw New ArgumentException()
            End Set
        End Property
    End Class

End Class
End Namespace
