Namespace FENTEDOR.PDF.SplitMerge

    ''' <summary>
    ''' Where and how the output is saved: the output folder (split) or file (IsMerge), the document
    ''' information, the owner and user passwords, and what the passwords permit.
    ''' </summary>
    Public Class frmSave
        Inherits Form
        ''' <summary>
        ''' Friend fields: the caller fills them before ShowDialog and reads them back after OK; the
        ''' form itself only reads txtOutput, to seed the browse dialogs.
        ''' </summary>
        Friend ReadOnly txtOutput As New TextBox
        Friend ReadOnly txtTitle As New TextBox
        Friend ReadOnly txtAuthor As New TextBox
        Friend ReadOnly txtSubject As New TextBox
        Friend ReadOnly txtKeywords As New TextBox
        ''' <summary>
        ''' No length or match check is made here, so an empty box yields an empty string.
        ''' </summary>
        Friend ReadOnly txtOwnerPass As New TextBox With {.UseSystemPasswordChar = True}
        Friend ReadOnly txtUserPass As New TextBox With {.UseSystemPasswordChar = True}
        ''' <summary>
        ''' All three permissions start checked, so everything is permitted unless the user clears a
        ''' box.
        ''' </summary>
        Friend ReadOnly chkPrint As New CheckBox With {.Text = "Print", .Checked = True}
        Friend ReadOnly chkCopy As New CheckBox With {.Text = "Copy", .Checked = True}
        Friend ReadOnly chkCommenting As New CheckBox With {.Text = "Commenting", .Checked = True}
        ''' <summary>
        ''' Shared by the IsMerge setter and the layout loop, which puts this label in the first row
        ''' instead of creating a new one.
        ''' </summary>
        Private ReadOnly lblOutput As New Label With {.Text = "Output folder:"}

        ''' <summary>True when the output is one merged file rather than a folder of split files.</summary>
        Private mIsMerge As Boolean
        ''' <summary>
        ''' Set IsMerge rather than mIsMerge, since only the setter switches the output caption
        ''' between file and folder.
        ''' </summary>
        Public Property IsMerge As Boolean
            Get
                Return mIsMerge
            End Get
            Set(value As Boolean)
                mIsMerge = value
                lblOutput.Text = If(value, "Output file:", "Output folder:")
            End Set
        End Property

        Public Sub New()
            Text = "Save"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(420, 290)
            Dim browse As New Button With {.Text = "...", .Bounds = New Rectangle(382, 11, 28, 22)}
            AddHandler browse.Click, AddressOf Browse_Click
            ' Parallel arrays: captions(i) labels boxes(i); captions(0) is unused because row 0
            ' takes lblOutput.
            Dim boxes = {txtOutput, txtTitle, txtAuthor, txtSubject, txtKeywords, txtOwnerPass, txtUserPass}
            Dim captions = {"", "Title:", "Author:", "Subject:", "Keywords:", "Owner password:", "User password:"}
            Dim y = 12
            For i = 0 To boxes.Length - 1
                Dim lbl = If(i = 0, lblOutput, New Label With {.Text = captions(i)})
                lbl.Bounds = New Rectangle(12, y + 3, 110, 20)
                ' Rows start at y 12 and step 28, so the seven rows sit at 12 to 180 and the
                ' permit row at 208; row 0 is 254 wide, ending at 378, to leave room for the
                ' 28-wide browse button at 382.
                boxes(i).Bounds = New Rectangle(124, y, If(i = 0, 254, 286), 20)
                Controls.AddRange({lbl, boxes(i)})
                y += 28
            Next
            Controls.Add(New Label With {.Text = "Permit:", .Bounds = New Rectangle(12, y + 3, 110, 20)})
            chkPrint.Bounds = New Rectangle(124, y, 80, 22)
            chkCopy.Bounds = New Rectangle(208, y, 80, 22)
            chkCommenting.Bounds = New Rectangle(292, y, 110, 22)
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Bounds = New Rectangle(254, 256, 75, 24)}
            Dim cancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Bounds = New Rectangle(335, 256, 75, 24)}
            Controls.AddRange({browse, chkPrint, chkCopy, chkCommenting, ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
        End Sub

        ''' <summary>Picks the output: a file to save for a merge, a folder for a split.</summary>
        Private Sub Browse_Click(sender As Object, e As EventArgs)
            If IsMerge Then
                ' The current text seeds the dialog; OverwritePrompt is off, so picking an
                ' existing file raises no warning here.
                Using dlg As New SaveFileDialog With {.Filter = "PDF|*.pdf", .FileName = txtOutput.Text, .OverwritePrompt = False}
                    If dlg.ShowDialog(Me) = DialogResult.OK Then txtOutput.Text = dlg.FileName
                End Using
            Else
                ' A folder is picked for a split, whose output is a folder of files; the text box
                ' keeps its value if the dialog is cancelled.
                Using dlg As New OpenFolderDialog With {.SelectedPath = txtOutput.Text}
                    If dlg.ShowDialog(Me) = DialogResult.OK Then txtOutput.Text = dlg.SelectedPath
                End Using
            End If
        End Sub
    End Class

End Namespace
