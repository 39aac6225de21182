' Drives the split and merge pages of the main form. Splitting walks each file in the split list,
' picks a mode from the first character of its settings string, and writes parts with
' PdfClass.Extract into the folder chosen in frmSave, recording 1 (success) or 2 (error) in the
' node's status column 2. Merging fills the queue in tlSplit, either by copying whole files from
' the merge list (all of them or only the ticked ones) or by adding typed ranges for the selected
' file. It then appends each queued range into one PdfDocument through PdfClass.Merge, sets
' metadata and security, and saves it. A file's password lives in its node's column 7, and the
' split, queue building and viewer password handler all read it there and fill it in when it is
' empty; GetPages turns range text into the page lists that split mode 3 and the merge both use.
Imports PdfSharp.Pdf
Imports DevExpress.XtraEditors


Namespace FENTEDOR.PDF.SplitMerge
Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BtnSplit_Click(sender As Object, e As EventArgs) Handles btnSplit.Click
        If ucSplitList.tlSplit.Nodes.Count > 0 Then
            Dim s As New frmSave
            ' The output folder defaults to the folder of the first listed file; the user may
            ' change it in the dialog, and every file's parts are written to that one folder.
            s.txtOutput.Text = FileIO.FileSystem.GetParentPath(GetPath(ucSplitList.tlSplit.Nodes(0)))
            If s.ShowDialog = Windows.Forms.DialogResult.OK Then
                SplashScreenManager1.ShowWaitForm()
                For i = 0 To ucSplitList.tlSplit.Nodes.Count - 1
                    Dim node As DevExpress.XtraTreeList.Nodes.TreeListNode = ucSplitList.tlSplit.Nodes(i)
                    Dim strPath As String = GetPath(node)
                    Dim strFormat As String = GetFormat(node)
                    ' A non-empty new name on the node wins over the base name; the chosen name
                    ' replaces "*" in each output name.
                    Dim strName As String = IIf(GetNewName(node) <> "", GetNewName(node), GetBaseName(node))
                    Dim strOutputName As String = s.txtOutput.Text & "\"
                    ' Column 7 holds the file's password; an empty value means none has been given
                    ' yet.
                    Dim strPassword As String = CStr(node.GetValue(7))
                    If PdfClass.IsPasswordProtected(strPath) Then
                        ' A protected file with no stored password triggers a prompt, and the
                        ' answer is written back to column 7 so later runs reuse it.
                        If strPassword = "" Then
                            Dim pw As New frmPassword
                            pw.txtFileName.Text = FileIO.FileSystem.GetName(strPath)
                            If pw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                node.SetValue(7, pw.Password)
                                strPassword = pw.Password
                            End If
                        End If
                    End If
                    ' PdfClass._PDF_Password is shared state; it is set before each file is
                    ' processed, so it holds the current file's password during that file's
                    ' extraction.
                    PdfClass._PDF_Password = strPassword
                    '-----------------------------------
                    If GetSettings(node).StartsWith(0) Then 'extract one page at a time
                        Try
                            For j = 0 To PdfClass.NumberOfPages(strPath, strPassword) - 1
                                ' For example, format "*_#", name "report" and j = 2 give
                                ' "report_3".
                                Dim strPageName As String = strFormat.Replace("*", strName).Replace("#", j + 1)
                                PdfClass.Extract(strPath, j, j, strOutputName & strPageName, s, strPassword)
                            Next
                            ' Status 1 is set only after every page of the file is written; an
                            ' exception from the loop sets 2 and skips the remaining pages.
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 1) 'Success
                        Catch ex As Exception
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 2) 'Error
                        End Try
                    ElseIf GetSettings(node).StartsWith(1) Then 'extract every "x" pages at a time
                        Try
                            Dim tmp() As String = GetSettings(node).Split("|")
                            ' For example, "1|4" gives x = 4; text that is not a number throws
                            ' here and marks the file as an error.
                            Dim x As Integer = Integer.Parse(tmp(1).Trim)
                            For j = 0 To PdfClass.NumberOfPages(strPath, strPassword) - 1 Step x
                                ' For example, 10 pages with x = 4 give j = 0, 4, 8, naming the
                                ' parts p1-4, p5-8 and p9-12 and extracting page indexes 0-3, 4-7
                                ' and 8-11.
                                Dim strPageName As String = strFormat.Replace("*", strName).Replace("#", "p" & (j + 1) & "-" & (j + x) & "")
                                PdfClass.Extract(strPath, j, j + (x - 1), strOutputName & strPageName, s, strPassword)
                            Next
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 1) 'Success
                        Catch ex As Exception
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 2) 'Error
                        End Try
                    ElseIf GetSettings(node).StartsWith(2) Then 'split in "x" parts (each part gets an equal number of pages)
                        Try
                            Dim tmp() As String = GetSettings(node).Split("|")
                            Dim total As Integer = Integer.Parse(tmp(1).Trim)
                            ' Pages per part, rounded up: 10 pages in 3 parts gives 3.33, so each
                            ' part gets 4 pages, giving p1-4, p5-8 and p9-12 (the last with pages 9
                            ' and 10). A part count of 0 makes CInt throw, and the file is marked as
                            ' an error.
                            Dim result As Single = CSng(PdfClass.NumberOfPages(strPath, strPassword) / total)
                            result = Math.Ceiling(result)
                            ' A file with 0 pages makes result 0; raising it to 1 keeps the Step
                            ' below from being 0.
                            If result = 0 Then result = 1
                            For j = 0 To PdfClass.NumberOfPages(strPath, strPassword) - 1 Step CInt(result)
                                Dim strPageName As String = strFormat.Replace("*", strName).Replace("#", "p" & (j + 1) & "-" & (j + result) & "")
                                PdfClass.Extract(strPath, j, CInt(j + (result - 1)), strOutputName & strPageName, s, strPassword)
                                ' DoEvents lets the form repaint and take input between parts of a
                                ' long split.
                                Windows.Forms.Application.DoEvents()
                            Next
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 1) 'Success
                        Catch ex As Exception
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 2) 'Error
                        End Try
                    ElseIf GetSettings(node).StartsWith(3) Then 'extract specific pages
                        Try
                            Dim arrPages() As String = GetSettings(node).Split("|")
                            ' Index 0 holds the mode; each later segment is one page list and one
                            ' output file.
                            For j As Integer = 1 To arrPages.Length - 1
                                Dim arrList() As String = GetPages(arrPages(j).Trim)
                                ' Each output is named by its segment position: "3|1-3,5|7" gives
                                ' p1 with pages 1, 2, 3 and 5, and p2 with page 7.
                                Dim strPageName As String = strFormat.Replace("*", strName).Replace("#", "p" & j & "")
                                PdfClass.Extract(strPath, arrList, strOutputName & strPageName, s, strPassword)
                            Next
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 1) 'Success
                        Catch ex As Exception
                            ucSplitList.tlSplit.Nodes(i).SetValue(2, 2) 'Error
                        End Try
                    End If
                    'Update bar
                    ProgressBarControl1.Position = CInt((i + 1) / ucSplitList.tlSplit.Nodes.Count * 100)
                Next
                SplashScreenManager1.CloseWaitForm()
                ' With chkReset on, each node's column 4, its tick in column 1 and its status are
                ' cleared for a fresh run.
                If chkReset.Checked Then
                    For i = 0 To ucSplitList.tlSplit.Nodes.Count - 1
                        ucSplitList.tlSplit.Nodes(i).SetValue(4, "")
                        ucSplitList.tlSplit.Nodes(i).SetValue(1, False)
                        ucSplitList.tlSplit.Nodes(i).SetValue(2, 0)
                    Next
                End If
                ' This appears after every completed run; failures for single files show only in
                ' their status column.
                XtraMessageBox.Show("PDF files extracted successfully!")
            End If
        Else
            MessageHelper.ShowMessage(Me, "There are no PDF files in the list.", "Add at least one item to the list to extract pages", Windows.Forms.MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Expands page text into page numbers as strings, in the order written. Items are split on
    ''' commas, and an item with "-" becomes every number from its lower to its upper bound, where
    ''' an empty upper bound ("7-") means just the lower one. For example, "1-3,5,8-" gives 1, 2, 3,
    ''' 5, 8. A lower bound above the upper adds nothing, and a bound that is not a number throws
    ''' FormatException, which the split and merge callers catch.
    ''' </summary>
    Public Function GetPages(range As String) As String()
        Dim lst As New List(Of String) With {.Capacity = 0}
        If range.Contains(",") Then
            Dim arr() As String = range.Split(CChar(","))
            For i = 0 To arr.Length - 1
                If arr(i).Trim.Contains("-") Then
                    Dim p() As String = arr(i).Trim.Split(CChar("-"))
                    Dim lower As Integer = Integer.Parse(p(0).Trim)
                    Dim upper As Integer = If(p(1).Trim <> "", Integer.Parse(p(1).Trim), Integer.Parse(p(0).Trim))
                    For x As Integer = lower To upper
                        lst.Add(CStr(x))
                    Next
                Else
                    ' Items without "-" are kept as typed after trimming and are not checked as
                    ' numbers here.
                    lst.Add(arr(i).Trim)
                End If
            Next
        ElseIf range.Contains("-") Then
            Dim p() As String = range.Trim.Split(CChar("-"))
            Dim lower As Integer = Integer.Parse(p(0).Trim)
            Dim upper As Integer = If(p(1).Trim <> "", Integer.Parse(p(1).Trim), Integer.Parse(p(0).Trim))
            For x As Integer = lower To upper
                lst.Add(CStr(x))
            Next
        Else
            ' Text with neither a comma nor a dash is returned as given, without trimming or
            ' parsing.
            lst.Add(range)
        End If
        Return lst.ToArray()
    End Function

    ''' <summary>
    ''' The Close buttons of the split, page removal and unprotect pages exit the whole application.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click, SimpleButton5.Click, SimpleButton8.Click
        Windows.Forms.Application.Exit()
    End Sub

    ''' <summary>The Clear buttons of the compress and protect pages empty their page's file list.</summary>
    Private Sub BtnClear_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click, SimpleButton6.Click
        If sender Is SimpleButton2 Then ucPdfComp.tlSplit.Nodes.Clear() Else ucPdfProtect.tlSplit.Nodes.Clear()
    End Sub

    Private Sub BtnRemoveItem_Click(sender As Object, e As EventArgs) Handles btnRemoveItem.Click, RemoveToolStripMenuItem.Click
        ' Only the focused node of the merge queue is removed, after confirmation; tlSplit here is
        ' the form's own queue, not the split list.
        If tlSplit.FocusedNode IsNot Nothing Then
            If XtraMessageBox.Show("Are you sure you want to remove the selected item(s)?", "Confirm Removal", Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                tlSplit.Nodes.Remove(tlSplit.FocusedNode)
            End If
        End If
    End Sub

    Private Sub BtnClearItems_Click(sender As Object, e As EventArgs) Handles btnClearItems.Click, ClearListToolStripMenuItem.Click
        If tlSplit.Nodes.Count > 0 Then
            If XtraMessageBox.Show("Are you sure you want to clear all items?", "Confirm Removal", Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                tlSplit.Nodes.Clear()
                ' Ticking chkNone runs ChkNone_CheckedChanged, which also disables the range box
                ' while custom merge is unchecked.
                chkNone.Checked = True
            End If
        End If
    End Sub

    Private Sub BtnTop_Click(sender As Object, e As EventArgs) Handles btnTop.Click, SendToTopToolStripMenuItem.Click
        If tlSplit.FocusedNode IsNot Nothing Then
            tlSplit.SetNodeIndex(tlSplit.FocusedNode, 0)
        End If
    End Sub

    Private Sub BtnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click, SendUpToolStripMenuItem.Click
        Try
            If tlSplit.FocusedNode IsNot Nothing Then
                ' At the top of the list this asks for index -1; any exception from SetNodeIndex
                ' is caught and ignored.
                tlSplit.SetNodeIndex(tlSplit.FocusedNode, tlSplit.GetNodeIndex(tlSplit.FocusedNode) - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click, MoveDownToolStripMenuItem.Click
        Try
            If tlSplit.FocusedNode IsNot Nothing Then
                ' At the bottom this asks for one past the last index; any exception is likewise
                ' caught and ignored.
                tlSplit.SetNodeIndex(tlSplit.FocusedNode, tlSplit.GetNodeIndex(tlSplit.FocusedNode) + 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnBottom_Click(sender As Object, e As EventArgs) Handles btnBottom.Click, MoveLastToolStripMenuItem.Click
        Try
            If tlSplit.FocusedNode IsNot Nothing Then
                tlSplit.SetNodeIndex(tlSplit.FocusedNode, tlSplit.Nodes.Count - 1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkSimpleMerge_CheckedChanged(sender As Object, e As EventArgs) Handles chkSimpleMerge.CheckedChanged
        ' The queue is rebuilt from every file in the merge list, each with its full range "p1-pN"
        ' and status 0.
        If chkSimpleMerge.Checked Then tlSplit.Nodes.Clear()
        If chkSimpleMerge.Checked Then
            For i = 0 To ucMergeList.tlSplit.Nodes.Count - 1
                Dim strPath As String = GetPath(ucMergeList.tlSplit.Nodes(i))
                Dim strPassword As String = CStr(ucMergeList.tlSplit.Nodes(i).GetValue(7))
                If PdfClass.IsPasswordProtected(strPath) Then
                    If strPassword = "" Then
                        Dim pw As New frmPassword
                        pw.txtFileName.Text = CStr(ucMergeList.tlSplit.Nodes(i).GetValue(0))
                        ' Cancelling the prompt leaves this file out of the queue.
                        If pw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ucMergeList.tlSplit.Nodes(i).SetValue(7, pw.Password)
                            Dim pages As Integer = PdfClass.NumberOfPages(strPath, pw.Password)
                            ' The values are, in order: name, range, status, path, three empty
                            ' columns, and the password in column 7.
                            tlSplit.Nodes.Add(System.IO.Path.GetFileNameWithoutExtension(strPath), "p1-p" & pages, 0, strPath, "", "", "", pw.Password)
                        End If
                    Else
                        Dim pages As Integer = PdfClass.NumberOfPages(strPath, strPassword)
                        tlSplit.Nodes.Add(System.IO.Path.GetFileNameWithoutExtension(strPath), "p1-p" & pages, 0, strPath, "", "", "", strPassword)
                    End If
                Else
                    Dim pages As Integer = PdfClass.NumberOfPages(strPath, "")
                    tlSplit.Nodes.Add(System.IO.Path.GetFileNameWithoutExtension(strPath), "p1-p" & pages, 0, strPath, "", "", "", strPassword)
                End If
            Next
        End If
    End Sub

    Private Sub MergeOption_EditValueChanging(sender As Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles chkCustomMerge.EditValueChanging, chkSimpleMerge.EditValueChanging
        If tlSplit.Nodes.Count > 0 Then
            ' IsEditorActive is true while the user is editing, so option changes made from code
            ' pass without asking; answering No cancels the change and keeps the queue.
            If CType(sender, CheckEdit).IsEditorActive Then
                If XtraMessageBox.Show("Current list items will be removed. Continue?", "Remove Items", Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub ChkNone_CheckedChanged(sender As Object, e As EventArgs) Handles chkNone.CheckedChanged
        If chkNone.Checked Then tlSplit.Nodes.Clear()
        ' The range box can be used only while custom merge is selected.
        txtMergeRange.Enabled = chkCustomMerge.Checked
    End Sub

    Private Sub BtnCloseMerge_Click(sender As Object, e As EventArgs) Handles btnCloseMerge.Click
        Windows.Forms.Application.Exit()
    End Sub

    Private Sub BtnMerge_Click(sender As Object, e As EventArgs) Handles btnMerge.Click
        If tlSplit.Nodes.Count > 0 Then
            Dim s As New frmSave
            With s
                .IsMerge = True
                .txtOutput.Text = FileIO.FileSystem.GetParentPath(GetPath(tlSplit.Nodes(0))) & "\merged_file.pdf"
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    SplashScreenManager1.ShowWaitForm()
                    'Merge process
                    Dim pdf As PdfDocument
                    ' An existing output file is opened for modification, so the queued pages go
                    ' into it rather than into a new document.
                    If FileIO.FileSystem.FileExists(.txtOutput.Text) Then
                        pdf = PdfSharp.Pdf.IO.PdfReader.Open(.txtOutput.Text, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Modify)
                    Else
                        pdf = New PdfDocument
                    End If
                    Dim clsearch As Boolean = False
                    If clsearch Then
                        For i As Integer = pdf.PageCount - 1 To 0 Step -1
                            pdf.Pages.RemoveAt(i)
                        Next
                    End If
                    For i = 0 To tlSplit.Nodes.Count - 1
                        Try
                            Dim pages() As String
                            ' The "p" of a queued "p1-pN" is dropped, as GetPages reads numbers only.
                            pages = GetPages(CStr(tlSplit.Nodes(i).GetValue(1)).Replace("p", ""))
                            ' clsearch becomes True at the first node and stays True, so each
                            ' PdfClass.Merge call receives True.
                            If i = 0 Then clsearch = True
                            ' The same pdf object is passed to every call, so each node's pages
                            ' are added to one document; column 7 supplies each source's password.
                            PdfClass.Merge(GetPath(tlSplit.Nodes(i)), pages, .txtOutput.Text, s, pdf, CStr(tlSplit.Nodes(i).GetValue(7)), clsearch)
                            tlSplit.Nodes(i).SetValue(2, 1) 'Success
                            ' The bar moves only when a node succeeds; a failing node is marked 2
                            ' and the merge goes on with the next node.
                            ProgressBarControl2.Position = CInt((i + 1) / tlSplit.Nodes.Count * 100)
                        Catch ex As Exception
                            tlSplit.Nodes(i).SetValue(2, 2) 'Error
                        End Try
                    Next
                    'Add metadata
                    With pdf.Info
                        .Creator = My.Application.Info.Title
                        .Author = s.txtAuthor.Text
                        .Subject = s.txtSubject.Text
                        .Title = s.txtTitle.Text
                        .Keywords = s.txtKeywords.Text
                    End With
                    'Add password
                    With pdf.SecuritySettings
                        ' A blank password box leaves that password unset, while the three
                        ' permission flags are applied either way.
                        If s.txtOwnerPass.Text <> "" Then .OwnerPassword = s.txtOwnerPass.Text
                        If s.txtUserPass.Text <> "" Then .UserPassword = s.txtUserPass.Text
                        .PermitAnnotations = s.chkCommenting.Checked
                        .PermitExtractContent = s.chkCopy.Checked
                        .PermitPrint = s.chkPrint.Checked
                        ' PDFsharp 6 has no setting for accessibility extraction: it stays permitted.
                    End With
                    ' The document is saved whether or not some nodes failed.
                    pdf.Save(.txtOutput.Text)
                    pdf.Close()
                    ' With chkClear on, the queue is emptied once the file is saved.
                    If chkClear.Checked Then tlSplit.Nodes.Clear()
                    SplashScreenManager1.CloseWaitForm()
                    XtraMessageBox.Show("PDF files merged successfully!")
                End If
            End With
        Else
            MessageHelper.ShowMessage(Me, "There are no PDF files in the list.", "Add at least one item to the list to merge pages or documents", Windows.Forms.MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub PdfMergeView_PasswordRequested(sender As Object, e As DevExpress.Pdf.PdfPasswordRequestedEventArgs) Handles pdfMergeView.PasswordRequested
        ' The viewer raises this event when the opened file needs a password. A password stored on
        ' the focused merge-list node is copied character by character into a SecureString.
        ' Without one, the user is prompted and the answer is stored in column 7, and cancelling
        ' leaves e.Password unset.
        If Not IsNothing(ucMergeList.tlSplit.FocusedNode.GetValue(7)) AndAlso ucMergeList.tlSplit.FocusedNode.GetValue(7).ToString() <> "" Then
            Dim password As String = CStr(ucMergeList.tlSplit.FocusedNode.GetValue(7))
            Dim secPass As New System.Security.SecureString
            For i = 0 To password.Length - 1
                secPass.AppendChar(password.Chars(i))
            Next
            e.Password = secPass
        Else
            Dim pw As New frmPassword
            pw.txtFileName.Text = CStr(ucMergeList.tlSplit.FocusedNode.GetValue(0))
            If pw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ucMergeList.tlSplit.FocusedNode.SetValue(7, pw.Password)
                Dim secPass As New System.Security.SecureString
                For i = 0 To pw.Password.Length - 1
                    secPass.AppendChar(pw.Password.Chars(i))
                Next
                e.Password = secPass
            End If
        End If
    End Sub

    Private Sub UcMergeList_NodeChanged(e As DevExpress.XtraTreeList.Nodes.TreeListNode) Handles ucMergeList.NodeChanged
        ' Closing the viewer here lets UcMergeList_NodeClicked load the newly chosen file, because
        ' it loads only when no document is open.
        If pdfMergeView.IsDocumentOpened Then pdfMergeView.CloseDocument()
    End Sub

    Private Sub TxtMergeRange_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtMergeRange.ButtonClick
        ' Any exception from the button actions below is caught and ignored.
        Try
            ' Button 3 queues the typed range for the selected merge-list file, taking its name
            ' (column 0), path (column 3) and password (column 7); GetPages parses the text at
            ' merge time.
            If e.Button.Index = 3 Then
                If txtMergeRange.Text.Trim <> "" Then
                    Dim nodeMerge As DevExpress.XtraTreeList.Nodes.TreeListNode = ucMergeList.Node
                    tlSplit.Nodes.Add(nodeMerge.GetValue(0), txtMergeRange.Text, 0, nodeMerge.GetValue(3), "", "", "", nodeMerge.GetValue(7))
                End If
            ElseIf e.Button.Index = 0 Then
                ' Buttons 0, 1 and 2 append "1", "-" and the viewer's page count, so pressing them
                ' in that order on a 12-page file gives "1-12".
                txtMergeRange.Text = txtMergeRange.Text & 1
            ElseIf e.Button.Index = 1 Then
                txtMergeRange.Text = txtMergeRange.Text & "-"
            ElseIf e.Button.Index = 2 Then
                txtMergeRange.Text = txtMergeRange.Text & pdfMergeView.PageCount
            Else
                ' Any other button shows frmRangeStyle.
                Dim h As New frmRangeStyle
                h.ShowDialog()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ChkCustomMerge_CheckedChanged(sender As Object, e As EventArgs) Handles chkCustomMerge.CheckedChanged
        txtMergeRange.Enabled = chkCustomMerge.Checked
        ' Switching to custom merge empties the queue so that typed ranges start fresh.
        If chkCustomMerge.Checked Then tlSplit.Nodes.Clear()
    End Sub

    Private Sub UcMergeList_NodeClicked(e As DevExpress.XtraTreeList.Nodes.TreeListNode) Handles ucMergeList.NodeClicked
        If e IsNot Nothing Then
            If Not pdfMergeView.IsDocumentOpened Then
                pdfMergeView.LoadDocument(GetPath(e))
                If Not pdfMergeView.IsDocumentOpened Then
                    XtraMessageBox.Show("Uh, oh! File appears corrupt and cannot be displayed at this moment.")
                    ' A failed load clears the stored password, so PdfMergeView_PasswordRequested
                    ' prompts again on a later load instead of reusing it.
                    e.SetValue(7, "")
                End If
            End If
        End If
    End Sub

    Private Sub chkSelectedList_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectedList.CheckedChanged
        If chkSelectedList.Checked Then tlSplit.Nodes.Clear()
        If chkSelectedList.Checked Then
            For i = 0 To ucMergeList.tlSplit.Nodes.Count - 1
                ' Only merge-list nodes ticked in column 8 are queued; otherwise this matches the
                ' simple merge.
                If CBool(ucMergeList.tlSplit.Nodes(i).GetValue(8)) Then
                    Dim strPath As String = GetPath(ucMergeList.tlSplit.Nodes(i))
                    Dim strPassword As String = CStr(ucMergeList.tlSplit.Nodes(i).GetValue(7))
                    If PdfClass.IsPasswordProtected(strPath) Then
                        If strPassword = "" Then
                            Dim pw As New frmPassword
                            pw.txtFileName.Text = CStr(ucMergeList.tlSplit.Nodes(i).GetValue(0))
                            If pw.ShowDialog() = Windows.Forms.DialogResult.OK Then
                                ucMergeList.tlSplit.Nodes(i).SetValue(7, pw.Password)
                                Dim pages As Integer = PdfClass.NumberOfPages(strPath, pw.Password)
                                tlSplit.Nodes.Add(System.IO.Path.GetFileNameWithoutExtension(strPath), "p1-p" & pages, 0, strPath, "", "", "", pw.Password)
                            End If
                        Else
                            Dim pages As Integer = PdfClass.NumberOfPages(strPath, strPassword)
                            tlSplit.Nodes.Add(System.IO.Path.GetFileNameWithoutExtension(strPath), "p1-p" & pages, 0, strPath, "", "", "", strPassword)
                        End If
                    Else
                        Dim pages As Integer = PdfClass.NumberOfPages(strPath, "")
                        tlSplit.Nodes.Add(System.IO.Path.GetFileNameWithoutExtension(strPath), "p1-p" & pages, 0, strPath, "", "", "", strPassword)
                    End If
                End If
            Next
        End If
    End Sub

End Class
End Namespace
