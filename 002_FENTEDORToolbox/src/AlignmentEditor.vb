Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports DevExpress.Utils
Imports System.Runtime.CompilerServices
Imports DevExpress.XtraEditors.Repository


Public Class AlignmentEditor
    Inherits DevExpress.XtraEditors.PopupContainerEdit

    ''' <summary>
    ''' Starts at MiddleCenter and changes only through the Alignment setter, which keeps the
    ''' displayed text in step with it.
    ''' </summary>
    Private _Alignment As ContentAlignment = ContentAlignment.MiddleCenter
#Region "Constructor"
    Public Sub New()
        Me.InitializeComponent()
        Me.PrepareButtons()
    End Sub
#End Region

#Region "Members"
    Public Property Alignment As ContentAlignment
        Get
            Return _Alignment
        End Get
        Set(value As ContentAlignment)
            _Alignment = value
            ' The editor shows the enum member name, so setting TopLeft displays "TopLeft".
            Me.Text = _Alignment.ToString
        End Set
    End Property

    Private Sub hkSelector_OK(ByVal sender As Object, ByVal e As System.EventArgs) Handles hkSelector.OK
        ' Assigns through the property rather than the field so the text updates before the popup
        ' closes.
        Alignment = hkSelector.Alignment
        Me.ClosePopup()
    End Sub
#End Region

#Region "Methods"
    Private Sub AlignmentEditor_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles Me.CloseUp
        ' If the selector reports a change, the text is left alone; otherwise it is reset from the
        ' stored alignment, undoing anything left in the box.
        If hkSelector.Modified Then Exit Sub
        Me.Text = Alignment.ToString
    End Sub

    Private Sub AlignmentEditor_Popup(sender As Object, e As EventArgs) Handles Me.Popup
        ' Reset each time the popup opens so CloseUp judges only the current session.
        hkSelector.Modified = False
    End Sub

    Private Sub PrepareButtons()


        Try
            Dim btnColl As DevExpress.XtraEditors.Controls.EditorButtonCollection
            'Set up btn
            btnColl = Me.Properties.Buttons
            ' Clearing first leaves exactly one glyph button, at index 0.
            btnColl.Clear()
            btnColl.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph))

            If SvgImageCollection1 IsNot Nothing Then
                btnColl(0).ImageOptions.SvgImage = SvgImageCollection1(0)
                btnColl(0).ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.True
                btnColl(0).ImageOptions.SvgImageSize = New System.Drawing.Size(16, 16)
            End If

            btnColl = Nothing

            ' Fixed 200 by 160 popup without a close button.
            Me.Properties.PopupControl = Me.PopupContainerControl1
            Me.Properties.PopupSizeable = False
            'set the size of the popup editor
            Me.Properties.PopupFormSize = New System.Drawing.Size(200, 160)
            Me.Properties.ShowPopupCloseButton = False
        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
