Namespace FENTEDOR.PDF.SplitMerge

    ''' <summary>Help on the page range syntax.</summary>
    Public Class frmRangeStyle
        Inherits Form

        Public Sub New()
            Text = "Page Ranges"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(340, 150)
            ' The single button carries DialogResult.OK and is both the accept and the cancel
            ' button, so Enter and Esc each close the help with OK.
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(253, 116, 75, 24)}
            ' Text only: this form shows the range syntax but neither parses nor validates a
            ' range.
            Controls.Add(New Label With {.Bounds = New Rectangle(12, 12, 316, 96), .Text =
                "A range is written with digits, '-' and ',' only, without spaces." & vbNewLine &
                "Pages are numbered from 1; a-b takes pages a to b, and ',' separates the parts." & vbNewLine & vbNewLine &
                "Example: 1-3,5 takes pages 1, 2, 3 and 5."})
            Controls.Add(ok)
            AcceptButton = ok
            CancelButton = ok
        End Sub
    End Class

End Namespace
