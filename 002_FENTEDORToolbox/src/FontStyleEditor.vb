' A popup editor that holds one FontStyle value and shows it as its text. The style is set
' directly, built from four flags by SetFontStyle, or picked with hkSelector inside the popup. On
' Popup the current style is pushed into hkSelector. On StyleChanged, OK, CloseUp and Closed its
' value is copied back, so one pick can raise FontStyleChanged several times. PrepareButtons
' rebuilds the button and popup sizing at construction and before every popup.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository

<DefaultEvent("FontStyleChanged"), DefaultProperty("FontStyle")>
Public Class FontStyleEditor
    Inherits DevExpress.XtraEditors.PopupContainerEdit

    Public Sub New()
        MyBase.new
        InitializeComponent()
        ' Runs after InitializeComponent because it uses the designer-created SvgImageCollection1,
        ' PopupContainerControl1 and hkSelector.
        PrepareButtons()
    End Sub

    Public Property FontStyle As FontStyle
        Get
            ' Reading the property also refreshes the displayed text from the stored value.
            Me.Text = _FontStyle.ToString.Replace("OR", ",")
            Return _FontStyle
        End Get
        Set(value As Drawing.FontStyle)

            _FontStyle = value
            Me.Text = _FontStyle.ToString.Replace("OR", ",")
            ' Raised on every set, even when the new value equals the old one.
            RaiseEvent FontStyleChanged(Me, New EventArgs)
        End Set
    End Property

    ''' <summary>
    ''' Combines the chosen flags with Or; for example, Bold and Underline give Bold Or Underline,
    ''' and no flags give Regular. The result goes through the property once, so the text updates
    ''' and one event is raised.
    ''' </summary>
    Public Sub SetFontStyle(Bold As Boolean, Italic As Boolean, Underline As Boolean, Strickout As Boolean)
        Dim tStyles As New List(Of FontStyle)(0)
        If Bold Then
            tStyles.Add(FontStyle.Bold)
        End If
        If Italic Then
            tStyles.Add(FontStyle.Italic)
        End If
        If Underline Then
            tStyles.Add(FontStyle.Underline)
        End If
        If Strickout Then
            tStyles.Add(FontStyle.Strikeout)
        End If
        If tStyles.Count > 0 Then

            If tStyles.Count = 1 Then
                FontStyle = tStyles(0)
            Else

                Dim cVal As FontStyle = tStyles(0)
                For z As Integer = 1 To tStyles.Count - 1
                    cVal = cVal Or tStyles(z)
                Next
                FontStyle = cVal
            End If
        Else
            FontStyle = FontStyle.Regular
        End If
    End Sub

    Public Event FontStyleChanged(sender As Object, e As EventArgs)
    Private _FontStyle As FontStyle = FontStyle.Regular

    Private Sub hkSelector_OK(sender As Object, e As EventArgs) Handles hkSelector.OK
        FontStyle = hkSelector.FontStyle
        ClosePopup()

    End Sub

    Private Sub hkSelector_StyleChanged(sender As Object, e As EventArgs) Handles hkSelector.StyleChanged
        FontStyle = hkSelector.FontStyle
    End Sub

    Private Sub FontStyleEditor_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles Me.CloseUp
        FontStyle = hkSelector.FontStyle
    End Sub

    Private Sub FontStyleEditor_Popup(sender As Object, e As EventArgs) Handles Me.Popup
        hkSelector.FontStyle = FontStyle
        hkSelector.SetFontStyle()
    End Sub

    ''' <summary>
    ''' Also runs before every popup, so Clear keeps a single ellipsis button. Any exception is only
    ''' written to debug output.
    ''' </summary>
    Private Sub PrepareButtons() Handles Me.BeforePopup
        Try
            With Properties.Buttons
                .Clear()
                .Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis))
                If SvgImageCollection1 IsNot Nothing Then

                    .Item(0).ImageOptions.SvgImage = SvgImageCollection1(0)
                    .Item(0).ImageOptions.AllowGlyphSkinning = False
                    .Item(0).ImageOptions.SvgImageSize = New Size(16, 16)
                End If
            End With
            hkSelector.Size = New Size(120, 120)
            PopupContainerControl1.Size = New Size(126, 126)

            Properties.PopupControl = PopupContainerControl1
            Properties.PopupSizeable = False
            Properties.ShowPopupCloseButton = False
            Properties.PopupWidthMode = DevExpress.XtraEditors.PopupWidthMode.ContentWidth
            Properties.PopupFormSize = New Size(120, 126)
            Properties.PopupFormMinSize = New Size(146, 126)
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Also handles Popup, resizing hkSelector and the popup form beyond the sizes set in
    ''' PrepareButtons.
    ''' </summary>
    Private Sub ResizeMe() Handles Me.Popup
        hkSelector.Width = 140
        hkSelector.Height = 126

        PopupForm.Size = New Size(146, 130)

    End Sub

    ''' <summary>
    ''' Copies the selector value again after closing, so the style is kept even when the popup
    ''' closes without OK.
    ''' </summary>
    Private Sub FontStyleEditor_Closed(sender As Object, e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles Me.Closed
        FontStyle = hkSelector.FontStyle
    End Sub

End Class
