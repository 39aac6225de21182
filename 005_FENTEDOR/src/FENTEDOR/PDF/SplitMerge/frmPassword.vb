Namespace FENTEDOR.PDF.SplitMerge

    ''' <summary>Asks for the password of the file named in txtFileName.</summary>
    Public Class frmPassword
        Inherits Form
        ''' <summary>
        ''' Read-only, so the name the caller puts here is shown but cannot be edited;
        ''' UseSystemPasswordChar on the next box masks what is typed.
        ''' </summary>
        Friend ReadOnly txtFileName As New TextBox With {.ReadOnly = True, .Bounds = New Rectangle(90, 12, 220, 20)}
        Friend ReadOnly txtPassword As New TextBox With {.UseSystemPasswordChar = True, .Bounds = New Rectangle(90, 40, 220, 20)}

        Public Sub New()
            Text = "Password"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(322, 104)
            ' Each button's DialogResult closes the modal dialog and becomes the ShowDialog return
            ' value, so callers should read Password only after OK; AcceptButton and CancelButton
            ' below map Enter and Esc to these two buttons.
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(154, 70, 75, 24)}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(235, 70, 75, 24)}
            Controls.AddRange({New Label With {.Text = "File:", .Bounds = New Rectangle(12, 15, 76, 20)}, txtFileName,
                               New Label With {.Text = "Password:", .Bounds = New Rectangle(12, 43, 76, 20)}, txtPassword, ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
        End Sub

        ''' <summary>The password typed.</summary>
        Public ReadOnly Property Password As String
            Get
                ' Read live from the box, so it is an empty string when nothing was typed.
                Return txtPassword.Text
            End Get
        End Property
    End Class

End Namespace
