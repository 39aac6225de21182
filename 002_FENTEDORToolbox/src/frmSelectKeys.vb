''' <summary>
''' The dialog HotKey.SelectHotKey and HotKey.EditHotkey open: a HotkeySelector whose OK and Cancel
''' close it with that result.
''' </summary>
Friend Class frmSelectKeys
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents hkSelector As New HotkeySelector

    Public Sub New()
        SharedObjects.CheckFormDirection(Me)
        Text = My.Resources.SelectKeyDialogResource.LblSelectKey
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        AutoSize = True
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        Controls.Add(hkSelector)
        Icon = SharedObjects.SoftwareIcon
    End Sub

    ''' <summary>
    ''' The key shown in the selector; setting it starts the selector from that key.
    ''' </summary>
    Public Property Hotkey As HotKey
        Get
            Return hkSelector.Hotkey
        End Get
        Set(value As HotKey)
            hkSelector.Prepare(value)
        End Set
    End Property

    Private Sub hkSelector_OK(sender As Object, e As EventArgs) Handles hkSelector.OK
        DialogResult = DialogResult.OK
    End Sub

    Private Sub hkSelector_Cancel(sender As Object, e As EventArgs) Handles hkSelector.Cancel
        DialogResult = DialogResult.Cancel
    End Sub

End Class
