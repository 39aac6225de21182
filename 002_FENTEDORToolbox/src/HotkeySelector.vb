''' <summary>
''' Edits a hotkey made of four modifier check boxes (Alt, Shift, Control, Win) and a combo box of
''' letter, digit, numpad and F1 to F12 keys. Prepare records the caller's key and loads its values
''' into the boxes. Reset then makes Hotkey a fresh copy of that key and reloads the boxes. After
''' that, each box's change handler writes its new state into Hotkey, so Hotkey always reflects what
''' is on screen. The OK button checks that choice before raising OK with Modified set to True, and
''' Cancel raises Cancel with Modified cleared, so callers read Hotkey and Modified from inside
''' those events.
''' </summary>
Class HotkeySelector

#Region "Member"
    ''' <summary>
    ''' Key passed to Prepare, kept by reference; Reset copies from it and nothing in this class
    ''' writes to it.
    ''' </summary>
    Private _OldKey As New HotKey
    Private _IsModifierNeeded As Boolean = False
    ''' <summary>
    ''' Working key that the check box and combo handlers update, and the key a caller reads back
    ''' after OK.
    ''' </summary>
    Private _Hotkey As New HotKey
    ''' <summary>
    ''' True only after OK passes its checks; Prepare and Cancel set it back to False.
    ''' </summary>
    Private _Modified As Boolean = False
#End Region

#Region "Property"

    ''' <summary>
    ''' When True, OK also requires at least one modifier, as decided by Hotkey.HasModifier.
    ''' </summary>
    Public Property IsModifierNeeded As Boolean
        Get
            Return _IsModifierNeeded
        End Get
        Set(value As Boolean)
            _IsModifierNeeded = value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from designer serialization, so the form designer never writes this runtime object
    ''' into generated code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Hotkey As HotKey
        Get
            Return _Hotkey
        End Get
    End Property
    Public Property Modified As Boolean
        Get
            Return _Modified
        End Get
        Set(value As Boolean)
            _Modified = value
        End Set
    End Property
#End Region

