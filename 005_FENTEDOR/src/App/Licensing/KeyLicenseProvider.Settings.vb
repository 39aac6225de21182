' Serializes license fields into an encrypted Base64 string and parses such strings back, and
' checks a length-prefixed signature over a byte buffer. LicenseClock builds "key, separator,
' value" text in _serialBuffer, encodes it as UTF-16, and encrypts it in CBC mode with the
' algorithm from StringTable.CreateAlgorithm; ParseEncryptedLicense reverses those steps and
' splits the text back into pairs. The same key and IV must be given on both sides.
' LicenseSettings holds default option values and verifies a signed byte buffer.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Cryptography

Namespace App.Licensing
    Partial Friend Class KeyLicenseProvider
        Inherits LicenseProvider

        Partial Friend Class LicenseClock
            ''' <summary>
            ''' Each of the twelve license fields keeps its previous value when a parsed license
            ''' lacks its key, since parsing only assigns the keys it finds.
            ''' </summary>
            Friend IssuedOn As Date
            Friend ExpiresOn As Date
            Friend MaintenanceEnd As Date
            Friend LicenseLevel As Integer
            Friend SeatCount As Integer
            Friend TrialDays As Integer
            Friend SerialNumber As ULong
            Friend GraceDays As Integer
            Friend OwnerName As String
            Friend IsTrial As Boolean
            Friend OwnerEmail As String
            Friend LicenseNotes As String
            ''' <summary>
            ''' Working buffer shared by EncryptToBase64, AppendField and AppendValue; it starts as
            ''' Nothing, so AppendField throws unless EncryptToBase64 has reset it first, and after
            ''' encryption it holds the Base64 result.
            ''' </summary>
            Private _serialBuffer As String

            ''' <summary>
            ''' Decryption and Base64 decoding run outside the Try, so malformed Base64, a wrong key
            ''' or IV, or bad padding throws to the caller instead of returning False.
            ''' </summary>
            Friend Function ParseEncryptedLicense(licenseText As String, key As Byte(), iv As Byte()) As Boolean
                Dim cipherBytes As Byte() = Convert.FromBase64String(licenseText)
                Dim algorithm As SymmetricAlgorithm = StringTable.StringTable.CreateAlgorithm()
                algorithm.Mode = CipherMode.CBC
                Dim decryptor As ICryptoTransform = algorithm.CreateDecryptor(key, iv)
                Dim output As MemoryStream = New MemoryStream()
                Dim cryptoStream As CryptoStream = New CryptoStream(output, decryptor, CryptoStreamMode.Write)
                cryptoStream.Write(cipherBytes, 0, cipherBytes.Length)
                cryptoStream.FlushFinalBlock()
                Dim plainBytes As Byte() = output.ToArray()
                output.Close()
                cryptoStream.Close()
                ' Text is read as UTF-16 (Encoding.Unicode), matching the encoding EncryptToBase64
                ' uses before encrypting.
                licenseText = System.Text.Encoding.Unicode.GetString(plainBytes, 0, plainBytes.Length)

                Try
                    ' Values must not contain '|': an extra piece would shift every later key and
                    ' value out of their pairs.
                    Dim parts As String() = licenseText.Split("|"c)

                    ' Pairs are read as (key, value) at even and odd indexes; with 5 parts
                    ' "A|1|B|2|C", 5 \ 2 = 2 pairs are read and the trailing "C" is ignored.
                    ' Unknown keys are skipped, and a repeated key keeps its last value.
                    For i As Integer = 0 To parts.Length \ 2 - 1

                        If parts(i * 2) = MessageTokens.LevelKey Then
                            LicenseLevel = ParseInt(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.SeatCountKey Then
                            SeatCount = ParseInt(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.TrialDaysKey Then
                            TrialDays = ParseInt(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.GraceDaysKey Then
                            GraceDays = ParseInt(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.SerialNumberKey Then
                            SerialNumber = ParseULong(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.IssuedOnKey Then
                            IssuedOn = ParseDateTime(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.ExpiresOnKey Then
                            ExpiresOn = ParseDateTime(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.MaintenanceEndKey Then
                            MaintenanceEnd = ParseDateTime(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.TrialKey Then
                            IsTrial = ParseBool(parts(i * 2 + 1))
                        ElseIf parts(i * 2) = MessageTokens.OwnerNameKey Then
                            OwnerName = parts(i * 2 + 1)
                        ElseIf parts(i * 2) = MessageTokens.OwnerEmailKey Then
                            OwnerEmail = parts(i * 2 + 1)
                        ElseIf parts(i * 2) = MessageTokens.NotesKey Then
                            LicenseNotes = parts(i * 2 + 1)
                        End If
                    Next

                Catch
                    ' A failed numeric or date conversion lands here, but fields assigned before
                    ' the failing pair stay changed.
                    Return False
                End Try

                Return True
            End Function

            ''' <summary>
            ''' Only an exact match with the same table entry that AppendValue writes for True gives
            ''' True; any other text, including Nothing, gives False.
            ''' </summary>
            Friend Function ParseBool(e As String) As Boolean

                If e = StringTable.StringTable.GetString(35126) Then
                    Return True
                Else
                    Return False
                End If
            End Function

            Friend Function ParseInt(e As String) As Integer
                ' Convert.ToInt32 returns 0 for Nothing and throws FormatException or
                ' OverflowException on non-numeric or out-of-range text.
                Return Convert.ToInt32(e)
            End Function

            Friend Function ParseULong(e As String) As ULong
                ' A negative or non-numeric value throws, which ParseEncryptedLicense turns into a
                ' False result.
                Return Convert.ToUInt64(e)
            End Function

            Friend Function ParseDateTime(e As String) As Date
                ' Expects a four-digit year then two-digit month and day at fixed positions; fewer
                ' than 8 characters throws ArgumentOutOfRangeException.
                Dim year As String = e.Substring(0, 4)
                Dim month As String = e.Substring(4, 2)
                Dim day As String = e.Substring(6, 2)
                ' Hour and minute fall back to table defaults when only the eight date characters
                ' are present.
                Dim hour As String = StringTable.StringTable.GetString(35120)
                Dim minute As String = StringTable.StringTable.GetString(35126)

                ' Any length above 8 reads the hour from characters 8–9 and the minute from 10–11,
                ' so lengths 9 to 11 throw.
                If e.Length > 8 Then
                    hour = e.Substring(8, 2)
                    minute = e.Substring(10, 2)
                End If

                ' A string with the table suffix is built as UTC and converted to local time;
                ' otherwise the DateTime has Unspecified kind. Seconds are always 0.
                If e.EndsWith(StringTable.StringTable.GetString(72730)) Then
                    Return (New DateTime(Convert.ToInt32(year), Convert.ToInt32(month), Convert.ToInt32(day), Convert.ToInt32(hour), Convert.ToInt32(minute), 0, DateTimeKind.Utc)).ToLocalTime
                Else
                    Return New DateTime(Convert.ToInt32(year), Convert.ToInt32(month), Convert.ToInt32(day), Convert.ToInt32(hour), Convert.ToInt32(minute), 0)
                End If
            End Function

            ''' <summary>
            ''' Fields are written in a fixed order of twelve key/value pairs, producing
            ''' "key|value|key|value…" text that ParseEncryptedLicense can read in any order.
            ''' </summary>
            Friend Function EncryptToBase64(key As Byte(), iv As Byte()) As String
                ' Resetting here is what makes AppendField's length check see an empty buffer, so
                ' no separator is placed before the first key.
                _serialBuffer = ""
                AppendField(MessageTokens.LevelKey)
                AppendValue(LicenseLevel)
                AppendField(MessageTokens.SeatCountKey)
                AppendValue(SeatCount)
                AppendField(MessageTokens.TrialDaysKey)
                AppendValue(TrialDays)
                AppendField(MessageTokens.GraceDaysKey)
                AppendValue(GraceDays)
                AppendField(MessageTokens.SerialNumberKey)
                AppendValue(SerialNumber)
                AppendField(MessageTokens.IssuedOnKey)
                AppendValue(IssuedOn)
                AppendField(MessageTokens.ExpiresOnKey)
                AppendValue(ExpiresOn)
                AppendField(MessageTokens.MaintenanceEndKey)
                AppendValue(MaintenanceEnd)
                AppendField(MessageTokens.TrialKey)
                AppendValue(IsTrial)
                AppendField(MessageTokens.OwnerNameKey)
                ' OwnerName, OwnerEmail and LicenseNotes must not be Nothing: TypeOf Nothing Is
                ' String is False, so AppendValue reaches its Throw.
                AppendValue(OwnerName)
                AppendField(MessageTokens.OwnerEmailKey)
                AppendValue(OwnerEmail)
                AppendField(MessageTokens.NotesKey)
                AppendValue(LicenseNotes)
                ' UTF-16 text is encrypted as a whole; ParseEncryptedLicense must decode with the
                ' same encoding.
                Dim plainBytes As Byte() = System.Text.Encoding.Unicode.GetBytes(_serialBuffer)
                Dim algorithm As SymmetricAlgorithm = StringTable.StringTable.CreateAlgorithm()
                algorithm.Mode = CipherMode.CBC
                Dim encryptor As ICryptoTransform = algorithm.CreateEncryptor(key, iv)
                Dim output As MemoryStream = New MemoryStream()
                Dim cryptoStream As CryptoStream = New CryptoStream(output, encryptor, CryptoStreamMode.Write)
                cryptoStream.Write(plainBytes, 0, plainBytes.Length)
                cryptoStream.FlushFinalBlock()
                Dim cipherBytes As Byte() = output.ToArray()
                output.Close()
                cryptoStream.Close()
                ' The Base64 result replaces the plain text in the buffer, so a later AppendField
                ' call would append to ciphertext.
                _serialBuffer = Convert.ToBase64String(cipherBytes)
                Return _serialBuffer
            End Function

            Friend Sub AppendField(e As String)

                ' The separator goes only between pairs, never at the start; AppendValue supplies
                ' the separator between a key and its value.
                If _serialBuffer.Length > 0 Then
                    _serialBuffer &= StringTable.StringTable.GetString(43178)
                End If

                _serialBuffer &= e
            End Sub

            Friend Sub AppendValue(e As Object)
                ' Every value is preceded by the separator, so each key is always followed by
                ' exactly one value piece.
                _serialBuffer &= StringTable.StringTable.GetString(43178)

                If TypeOf e Is Integer Then
                    _serialBuffer &= CInt(e).ToString()
                ElseIf TypeOf e Is Date Then
                    ' Only year, month, day, hour and minute are written, so seconds are lost in a
                    ' round trip and ParseDateTime rebuilds them as 0.
                    _serialBuffer = _serialBuffer & CDate(e).Year.ToString(StringTable.StringTable.GetString(72740)) & CDate(e).Month.ToString(StringTable.StringTable.GetString(72748)) & CDate(e).Day.ToString(StringTable.StringTable.GetString(72748)) & CDate(e).Hour.ToString(StringTable.StringTable.GetString(72748)) & CDate(e).Minute.ToString(StringTable.StringTable.GetString(72748))
                ElseIf TypeOf e Is ULong Then
                    _serialBuffer &= CULng(e).ToString()
                ElseIf TypeOf e Is String Then
                    _serialBuffer &= e.ToString()
                ElseIf TypeOf e Is Boolean Then
                    If CBool(e) Then
                        ' True and False use the table entries that ParseBool and ParseDateTime's
                        ' defaults also read.
                        _serialBuffer &= StringTable.StringTable.GetString(35126)
                    Else
                        _serialBuffer &= StringTable.StringTable.GetString(35120)
                    End If
                Else
                    ' Reached by any other type, such as Long or a Nothing value.
                    Throw New Exception(StringTable.StringTable.GetString(72756))
                End If
            End Sub

        End Class

        Partial Friend Class LicenseSettings

            Friend ProductName As String = ""
            Friend Entries As New ArrayList

            Friend AllowPrinting As Boolean = True
            Friend AllowEditing As Boolean = True
            Friend AllowExport As Boolean
            Friend AllowNetwork As Boolean
            Friend AllowPlugins As Boolean

            Friend Watermark As String = ""
            Friend CustomText As String = ""

            Friend ShowBanner As Boolean
            Friend AllowUpdates As Boolean
            Friend AllowSharing As Boolean = True
            Friend AllowScripting As Boolean
            Friend AllowOffline As Boolean
            Friend AllowCloud As Boolean = True
            Friend AllowReports As Boolean
            Friend AllowImport As Boolean
            Friend AllowAnalytics As Boolean
            Friend Region As String = ""
            Friend AllowLogin As Boolean = True
            Friend AllowGuest As Boolean
            Friend AllowTelemetry As Boolean
            Friend Theme As String = StringTable.StringTable.GetString(72792)
            Friend AllowCustomization As Boolean
            Friend RetentionDays As Integer = 28
            Friend DefaultLanguage As String = MessageTokens.DefaultLanguage
            Friend MaxRetries As Integer = 5
            Friend SessionTimeout As Integer
            Friend AllowDarkMode As Boolean
            Friend AllowLogging As Boolean
            Friend TrialPeriodDays As Integer = 31
            Friend AllowPrivateMode As Boolean
            ''' <summary>
            ''' Evaluated per instance at construction, giving one day after the moment the settings
            ''' object was created.
            ''' </summary>
            Friend ExpiryCheckDate As DateTime = DateTime.Now.AddDays(1)
            Friend AllowAutoSave As Boolean
            Friend ReadLimit As Integer = 20
            Friend AllowRename As Boolean
            Friend WriteLimit As Integer = 10
            Friend AllowDelete As Boolean
            Friend ReconnectSeconds As Integer = 60
            Friend AllowRestore As Boolean
            Friend Priority As Integer = 1
            Friend AllowHistory As Boolean
            Friend AllowCopy As Boolean = True
            Friend AllowPaste As Boolean = True
            Friend AllowUndo As Boolean = True
            Friend AllowRedo As Boolean = True
            Friend AllowZoom As Boolean = True
            Friend AllowPrint As Boolean = True
            Friend AllowSearch As Boolean = True
            Friend AllowSort As Boolean = True
            Friend AllowFilter As Boolean = True
            Friend AllowGroup As Boolean = True
            Friend AllowExportPdf As Boolean = True
            Friend AllowShare As Boolean = True
            Friend AllowComments As Boolean
            Friend AllowLinks As Boolean = True
            Friend AllowEmbed As Boolean = True
            Friend AllowSubscribe As Boolean = True
            Friend HelpUrl As String = StringTable.StringTable.GetString(72810)
            Friend SupportUrl As String = StringTable.StringTable.GetString(73122)
            Friend ProductUrl As String = StringTable.StringTable.GetString(73344)
            Friend PurchaseUrl As String = StringTable.StringTable.GetString(73772)
            Friend DownloadUrl As String = StringTable.StringTable.GetString(74042)
            Friend TermsUrl As String = StringTable.StringTable.GetString(74216)
            Friend PrivacyUrl As String = StringTable.StringTable.GetString(74550)
            Friend ContactEmail As String = StringTable.StringTable.GetString(74604)
            Friend SalesEmail As String = StringTable.StringTable.GetString(74766)
            Friend BillingEmail As String = StringTable.StringTable.GetString(74958)
            Friend LicenseUrl As String = StringTable.StringTable.GetString(75144)
            Friend AllowMultiMonitor As Boolean = True
            Friend CacheMinutes As Integer = 90
            Friend LastError As String = ""
            Friend ErrorMessage As String = StringTable.StringTable.GetString(75254)

            Friend Attributes As New Hashtable()

            ''' <summary>
            ''' Shared across all LicenseSettings instances, not set per object.
            ''' </summary>
            Friend Shared SharedVerifier As LicenseVerifier

            ''' <summary>
            ''' Buffer layout: a 4-byte little-endian Int32 signature length, the signature bytes,
            ''' then all remaining bytes as the signed data.
            ''' </summary>
            Friend Function VerifySignature(byFile() As Byte) As Boolean
                Try
                    Dim stream As MemoryStream = New MemoryStream(byFile)
                    Dim reader As BinaryReader = New BinaryReader(stream)
                    stream.Position = 0
                    ' A negative length makes ReadBytes throw, caught below as False; a length
                    ' past the end yields a shorter signature.
                    Dim signature As Byte() = reader.ReadBytes(reader.ReadInt32())
                    ' Data size comes from the bytes actually read; with a 100-byte buffer and
                    ' length 32, data is 100 - 4 - 32 = 64 bytes.
                    Dim data As Byte() = reader.ReadBytes(CInt(stream.Length - 4 - signature.Length))
                    reader.Close()

                    ' The outcome depends wholly on VerifyData with the key from LoadPublicKey;
                    ' any exception there also gives False.
                    If VerifyData(LoadPublicKey(StringTable.StringTable.GetString(69406), 2048), data, signature) Then
                        Return True
                    Else
                        Return False
                    End If
                Catch
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Reads one block whose first byte gives its length (0–255) and moves num past it;
            ''' with num = 0 and byData(0) = 3, bytes 1–3 are copied and num becomes 4.
            ''' </summary>
            Private Shared Function ReadBlock(ByRef num As Integer, byData() As Byte) As Byte()
                Dim data() As Byte = New Byte(CInt(byData(num)) - 1) {}
                Array.Copy(byData, num + 1, data, 0, data.Length)
                num = num + 1 + data.Length
                Return data
            End Function

        End Class
    End Class
End Namespace
