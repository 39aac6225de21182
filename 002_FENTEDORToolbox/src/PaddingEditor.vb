' Provides a drop-down editor for a Windows Forms Padding whose popup hosts hkSelector. Opening
' the popup copies the current padding into hkSelector. Edits there, CloseUp and Closed each copy
' it back through ObjectPadding, whose setter updates the shown text and raises
' ObjectPaddingChanged.
Imports System.ComponentModel

''' <summary>
''' Ein Editor für Padding
''' </summary>
<DefaultProperty("FontStyle")>
<DefaultEvent("ObjectPaddingChanged")>
Public Class PaddingEditor
    Inherits DevExpress.XtraEditors.PopupContainerEdit

    Public Sub New()
        InitializeComponent()
        ' Must run after InitializeComponent, because it uses the designer-created image
        ' collection and popup container.
        PrepareButtons()
    End Sub

    Private _ObjectPadding As New Windows.Forms.Padding(3)

    Public Property ObjectPadding As System.Windows.Forms.Padding
        Get
            ' Reading the property also refreshes the shown text, for example
            ' {Left=3,Top=3,Right=3,Bottom=3} for the default.
            Me.Text = _ObjectPadding.ToString
            Return _ObjectPadding
        End Get
        Set(value As System.Windows.Forms.Padding)
            _ObjectPadding = value
            Me.Text = _ObjectPadding.ToString
            ' Raised on every assignment, even when the value is unchanged, and both CloseUp and
            ' Closed assign it.
            RaiseEvent ObjectPaddingChanged(Me, New EventArgs())
        End Set
    End Property

    Public Event ObjectPaddingChanged(sender As Object, e As EventArgs)

    Private Sub hkSelector_EditValueChanged(sender As Object, e As EventArgs) Handles hkSelector.EditValueChanged
        ObjectPadding = hkSelector.ObjectPadding
    End Sub

    Private Sub PaddingEditor_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles Me.CloseUp
        ObjectPadding = hkSelector.ObjectPadding
    End Sub

    Private Sub PaddingEditor_Popup(sender As Object, e As EventArgs) Handles Me.Popup
        hkSelector.ObjectPadding = ObjectPadding
        hkSelector.SetPadding(ObjectPadding)
    End Sub

    ''' <summary>
    ''' Replaces the default buttons with one glyph button that shows the first SVG image at 16x16,
    ''' then fixes the popup at 260 by 250 with no close button. An exception is only written to
    ''' debug output, and the later settings are then not applied.
    ''' </summary>
    Private Sub PrepareButtons()
        Try
            Dim buttons = Properties.Buttons
            buttons.Clear()
            buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph))
            If (Not Me.SvgImageCollection1 Is Nothing) Then
                buttons.Item(0).ImageOptions.SvgImage = Me.SvgImageCollection1(0)
                buttons.Item(0).ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.True
                buttons.Item(0).ImageOptions.SvgImageSize = New Size(16, 16)
            End If
            buttons = Nothing
            Me.Properties.PopupControl = Me.PopupContainerControl1
            Me.Properties.PopupSizeable = False
            Me.Properties.PopupFormSize = New Size(260, 250)
            Me.Properties.PopupFormMinSize = New Size(260, 250)
            Me.Properties.ShowPopupCloseButton = False
        Catch ex As Exception
            Debug.WriteLine(ex.ToString)
        End Try

    End Sub

    Private Sub PaddingEditor_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles Me.Closed
        ObjectPadding = hkSelector.ObjectPadding
    End Sub

End Class