#Region "Event"
    Event Cancel(ByVal sender As Object, ByVal e As EventArgs)
    Event OK(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Private Method"
    ''' <summary>
    ''' Called from the Load handler, so the captions and key list are filled in only once the
    ''' control loads. Each item's value is the Keys code as an Integer, which lets
    ''' cbKeys.EditValue, HotKey.KeyCode and the zero check in OK share one number.
    ''' </summary>
    Private Sub AddItems()
        btnCancel.Text = My.Resources.SelectKeyDialogResource.BtnCancel
        btnOK.Text = My.Resources.SelectKeyDialogResource.BtnOK

        LabelControl1.Text = My.Resources.SelectKeyDialogResource.LblModifiers
        LabelControl2.Text = My.Resources.SelectKeyDialogResource.LblKeys

        With cbKeys.Properties.Items
            ' Keys.None is 0, the value OK rejects as no key chosen.
            .Add("None", CInt(Keys.None), 0)
            .Add("A", CInt(Keys.A), 0)
            .Add("B", CInt(Keys.B), 0)
            .Add("C", CInt(Keys.C), 0)
            .Add("D", CInt(Keys.D), 0)
            .Add("E", CInt(Keys.E), 0)
            .Add("F", CInt(Keys.F), 0)
            .Add("G", CInt(Keys.G), 0)
            .Add("H", CInt(Keys.H), 0)
            .Add("I", CInt(Keys.I), 0)
            .Add("J", CInt(Keys.J), 0)
            .Add("K", CInt(Keys.K), 0)
            .Add("L", CInt(Keys.L), 0)
            .Add("M", CInt(Keys.M), 0)
            .Add("N", CInt(Keys.N), 0)
            .Add("O", CInt(Keys.O), 0)
            .Add("P", CInt(Keys.P), 0)
            .Add("Q", CInt(Keys.Q), 0)
            .Add("R", CInt(Keys.R), 0)
            .Add("S", CInt(Keys.S), 0)
            .Add("T", CInt(Keys.T), 0)
            .Add("U", CInt(Keys.U), 0)
            .Add("V", CInt(Keys.V), 0)
            .Add("W", CInt(Keys.W), 0)
            .Add("X", CInt(Keys.X), 0)
            .Add("Y", CInt(Keys.Y), 0)
            .Add("Z", CInt(Keys.Z), 0)
            ' The top-row digit keys use the D1 to D0 codes and get "No" labels, which keeps them
            ' apart from the NumPad entries.
            .Add("No1", CInt(Keys.D1), 0)
            .Add("No2", CInt(Keys.D2), 0)
            .Add("No3", CInt(Keys.D3), 0)
            .Add("No4", CInt(Keys.D4), 0)
            .Add("No5", CInt(Keys.D5), 0)
            .Add("No6", CInt(Keys.D6), 0)
            .Add("No7", CInt(Keys.D7), 0)
            .Add("No8", CInt(Keys.D8), 0)
            .Add("No9", CInt(Keys.D9), 0)
            .Add("No0", CInt(Keys.D0), 0)
            .Add("NumPad0", CInt(Keys.NumPad0), 0)
            .Add("NumPad1", CInt(Keys.NumPad1), 0)
            .Add("NumPad2", CInt(Keys.NumPad2), 0)
            .Add("NumPad3", CInt(Keys.NumPad3), 0)
            .Add("NumPad4", CInt(Keys.NumPad4), 0)
            .Add("NumPad5", CInt(Keys.NumPad5), 0)
            .Add("NumPad6", CInt(Keys.NumPad6), 0)
            .Add("NumPad7", CInt(Keys.NumPad7), 0)
            .Add("NumPad8", CInt(Keys.NumPad8), 0)
            .Add("NumPad9", CInt(Keys.NumPad9), 0)
            .Add("F1", CInt(Keys.F1), 0)
            .Add("F2", CInt(Keys.F2), 0)
            .Add("F3", CInt(Keys.F3), 0)
            .Add("F4", CInt(Keys.F4), 0)
            .Add("F5", CInt(Keys.F5), 0)
            .Add("F6", CInt(Keys.F6), 0)
            .Add("F7", CInt(Keys.F7), 0)
            .Add("F8", CInt(Keys.F8), 0)
            .Add("F9", CInt(Keys.F9), 0)
            .Add("F10", CInt(Keys.F10), 0)
            .Add("F11", CInt(Keys.F11), 0)
            .Add("F12", CInt(Keys.F12), 0)
        End With
    End Sub
#End Region

#Region "Public Method"
    Public Sub New()

        InitializeComponent()

    End Sub
    Private Sub HotkeySelector_Load(sender As Object, e As EventArgs) Handles Me.Load
        AddItems()
    End Sub

    Public Sub Prepare(hk As HotKey)
        If hk Is Nothing Then
            ' A missing key is treated as an empty HotKey, so Reset always has a source to copy
            ' from.
            hk = New HotKey
        End If

        _OldKey = hk

        If Not hk Is Nothing Then
            ' These assignments raise the change handlers, which copy the values into the current
            ' Hotkey object rather than into hk.
            chkAlt.Checked = hk.Alt
            chkShift.Checked = hk.Shift
            chkControl.Checked = hk.Ctrl
            chkWin.Checked = hk.Win

            cbKeys.EditValue = CType(hk.KeyCode, Integer)
        Else
            chkAlt.Checked = False
            chkShift.Checked = False
            chkControl.Checked = False
            chkWin.Checked = False

            cbKeys.EditValue = CInt(Keys.None)
        End If

        ' Loading a key does not count as an edit.
        Modified = False
    End Sub

    ''' <summary>
    ''' Hotkey becomes a copy of the key given to Prepare, so box changes made after this leave
    ''' that key as it is. The Checked and EditValue assignments fire the change handlers, which
    ''' copy the values back into the copy.
    ''' </summary>
    Public Sub Reset()
        _Hotkey = New HotKey(_OldKey.Win, _OldKey.Shift, _OldKey.Ctrl, _OldKey.Alt, _OldKey.KeyCode)

        chkAlt.Checked = Me.Hotkey.Alt
        chkShift.Checked = Me.Hotkey.Shift
        chkControl.Checked = Me.Hotkey.Ctrl
        chkWin.Checked = Me.Hotkey.Win

        cbKeys.EditValue = CInt(Me.Hotkey.KeyCode)
    End Sub
#End Region

#Region "Controls Event"

    ''' <summary>
    ''' Leaves Hotkey as edited, so a caller that wants the old key must call Reset again.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Modified = False
        RaiseEvent Cancel(Me, New EventArgs)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If IsModifierNeeded Then
            If Hotkey.HasModifier() Then
                ' 0 is the value of the "None" item, so for example Ctrl with None is refused and
                ' Ctrl with A is accepted.
                If cbKeys.EditValue <> 0 Then
                    Me.Modified = True
                    RaiseEvent OK(Me, New EventArgs)
                Else
                    MessageBox.Show(Me.FindForm(), "Keys", "To continue, please select a key.")
                End If
            Else
                MessageBox.Show(Me.FindForm(), "Modifiers", "To continue, please select a modifier first and then try again.")
            End If

        Else
            ' Without the modifier rule, a bare key such as F5 is enough to pass.
            If cbKeys.EditValue <> 0 Then
                Me.Modified = True
                RaiseEvent OK(Me, New EventArgs)
            Else
                MessageBox.Show(Me.FindForm(), "Keys", "To continue, please select a key.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The four check box handlers and the combo handler keep Hotkey in step with the boxes,
    ''' whether the user or Prepare and Reset change them.
    ''' </summary>
    Private Sub chkShift_CheckedChanged(sender As Object, e As EventArgs) Handles chkShift.CheckedChanged
        Hotkey.Shift = chkShift.Checked
    End Sub

    Private Sub chkControl_CheckedChanged(sender As Object, e As EventArgs) Handles chkControl.CheckedChanged
        Hotkey.Ctrl = chkControl.Checked
    End Sub

    Private Sub chkAlt_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlt.CheckedChanged
        Hotkey.Alt = chkAlt.Checked
    End Sub

    Private Sub chkWin_CheckedChanged(sender As Object, e As EventArgs) Handles chkWin.CheckedChanged
        Hotkey.Win = chkWin.Checked
    End Sub

    Private Sub cbKeys_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbKeys.SelectedIndexChanged
        ' EditValue holds the item's Integer value, which converts straight back to the matching
        ' Keys member, for example the "F1" item gives Keys.F1.
        Hotkey.KeyCode = CType(CInt(cbKeys.EditValue), Keys)
    End Sub

#End Region
End Class
