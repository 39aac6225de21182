' A font picker form that starts from the caller's SelectedFont and returns the user's choice
' through the same property. When the form is shown, it localizes its captions, fills the list
' with installed font families and copies the current font into the controls. Each font, size or
' style change rebuilds the whole font through GetFont and shows it in the preview label. OK
' stores the preview font in SelectedFont and closes with DialogResult.OK, while Cancel leaves
' SelectedFont unchanged.
Imports System.Collections.ObjectModel
Imports System.Drawing.Text

Friend Class frmSelectFontDialog
    Inherits DevExpress.XtraEditors.XtraForm
    Public Sub New()
        SharedObjects.CheckFormDirection(Me)
        InitializeComponent()
        Me.Icon = SharedObjects.SoftwareIcon
    End Sub
    ''' <summary>
    ''' Starts as the form's own font, so Shown and GetFont still have a name and size to fall back
    ''' on if the caller never sets a font.
    ''' </summary>
    Private _SelectedFont As Drawing.Font = Me.Font
    Public Property SelectedFont() As Drawing.Font
        Get
            Return _SelectedFont
        End Get
        Set(ByVal value As Drawing.Font)
            _SelectedFont = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a new list of family names on each call, in the order the installed collection gives
    ''' them.
    ''' </summary>
    Public Function InstalledFonts() As Collection(Of String)
        Dim MyFonts As New Drawing.Text.InstalledFontCollection
        Dim LstFonts As New Collection(Of String)
        For Each FF As Drawing.FontFamily In MyFonts.Families
            LstFonts.Add(FF.Name)
        Next
        Return LstFonts
    End Function
    Private Sub frmSelectFontDialog_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Text = My.Resources.FontDialogResource.LblFont
        gbPreview.Text = My.Resources.FontDialogResource.LblSample
        gbSettings.Text = My.Resources.FontDialogResource.LblFontSettings
        lblFont.Text = My.Resources.FontDialogResource.LblFont
        lblSize.Text = My.Resources.FontDialogResource.LblSize
        lblStyle.Text = My.Resources.FontDialogResource.LblStyle
        chkBold.Text = My.Resources.FontDialogResource.ChkBold
        chkItalic.Text = My.Resources.FontDialogResource.ChkItalic
        chkStrikeout.Text = My.Resources.FontDialogResource.ChkStrikeout
        chkunderLine.Text = My.Resources.FontDialogResource.ChkUnderline
        btnCancel.Text = My.Resources.FontDialogResource.BtnCancel
        btnOK.Text = My.Resources.FontDialogResource.BtnOK
        ' The list is filled before the current name is selected so that the selection has an item
        ' to match.
        lstFonts.Items.AddRange(InstalledFonts().ToArray)
        lstFonts.SelectedItem = SelectedFont.Name
        lstSizes.Text = CStr(SelectedFont.Size)
        chkBold.Checked = SelectedFont.Bold
        chkItalic.Checked = SelectedFont.Italic
        chkunderLine.Checked = SelectedFont.Underline
        chkStrikeout.Checked = SelectedFont.Strikeout
    End Sub
    Public Function GetFont() As Drawing.Font
        ' CInt rounds the fractional size, so 8.25 becomes 8, and the same rounding applies to
        ' typed text such as "10.5".
        Dim FSize As Integer = CInt(SelectedFont.Size)
        If lstSizes.Text <> "" AndAlso IsNumeric(lstSizes.Text) Then FSize = CInt(lstSizes.Text)
        Dim FName As String = SelectedFont.Name
        If lstFonts.Text <> "" Then FName = lstFonts.Text
        ' Starts at Regular (zero) and each checked box ORs in its flag, so Bold plus Underline
        ' gives both bits.
        Dim FStyle As Drawing.FontStyle
        If chkBold.Checked Then FStyle = FStyle Or FontStyle.Bold
        If chkItalic.Checked Then FStyle = FStyle Or FontStyle.Italic
        If chkStrikeout.Checked Then FStyle = FStyle Or FontStyle.Strikeout
        If chkunderLine.Checked Then FStyle = FStyle Or FontStyle.Underline
        ' A size of "0" passes IsNumeric but makes the Font constructor throw, so the preview
        ' falls back to the form's font.
        Try
            Return New Drawing.Font(FName, FSize, FStyle)
        Catch ex As Exception
            Return Me.Font
        End Try
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Uses the preview font, so the caller gets exactly what was last shown.
        SelectedFont = lblPreview.Font
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Every control handler rebuilds the font from all controls at once rather than changing only
    ''' its own property.
    ''' </summary>
    Private Sub lstFonts_TextChanged(sender As Object, e As EventArgs) Handles lstFonts.TextChanged
        lblPreview.Font = GetFont()
    End Sub
    Private Sub lstSizes_TextChanged(sender As Object, e As EventArgs) Handles lstSizes.TextChanged
        lblPreview.Font = GetFont()
    End Sub

    Private Sub chkBold_CheckedChanged(sender As Object, e As EventArgs) Handles chkBold.CheckedChanged
        lblPreview.Font = GetFont()
    End Sub

    Private Sub chkItalic_CheckedChanged(sender As Object, e As EventArgs) Handles chkItalic.CheckedChanged
        lblPreview.Font = GetFont()
    End Sub

    Private Sub chkunderLine_CheckedChanged(sender As Object, e As EventArgs) Handles chkunderLine.CheckedChanged
        lblPreview.Font = GetFont()
    End Sub

    Private Sub chkStrikeout_CheckedChanged(sender As Object, e As EventArgs) Handles chkStrikeout.CheckedChanged
        lblPreview.Font = GetFont()
    End Sub

End Class
