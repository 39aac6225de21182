' Handles the licensing server side of the activation form: loading the list of offers and sending
' an activation request. GetOffersList fills the shared _offers object from the server, or from
' built-in offers, and then starts tmrCheck. Submit first sends the unique ID and serial. Only a
' multi-user limit code leads to a second request with the full user details. Every other reply is
' sorted by its content into demo, blocked, license delivery or plain message handling. A
' delivered license is saved both in the application folder and through EvaluationMonitor before
' the form reports Activated and closes.
Imports System.IO
Imports IntelliLock.Licensing

Namespace FENTEDOR.PDF.SplitMerge

    Partial Public Class frmActivate
        Inherits DevExpress.XtraEditors.XtraForm

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        ''' <summary>
        ''' As an Async Sub it returns to the caller at the first Await, and any exception after
        ''' that is not passed back to the caller.
        ''' </summary>
        Async Sub GetOffersList()

            ' The list is emptied before the request, so entries from an earlier call do not stay
            ' behind while the reply is awaited.
            Me.lstOffers.Items.Clear()

            Dim URL As String = ""

            URL = LicenseCodes.Brand.GetOffersLink()

            Dim ResultFromServer As String = Await MessageHelper.PHP_Async(URL, "YOUR_API_KEY", "")

            ' The server text is used when it contains "course id" in any case or a pipe.
            ' Otherwise, for example with an empty reply, the built-in BaseOffers text is parsed
            ' instead.
            If ResultFromServer.ToLower.Contains("course id") Then
                Me._offers.Parse(ResultFromServer)
            Else
                If ResultFromServer.Contains("|") Then
                    Me._offers.Parse(ResultFromServer)
                Else
                    Dim y = LicenseCodes.Brand.BaseOffers()

                    ResultFromServer = y
                    Me._offers.Parse(ResultFromServer)
                End If
            End If

            ' The busy flag is set and tmrCheck started only after parsing, so the timer runs on
            ' an already filled _offers.
            Me._isBusy = True

            Me.tmrCheck.Start()

        End Sub

        ''' <summary>
        ''' Each field is formatted as a "Label: value" string, and the strings are joined with no
        ''' separator in between, so "UniqueID: A" followed by "Serial: B" is sent as "UniqueID:
        ''' ASerial: B".
        ''' </summary>
        Async Sub Submit()

            Dim Line_01 As String = ""

            Line_01 = $"Title: {Me._activationMessage}"

            Dim Line_AppVersion As String = ""

            Line_AppVersion = $"App Version: {My.Application.Info.Version.ToString}"

            Dim Line_1_title As String = ""

            Line_1_title = $"Employee Title: {Me.txt_1_title.Text}"

            Dim Line_2_FirstName As String = ""

            Line_2_FirstName = $"First Name: {Me.txt_2_FirstName.Text}"

            Dim Line_3_LastName As String = ""

            Line_3_LastName = $"Last Name: {Me.txt_3_LastName.Text}"

            Dim Line_0_Serial As String = ""

            Line_0_Serial = $"Serial: {Me.txt_0_Serial.Text}"

            Dim Line_Custom_1 As String = ""

            ' Custom #1 is always sent empty, CustomerExists always "NO" and Code always "DEMOX",
            ' whatever the user entered.
            Line_Custom_1 = $"Custom #1: {""}"

            Dim Line_4_Country As String = ""

            Line_4_Country = $"Country: {Me.txt_4_Country.Text}"

            Dim Line_6_ClientID As String

            Line_6_ClientID = $"Client ID: {Me._serialNumber}"

            Dim Line_7_NotReg As String

            Line_7_NotReg = $"CustomerExists: {"NO"}"

            Dim Line_8_Email As String

            Line_8_Email = $"Sales Email: {Me.txt_5_Email.Text}"

            Dim Line_9_Code As String

            Line_9_Code = $"Code: {"DEMOX"}"

            Dim Line_10_AddedDate As String

            Line_10_AddedDate = $"AddedDate: {Now.ToString}"

            Dim LineUniqueID = $"UniqueID: {Me._serialNumber}"

            Dim LineSerial = $"Serial: {Me.txt_0_Serial.Text}"

            Dim CurrentResponse As String = ""

            Dim SucessLink As String = LicenseCodes.Brand.GetLink
            ' The first request sends only the unique ID and serial to the client-ID endpoint. Its
            ' reply decides every branch below.
            CurrentResponse = Await MessageHelper.PHP_Async(SucessLink & LicenseCodes.AddClientIDLink, "YOUR_API_KEY", LineUniqueID & LineSerial)

            ' The comparison is exact and untrimmed, so only these two limit codes lead to the
            ' second request with full user details.
            If CurrentResponse = LicenseCodes.AddMultiLimitOver OrElse CurrentResponse = LicenseCodes.AddMultiLimitOver2 Then

                CurrentResponse = Await MessageHelper.PHP_Async(SucessLink & LicenseCodes.AddMultiLink, "YOUR_API_KEY", Line_01 & Line_AppVersion & Line_1_title & Line_2_FirstName & Line_3_LastName & Line_0_Serial & Line_Custom_1 & Line_4_Country & Line_6_ClientID & Line_7_NotReg & Line_8_Email & Line_9_Code)

                ' This reply is trimmed before the comparison, unlike the first one.
                If CurrentResponse.Trim = LicenseCodes.AddMultiSuccess_1 Then

                    Me._selectedOfferIndex = 0

                    ' When the serial box is editable, tmrAuto is started instead of showing the
                    ' confirmation message.
                    If Me.txt_0_Serial.Enabled Then
                        Me.tmrAuto.Start()
                    Else
                        MessageHelper.ShowMessage(Me, "Success", "You request haa been accepted and will be processed soon!", MessageBoxButtons.OK)
                    End If

                Else
                    ' Any other reply to the second request is treated as a reached limit.
                    ' Answering Yes runs the create-request handler with no sender or arguments.
                    Dim Result As DialogResult = MessageHelper.ShowMessage(Me, "User Limit already reached", "Please contact sale team in order to add new user!" & vbNewLine & "Would you like to switch You license to another one ?", MessageBoxButtons.YesNo)

                    If Result = Windows.Forms.DialogResult.Yes Then
                        Me.btnCreateRequest_Click(Nothing, Nothing)
                    End If
                End If

            ElseIf CurrentResponse.Contains("DEMOX") Then
                ' DEMOX is checked before BLOCKED and before the success marker, so a reply
                ' containing both DEMOX and the marker is handled as a demo.
                MessageHelper.ShowMessage(Me, "Activation", "This serial number is a demo code and can not be activated.", MessageBoxButtons.OK)
            ElseIf CurrentResponse.Contains("BLOCKED") Then
                MessageHelper.ShowMessage(Me, "Activation", "This serial number can not be activated. Please contact " & LicenseCodes.Brand.GetSaleEmail() & ".", MessageBoxButtons.OK)
            ElseIf CurrentResponse.Contains("|" & Me._serialNumber & "|" & Me._activationMessage) Then

                ' Appending an empty string leaves the path unchanged, so this creates the
                ' application folder itself if it is absent.
                If Not FileIO.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "") Then
                    FileIO.FileSystem.CreateDirectory(My.Application.Info.DirectoryPath & "")
                End If

                ' The success marker is "|serial|activation message". Removing it leaves the
                ' payload, where "~" becomes a line feed, "<br>" a space, and quotes are dropped.
                ' For example "|S|T~abc" gives a line feed followed by "abc".
                Dim CleanedResponse As String = CurrentResponse.Replace("|" & Me._serialNumber & "|" & Me._activationMessage, "")
                Dim DownloadUrl As String = CleanedResponse.ToString.Replace("~", vbLf)
                DownloadUrl = DownloadUrl.Replace("<br>", " ").Replace("""", "")

                Try
                    If DownloadUrl.Trim = "" Then
                        MessageHelper.ShowMessage(Me, "Activation", "This serial number can not be activated. Please contact " & LicenseCodes.Brand.GetSaleEmail() & ".", MessageBoxButtons.OK)
                    ElseIf DownloadUrl.StartsWith("http") Then
                        Dim BackupPath As String = My.Application.Info.DirectoryPath & "\license.license"
                        Dim TempFolder As String = Path.GetFullPath(My.Computer.FileSystem.SpecialDirectories.Temp)
                        ' The file name is the text after the last "/" in the URL.
                        Dim LicenseFileName As String = Path.GetFileName(DownloadUrl.Split("/"c).Last().Trim())
                        Dim TempFilePath As String = Path.GetFullPath(Path.Combine(TempFolder, LicenseFileName))

                        ' The resolved path must sit directly in the temp folder. For a last
                        ' segment of "..", Combine and GetFullPath resolve to the temp folder's
                        ' parent, the directories differ, and the exception is thrown and shown
                        ' through the catch below.
                        If LicenseFileName = "" OrElse Not String.Equals(Path.GetDirectoryName(TempFilePath), TempFolder.TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar), StringComparison.OrdinalIgnoreCase) Then
                            Throw New InvalidDataException("The license file name in the server response is not valid.")
                        End If

                        ' An older file of the same name is removed first, so the download writes
                        ' a fresh copy.
                        If FileIO.FileSystem.FileExists(TempFilePath) Then
                            FileIO.FileSystem.DeleteFile(TempFilePath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
                        End If

                        ' The order is download, store through EvaluationMonitor, then overwrite
                        ' the license.license backup in the application folder.
                        My.Computer.Network.DownloadFile(DownloadUrl, TempFilePath)
                        EvaluationMonitor.StoreLicenseAsResource(TempFilePath)
                        FileIO.FileSystem.CopyFile(TempFilePath, BackupPath, True)

                        MessageHelper.ShowMessage(Me, "Activated", "Your license has been activated successfully.", MessageBoxButtons.OK)
                        ' The dialog reports Abort, while ActivationResult carries the real
                        ' outcome, Activated.
                        Me.DialogResult = Windows.Forms.DialogResult.Abort
                        Me.ActivationResult = LicenseCodes.ActivationResults.Activated
                        Me.Kill()
                        Me.Close()
                    Else
                        ' Any payload that does not start with "http" is treated as a
                        ' Base64-encoded license.
                        Dim LicenseBytes As Byte() = Convert.FromBase64String(DownloadUrl.Trim)
                        Dim LicensePath As String = My.Application.Info.DirectoryPath & "\license.license"

                        ' The decoded bytes overwrite license.license (append is False) and are
                        ' then also stored from memory.
                        FileIO.FileSystem.WriteAllBytes(LicensePath, LicenseBytes, False)
                        EvaluationMonitor.StoreLicenseAsResource(LicenseBytes)

                        MessageHelper.ShowMessage(Me, "Activated", "Your license has been activated successfully.", MessageBoxButtons.OK)
                        Me.DialogResult = Windows.Forms.DialogResult.Abort
                        Me.ActivationResult = LicenseCodes.ActivationResults.Activated
                        Me.Kill()
                        Me.Close()
                    End If
                Catch ex As Exception
                    ' A message mentioning Base-64, in any case, shows the server payload itself.
                    ' A blank payload gets the generic text, and any other error shows its own
                    ' message.
                    If ex.Message.ToLower.Contains("Base-64".ToLower) Then
                        MessageHelper.ShowMessage(Me, "Activation", DownloadUrl.Trim & vbNewLine & "Please contact: " & LicenseCodes.Brand.GetSaleEmail() & "", MessageBoxButtons.OK)
                    ElseIf DownloadUrl.Trim = "" Then
                        MessageHelper.ShowMessage(Me, "Activation", "This serial number can not be activated. Please contact " & LicenseCodes.Brand.GetSaleEmail() & ".", MessageBoxButtons.OK)
                    Else
                        MessageHelper.ShowMessage(Me, "Activation", ex.Message & vbNewLine & "Please contact: " & LicenseCodes.Brand.GetSaleEmail() & "", MessageBoxButtons.OK)
                    End If
                End Try

            ElseIf CurrentResponse.Length > 1000 Then

                ' Replies longer than 1000 characters get the same treatment as the final branch.
                ' The marker is removed, each pipe becomes a line feed, and "Expired|Renew" is
                ' shown as two lines.
                Dim StrippedLongText As String = CurrentResponse.Replace("|" & Me._serialNumber & "|" & Me._activationMessage, "")
                Dim CleanedLongText As String = StrippedLongText.ToString.Replace("|", vbLf)
                CleanedLongText = CleanedLongText.Replace("<br>", " ").Replace("""", "")

                If CleanedLongText.Trim <> "" Then
                    MessageHelper.ShowMessage(Me, "Activation", CleanedLongText.Trim & vbNewLine & "Please contact: " & LicenseCodes.Brand.GetSaleEmail() & "", MessageBoxButtons.OK)
                ElseIf CleanedLongText.Trim = "" Then
                    MessageHelper.ShowMessage(Me, "Activation", "This serial number can not be activated. Please contact " & LicenseCodes.Brand.GetSaleEmail() & ".", MessageBoxButtons.OK)
                Else
                    MessageHelper.ShowMessage(Me, "Error", "Unknown response from the server.", MessageBoxButtons.OK)
                End If

            Else

                ' Short unmatched replies are shown to the user with the sales contact. A reply
                ' that is blank after cleaning gets the generic cannot-activate text.
                Dim StrippedText As String = CurrentResponse.Replace("|" & Me._serialNumber & "|" & Me._activationMessage, "")
                Dim CleanedText As String = StrippedText.ToString.Replace("|", vbLf)
                CleanedText = CleanedText.Replace("<br>", " ").Replace("""", "")

                If CleanedText.Trim <> "" Then
                    MessageHelper.ShowMessage(Me, "Activation", CleanedText.Trim & vbNewLine & "Please contact: " & LicenseCodes.Brand.GetSaleEmail() & "", MessageBoxButtons.OK)
                ElseIf CleanedText.Trim = "" Then
                    MessageHelper.ShowMessage(Me, "Activation", "This serial number can not be activated. Please contact " & LicenseCodes.Brand.GetSaleEmail() & ".", MessageBoxButtons.OK)
                Else
                    MessageHelper.ShowMessage(Me, "Error", "Unknown response from the server.", MessageBoxButtons.OK)
                End If

            End If

        End Sub

    End Class

End Namespace
