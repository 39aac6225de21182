''' <summary>
''' Modal dialog behind MessageBox.Show. The caller sets Title, Message and Buttons before showing
''' it, and the Load handler turns them into the caption, the label text and up to three localized
''' buttons. Each visible button carries a DialogResult. The shared click handler copies the clicked
''' button's result to the form and closes it, so that value becomes the return value of ShowDialog.
''' Unused buttons are hidden and their table columns are collapsed to zero width.
''' </summary>
Public Class frmMessage
    Public Sub New()
        ' This is called before InitializeComponent, so whatever it applies to Me is already in
        ' place when the designer code builds the controls.
        SharedObjects.CheckFormDirection(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Me.Icon = SharedObjects.SoftwareIcon
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' With these defaults, a form shown without the initializer still loads with an empty caption,
    ''' empty text and a single OK button.
    ''' </summary>
    Public Property Title As String = ""
    Public Property Message As String = ""
    Public Property Buttons As MessageBoxButtons = MessageBoxButtons.OK

    Private Sub frmMessage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Title
        lblMessage.Text = Message
        ' A Buttons value with no Case here leaves all three buttons with their designer text and
        ' results.
        Select Case Buttons
            Case MessageBoxButtons.AbortRetryIgnore
                btn00.Text = My.Resources.MessageBoxRss.BtnAbort
                btn00.DialogResult = DialogResult.Abort
                btn01.Text = My.Resources.MessageBoxRss.BtnRetry
                btn01.DialogResult = DialogResult.Retry
                btn02.Text = My.Resources.MessageBoxRss.BtnIgnore
                btn02.DialogResult = DialogResult.Ignore
            Case MessageBoxButtons.OK
                btn00.Text = My.Resources.MessageBoxRss.BtnOK
                btn00.DialogResult = DialogResult.OK
                btn01.Hide()
                btn02.Hide()
                ' A hidden button does not give up its column's width, so the columns paired with
                ' btn01 and btn02 are zeroed as well, leaving only btn00's column.
                tblButtons.ColumnStyles(2).Width = 0
                tblButtons.ColumnStyles(3).Width = 0
            Case MessageBoxButtons.OKCancel
                btn00.Text = My.Resources.MessageBoxRss.BtnOK
                btn00.DialogResult = DialogResult.OK
                btn01.Text = My.Resources.MessageBoxRss.BtnCancel
                btn01.DialogResult = DialogResult.Cancel
                btn02.Hide()
                ' Two-button sets zero only column 3, the one paired with btn02.
                tblButtons.ColumnStyles(3).Width = 0
            Case MessageBoxButtons.RetryCancel
                btn00.Text = My.Resources.MessageBoxRss.BtnRetry
                btn00.DialogResult = DialogResult.Retry
                btn01.Text = My.Resources.MessageBoxRss.BtnCancel
                btn01.DialogResult = DialogResult.Cancel
                btn02.Hide()
                tblButtons.ColumnStyles(3).Width = 0
            Case MessageBoxButtons.YesNo
                btn00.Text = My.Resources.MessageBoxRss.BtnYes
                btn00.DialogResult = DialogResult.Yes
                btn01.Text = My.Resources.MessageBoxRss.BtnNo
                btn01.DialogResult = DialogResult.No
                btn02.Hide()
                tblButtons.ColumnStyles(3).Width = 0
            Case MessageBoxButtons.YesNoCancel
                btn00.Text = My.Resources.MessageBoxRss.BtnYes
                btn00.DialogResult = DialogResult.Yes
                btn01.Text = My.Resources.MessageBoxRss.BtnNo
                btn01.DialogResult = DialogResult.No
                btn02.Text = My.Resources.MessageBoxRss.BtnCancel
                btn02.DialogResult = DialogResult.Cancel
        End Select
    End Sub

    Private Sub btn00_Click(sender As Object, e As EventArgs) Handles btn00.Click, btn01.Click, btn02.Click
        ' The cast relies on the sender being a DevExpress SimpleButton, which holds for the three
        ' buttons wired to this handler.
        Me.DialogResult = CType(sender, DevExpress.XtraEditors.SimpleButton).DialogResult
        ' Closing ends ShowDialog, which then returns the DialogResult set on the line above.
        Me.Close()
    End Sub
End Class
