' Holds the construction half of an activation form built on a DevExpress form and IntelliLock
' licensing. Field initializers run first: they create a license key, a fresh activation session,
' an empty offers collection and the starting state flags. The constructor then marks the
' activation window as open, builds the designer controls and applies the shared software icon.
' Finally it starts a background thread to load the offers list, so the form can appear without
' waiting for that list.
Imports IntelliLock.Licensing
Imports DevExpress.XtraEditors
Imports System.Threading


Namespace FENTEDOR.PDF.SplitMerge
Partial Public Class frmActivate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The key is created once per form instance, as part of field initialization, before any
    ''' constructor statement runs.
    ''' </summary>
    Dim _serialNumber As String = App.Licensing.KeyLicenseProvider.CreateLicenseKey(True, False, True, True, False, False)
    Dim _licenseRecord As ActivationSession = New ActivationSession
    Dim _userEmail As String = ""
    Dim _offers As New Offers
    ''' <summary>
    ''' Starts false, so no operation is marked as running when the form opens.
    ''' </summary>
    Dim _isBusy As Boolean = False
    ''' <summary>
    ''' Zero selects the first entry of _offers until the selection changes.
    ''' </summary>
    Dim _selectedOfferIndex As Integer = 0
    ''' <summary>
    ''' Stays None until an activation attempt stores a different result.
    ''' </summary>
    Dim _activationResult As LicenseCodes.ActivationResults = LicenseCodes.ActivationResults.None
    Dim _countries As String() = New String() {
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""
    }

    Public Sub New()
        ' Sets the shared LicenseCodes flag before any control exists, so other code can see that
        ' the window is open while it is still being built.
        LicenseCodes.IsActivationWindowOpen = True
        Control.CheckForIllegalCrossThreadCalls = False
        InitializeComponent()
        ' Set after InitializeComponent, so this icon replaces any icon the designer code assigns.
        Me.Icon = LicenseCodes.SoftwareIcon

        ' GetOffersList runs on its own STA thread, and the constructor returns without waiting
        ' for it. As a background thread, it does not keep the process alive once the foreground
        ' threads end.
        Dim t As New System.Threading.Thread(AddressOf GetOffersList)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()

    End Sub

End Class
End Namespace
