' A drop-down editor that holds one HotKey in mSelectedKey and always rewrites its text from that
' key's ToString. Opening the popup clears the selector's Modified flag and prepares the selector
' with the stored key. OK copies the selector's key into mSelectedKey, Cancel keeps the stored
' key, and CloseUp resets the selector when nothing was modified. The second editor button clears
' the key after a Yes confirmation. PrepareButtons must run after InitializeComponent because it
' uses the image collection and popup control created there.
Imports DevExpress.Utils
Imports DevExpress.Utils.Svg
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils.Text
Imports System.Drawing

''' <summary>
''' Represents a hotkey editor control
''' </summary>
Public Class HotKeyEditor

    Public Sub New()
        InitializeComponent()

        PrepareButtons()

    End Sub

    ''' <summary>
    ''' Holds the selected key value.
    ''' </summary>
    Dim mSelectedKey As New HotKey()

    ''' <summary>
    ''' The currently selected hotkey.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedKey() As HotKey
        Get
            Return mSelectedKey
        End Get
        Set(ByVal value As HotKey)
            mSelectedKey = value
            ' Nothing is replaced by an empty HotKey, so ToString here and later Prepare calls
            ' always receive an object.
            If mSelectedKey Is Nothing Then mSelectedKey = New HotKey()
            Me.Text = mSelectedKey.ToString
        End Set
    End Property

    Private Sub hkSelector_Cancel(sender As Object, e As EventArgs) Handles hkSelector.Cancel
        ' The stored key is left untouched; only the text is restored from it before the popup
        ' closes.
        Me.Text = mSelectedKey.ToString
        ClosePopup()
    End Sub

    Private Sub hkSelector_OK(sender As Object, e As EventArgs) Handles hkSelector.OK
        ' A copy: the selector goes on writing its check boxes into its own key, which would
        ' otherwise change the stored key while the next popup is edited and then cancelled.
        mSelectedKey = New HotKey(hkSelector.Hotkey.Win, hkSelector.Hotkey.Shift, hkSelector.Hotkey.Ctrl, hkSelector.Hotkey.Alt, hkSelector.Hotkey.KeyCode)
        Me.Text = mSelectedKey.ToString
        ClosePopup()
    End Sub


    Private Sub HotKeyEditor_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles Me.ButtonClick
        'In a PopupContainerEdit : Index 0 Dropdown, Index 1 - Unbind
        If e.Button.Index = 1 Then
            If MessageBox.Show(Me.FindForm(), "Remove Hotkey", "Do you want to remove the selected hotkey?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                mSelectedKey = New HotKey()
                Me.Text = mSelectedKey.ToString
            End If
        End If
    End Sub

    Private Sub HotKeyEditor_CloseUp(ByVal sender As Object, ByVal e As CloseUpEventArgs) Handles Me.CloseUp

        ' Both branches rewrite the text from the stored key. An unmodified selector is also reset
        ' first.
        If Not hkSelector.Modified Then
            hkSelector.Reset()
            Me.Text = mSelectedKey.ToString
        Else
            Me.Text = mSelectedKey.ToString
        End If
    End Sub



    Private Sub HotKeyEditor_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Popup
        ' Modified is cleared before Prepare so that CloseUp judges only what happened during this
        ' popup.
        hkSelector.Modified = False
        hkSelector.Prepare(mSelectedKey)
    End Sub

    Private Sub PrepareButtons()
        Try

            Dim btns As EditorButtonCollection = Properties.Buttons

            ' Clearing first fixes the button indices at 0 and 1, which ButtonClick relies on.
            btns.Clear()

            btns.Add(New EditorButton(ButtonPredefines.Glyph))
            btns.Add(New EditorButton(ButtonPredefines.Glyph))

            ' Images are set only when the collection exists, and glyph skinning is turned on for
            ' the first button alone.
            If Not SvgImageCollection1 Is Nothing Then
                btns(0).ImageOptions.SvgImage = SvgImageCollection1(0)
                btns(0).ImageOptions.AllowGlyphSkinning = DefaultBoolean.True
                btns(1).ImageOptions.SvgImage = SvgImageCollection1(1)
                btns(0).ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
                btns(1).ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
            End If


            btns = Nothing

            ' The popup shows PopupContainerControl1 at a fixed size and without a close button.
            Me.Properties.PopupControl = PopupContainerControl1
            Me.Properties.PopupSizeable = False
            Me.Properties.ShowPopupCloseButton = False

        Catch ex As Exception

        End Try
    End Sub

End Class
