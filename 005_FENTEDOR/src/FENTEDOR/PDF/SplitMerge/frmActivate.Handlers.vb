Imports System.IO
Imports IntelliLock.Licensing

Namespace FENTEDOR.PDF.SplitMerge

    Partial Public Class frmActivate
        Inherits DevExpress.XtraEditors.XtraForm

        ''' <summary>The header shows the logo of the licence component, the program's name and its version.</summary>
        Private Sub frmActivate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            ' Load reads LicenseControl, so it must be assigned before the window is shown, as
            ' Program does in its initializer.
            Me.pbLogo.Image = Me.LicenseControl.SoftwareLogo
            Me.lblSoftware.Text = "Softwarename: " & My.Application.Info.Title
            Me.lblVersion.Text = "Versionsnummer: " & My.Application.Info.Version.ToString()
        End Sub

        ''' <summary>The first required entry left empty, "" when all are given.</summary>
        Private Function MissingField() As String
            ' The checks run in this order and return the first gap, so an empty serial and an
            ' empty country together give "Please enter the serial number.".
            If Me.txt_0_Serial.Text.Trim = "" Then Return "the serial number"
            If Me.txt_1_title.Text.Trim = "" Then Return "the title"
            If Me.txt_2_FirstName.Text.Trim = "" OrElse Me.txt_3_LastName.Text.Trim = "" Then Return "your first and last name"
            If Me.txt_4_Country.Text.Trim = "" Then Return "the country"
            If Not Me.chkAgreement.Checked Then Return "your acceptance of the licence terms"
            Return ""
        End Function

        ''' <summary>Activate is enabled once serial, names, country and the agreement are given.</summary>
        Private Sub RequiredField_Changed(sender As Object, e As EventArgs) Handles txt_0_Serial.EditValueChanged, txt_2_FirstName.EditValueChanged, txt_3_LastName.EditValueChanged, txt_5_Email.EditValueChanged, txt_4_Country.SelectedIndexChanged, chkAgreement.CheckedChanged
            ' The title is not part of this condition, but btnActivate_Click still asks for it
            ' through MissingField. Email edits run this check again, though the email does not
            ' affect the result.
            Me.btnActivate.Enabled = Me.txt_0_Serial.Text.Trim <> "" AndAlso Me.txt_2_FirstName.Text.Trim <> "" AndAlso Me.txt_3_LastName.Text.Trim <> "" AndAlso Me.txt_4_Country.Text.Trim <> "" AndAlso Me.chkAgreement.Checked
        End Sub

        Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
            ' The fields are checked again at click time, and nothing is sent while any entry is
            ' missing.
            Dim missing As String = MissingField()
            If missing <> "" Then
                MessageHelper.ShowMessage(Me, "Activation", "Please enter " & missing & ".", MessageBoxButtons.OK)
                Return
            End If

            ' The program title is stored in _activationMessage before Submit is called, so Submit
            ' finds it set.
            Me._activationMessage = My.Application.Info.Title
            Submit()
        End Sub

        Private Sub btnAgreement_Click(sender As Object, e As EventArgs) Handles btnAgreement.Click
            ' The text includes _serialNumber, the hardware ID computed when the form was created,
            ' so the user sees which computer the terms refer to.
            MessageHelper.ShowMessage(Me, "Licence terms", "The licence allows the use of the program on one computer, the one whose hardware ID it was activated for (" & Me._serialNumber & "). It may not be passed on, copied or used on other computers. Deactivating removes it from this computer.", MessageBoxButtons.OK)
        End Sub

        Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
            MessageHelper.ShowMessage(Me, "Activation", "Online: enter the serial number and your data, accept the licence terms and click Activate." & vbNewLine & "Offline: create the request file (mgreq.xml), send it to " & LicenseCodes.Brand.GetSaleEmail() & " and load the licence file you receive.", MessageBoxButtons.OK)
        End Sub

        Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
            ' Kill runs before Close, so the timers are stopped and IsActivationWindowOpen is
            ' False before the form goes.
            Me.Kill()
            Me.Close()
        End Sub

        Private Sub btnPaste_Click(sender As Object, e As EventArgs) Handles btnPaste.Click, txt_0_Serial.ButtonClick
            ' Only text replaces the serial, and other clipboard content leaves it as it is; the
            ' trim drops whitespace copied along with it.
            If Clipboard.ContainsText() Then Me.txt_0_Serial.Text = Clipboard.GetText().Trim()
        End Sub

        ''' <summary>Online shows the activation page, offline the request page.</summary>
        Private Sub rbOnline_CheckedChanged(sender As Object, e As EventArgs) Handles rbOnline.CheckedChanged, rbOffline.CheckedChanged
            ' Both radio buttons share this handler, and it shows the page of whichever one is
            ' checked.
            If Me.rbOnline.Checked Then Me.NavigationFrame1.SelectedPage = Me.NavigationPage1
            If Me.rbOffline.Checked Then Me.NavigationFrame1.SelectedPage = Me.NavigationPage2
        End Sub

        ''' <summary>Fills lstOffers once GetOffersList has parsed the offers.</summary>
        Private Sub tmrCheck_Tick(sender As Object, e As EventArgs) Handles tmrCheck.Tick
            ' The tick does nothing until _isBusy is True. Clearing the flag and stopping the
            ' timer first means the list is filled only once, on the UI thread that runs the
            ' timer.
            If Not Me._isBusy Then Return

            Me._isBusy = False
            Me.tmrCheck.Stop()
            Me.lstOffers.Items.Clear()
            Me.lstOffers.Items.AddRange(Me._offers.Lines())
        End Sub

        ''' <summary>After the server took the request, sends it once more with the serial locked.</summary>
        Private Sub tmrAuto_Tick(sender As Object, e As EventArgs) Handles tmrAuto.Tick
            ' Stopping the timer first makes this a single resend rather than a repeating one.
            Me.tmrAuto.Stop()
            ' Disabling the box keeps the serial unchanged between the first send and this one.
            Me.txt_0_Serial.Enabled = False
            Submit()
        End Sub

        Private Sub btnCreateRequest_Click(sender As Object, e As EventArgs) Handles btnCreateRequest.Click
            ' The default name matches the file named in the help text.
            Me.sfd.FileName = "mgreq.xml"
            Me.sfd.Filter = "XML (*.xml)|*.xml"
            If Me.sfd.ShowDialog(Me) = DialogResult.OK Then CreateRequest(Me.sfd.FileName)
        End Sub

        ''' <summary>Writes the offline request file with the serial, the hardware ID and the customer data.</summary>
        Friend Sub CreateRequest(path As String)
            ' The same _licenseRecord is reused, so each request overwrites its fields. Title and
            ' country are taken as they are, while the other entries are trimmed.
            With Me._licenseRecord
                .Serial = Me.txt_0_Serial.Text.Trim
                .HardwareID = Me._serialNumber
                .Title = Me.txt_1_title.Text
                .FirstName = Me.txt_2_FirstName.Text.Trim
                .LastName = Me.txt_3_LastName.Text.Trim
                .Country = Me.txt_4_Country.Text
                .Email = Me.txt_5_Email.Text.Trim
                .Save(path)
            End With
            MessageHelper.ShowMessage(Me, "Activation", "The request file has been saved. Please send it to " & LicenseCodes.Brand.GetSaleEmail() & ".", MessageBoxButtons.OK)
        End Sub

        Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
            Me.ofd.Filter = "License (*.license)|*.license|All files (*.*)|*.*"
            If Me.ofd.ShowDialog(Me) = DialogResult.OK Then LoadLicenseFile(Me.ofd.FileName)
        End Sub

        ''' <summary>Hands a licence file to the licensing; a refusal is shown.</summary>
        Friend Sub LoadLicenseFile(path As String)
            Try
                ' The licence is stored first and then copied next to the program. If storing
                ' throws, no copy is made, the error is shown and the window stays open.
                EvaluationMonitor.StoreLicenseAsResource(path)
                FileIO.FileSystem.CopyFile(path, My.Application.Info.DirectoryPath & "\license.license", True)

                MessageHelper.ShowMessage(Me, "Activated", "Your license has been activated successfully.", MessageBoxButtons.OK)
                ' Program does not use this result; after the dialog it calls LicenseChecker.Check
                ' again to decide whether to go on.
                Me.DialogResult = Windows.Forms.DialogResult.Abort
                Me.ActivationResult = LicenseCodes.ActivationResults.Activated
                Me.Kill()
                Me.Close()
            Catch ex As Exception
                MessageHelper.ShowMessage(Me, "Activation", ex.Message & vbNewLine & "Please contact: " & LicenseCodes.Brand.GetSaleEmail(), MessageBoxButtons.OK)
            End Try
        End Sub

        ''' <summary>Stops the window's timers and marks it closed.</summary>
        Friend Sub Kill()
            ' Kill undoes the constructor's setting of IsActivationWindowOpen, and each close path
            ' in this file calls it before Close.
            Me.tmrCheck.Stop()
            Me.tmrAuto.Stop()
            LicenseCodes.IsActivationWindowOpen = False
        End Sub

    End Class

End Namespace
