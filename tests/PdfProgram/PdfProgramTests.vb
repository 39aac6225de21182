Imports System.IO
Imports System.Windows.Forms
Imports FENTEDOR.PDF.SplitMerge
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Namespace PdfProgram

''' <summary>Small PDFs whose page i (from 1) is 100 + i points wide, and the dialogs the program opens.</summary>
Friend Module Pdfs
    ''' <summary>
    ''' Each call makes a new empty folder under the temp path, named by a GUID without hyphens.
    ''' Nothing here deletes it.
    ''' </summary>
    Public Function NewDir() As String
        Dim d = Path.Combine(Path.GetTempPath(), "pdfprog_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>
    ''' Page i is 100 + i points wide, so any page can be traced back to its source page after a
    ''' split or merge. An empty password leaves the file unencrypted; any other value becomes the
    ''' user password only. An existing file of the same name is overwritten.
    ''' </summary>
    Public Function MakePdf(dir As String, name As String, pages As Integer, Optional password As String = "") As String
        Dim file = Path.Combine(dir, name & ".pdf")
        Using doc As New PdfDocument
            For i = 1 To pages
                doc.AddPage().Width = PdfSharp.Drawing.XUnit.FromPoint(100 + i)
            Next
            If password <> "" Then doc.SecuritySettings.UserPassword = password
            doc.Save(file)
        End Using
        Return file
    End Function

    ''' <summary>The page numbers (from their widths) of a PDF, e.g. "1,2,3".</summary>
    Public Function PagesOf(path As String, Optional password As String = "") As String
        Using doc = PdfReader.Open(path, password, PdfDocumentOpenMode.Import)
            ' Subtracting 100 from the rounded width gives the page number. A merge of a 2-page
            ' and a 3-page file reads "1,2,1,2,3".
            Return String.Join(",", doc.Pages.Cast(Of PdfPage)().Select(Function(p) CInt(p.Width.Point) - 100))
        End Using
    End Function

    ''' <summary>"name=pages;…" of the PDFs in a folder.</summary>
    Public Function Outputs(dir As String) As String
        ' Only *.pdf files are read, sorted by path so that the order is stable. Example:
        ' "doc_1=1;doc_2=2".
        Return String.Join(";", Directory.GetFiles(dir, "*.pdf").OrderBy(Function(f) f).Select(Function(f) Path.GetFileNameWithoutExtension(f) & "=" & PagesOf(f)))
    End Function

    ''' <summary>
    ''' Answers the next dialogs in turn: each answer fills the dialog, which then closes with OK
    ''' (a message box with Yes). Returns the dialogs answered.
    ''' </summary>
    Private ReadOnly Timers As New List(Of Timer)

    ''' <summary>
    ''' Each call makes its own queue and timer. Forms.Timer ticks only while messages are pumped,
    ''' for example inside a modal dialog's loop, so it can answer dialogs that a blocking click
    ''' opens. The returned list keeps filling as dialogs are found, so a caller can count them
    ''' after the action.
    ''' </summary>
    Public Function Answer(ParamArray answers As Action(Of Form)()) As List(Of Form)
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 50}
        Timers.Add(t)
        AddHandler t.Tick, Sub()
                               ' Takes the most recent modal, visible form not yet answered.
                               ' Skipping seen forms stops a dialog from being answered twice
                               ' while it closes.
                               Dim f = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not seen.Contains(x))
                               If f Is Nothing Then Return
                               seen.Add(f)
                               queue.Dequeue()(f)
                               ' An answer that sets its own DialogResult, such as Cancel, is
                               ' kept. Otherwise the three dialog types close with OK and any
                               ' other form, such as a message box, closes with Yes. Setting
                               ' DialogResult is what closes a modal form.
                               If f.DialogResult = DialogResult.None Then f.DialogResult = If(TypeOf f Is frmSave OrElse TypeOf f Is frmPassword OrElse TypeOf f Is frmRangeStyle, DialogResult.OK, DialogResult.Yes)
                               ' Once the answers run out the timer stops, so later dialogs are
                               ' left open.
                               If queue.Count = 0 Then t.Stop()
                           End Sub
        t.Start()
        Return seen
    End Function

    ''' <summary>
    ''' Ok changes nothing, so the dialog closes with the result chosen in the tick.
    ''' </summary>
    Public ReadOnly Ok As Action(Of Form) = Sub(f)
                                            End Sub

    Public Function SaveTo(output As String, Optional user As String = "", Optional title As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim s = CType(f, frmSave)
                   s.txtOutput.Text = output
                   s.txtUserPass.Text = user
                   ' An owner password is filled only when a user password is given.
                   ' SaveTo(output, "user", "Joined") gives a file that opens with "user" and has
                   ' the title "Joined".
                   s.txtOwnerPass.Text = If(user = "", "", "owner")
                   s.txtTitle.Text = title
               End Sub
    End Function

    Public Function Pwd(password As String) As Action(Of Form)
        Return Sub(f) CType(f, frmPassword).txtPassword.Text = password
    End Function

    ''' <summary>The main window as the program shows it, with the Edition file shipped beside the program.</summary>
    Public Function Shown(Optional page As Integer = 0) As frmMain
        ' Answers left over from an earlier test are dropped.
        Timers.ForEach(Sub(t) t.Dispose())
        ' Clearing the list stops disposed timers from being disposed again on the next call.
        Timers.Clear()
        Dim f As New frmMain
        f.Show()
        ' Page 0 is the page the form opens on, so it needs no switch.
        If page > 0 Then f.nfMain.SelectedPageIndex = page
        ' Runs pending messages so that load and page-change handlers have finished before the
        ' test acts.
        Application.DoEvents()
        Return f
    End Function

    Public Sub Click(c As Control)
        ' Control.OnClick is protected, so it is reached by reflection. It raises Click as a user
        ' click would, for controls that have no PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub
End Module

Public Class StartAndListTests

    <Fact> Public Sub Start_OpensOnSplitPage_WithHiddenStringsAsIds()
        Using f = Shown()
            Assert.Equal(0, f.nfMain.SelectedPageIndex)
            Assert.True(f.npSplit.Visible)
            Assert.False(f.npMerge.Visible)
            ' The caption is compared with this digit string exactly as it stands. The menu texts
            ' below are compared the same way.
            Assert.Equal("64568", f.Text)
        End Using
    End Sub

    <Fact> Public Sub CloseListFile_FillsItsPageOnce_AndIsDeleted()
        Dim d = NewDir()
        Dim fn = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "CloseList.fn")
        Directory.CreateDirectory(Path.GetDirectoryName(fn))
        ' The list file's first line is "1", then the files' paths. Page 1 gets shown, and the
        ' blank line adds no node.
        File.WriteAllLines(fn, {"1", MakePdf(d, "a", 1), "", MakePdf(d, "b", 1)})
        Using f = Shown()
            Assert.Equal(1, f.nfMain.SelectedPageIndex)
            Assert.Equal(2, f.ucMergeList.tlSplit.Nodes.Count)
            Assert.Equal("b", f.ucMergeList.tlSplit.Nodes(1).GetValue(0))
        End Using
        ' The file is deleted after it is read, so the second start below finds nothing to load.
        Assert.False(File.Exists(fn))
        Using f = Shown()
            Assert.Equal(0, f.ucMergeList.tlSplit.Nodes.Count)
        End Using
    End Sub

    <Fact> Public Sub Drop_AddsOnlyPdfFiles_ToTheShownPage()
        Using f = Shown()
            f.nfMain.SelectedPageIndex = 1
            ' The paths need not exist. Only ".pdf" names are taken, in any case, so b.txt is left
            ' out and C.PDF is kept.
            Dim data As New DataObject(DataFormats.FileDrop, New String() {"/x/a.pdf", "/x/b.txt", "/x/C.PDF"})
            Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
            ' Both handlers get the same event args, so the Effect set on enter can be checked
            ' after the drop.
            For Each m In {"OnDragEnter", "OnDragDrop"}
                GetType(Form).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {e})
            Next
            Assert.Equal(DragDropEffects.Copy, e.Effect)
            Assert.Equal({"a", "C"}, f.ucMergeList.tlSplit.Nodes.Select(Function(n) CStr(n.GetValue(0))))
            Assert.Equal(0, f.ucSplitList.tlSplit.Nodes.Count)
        End Using
    End Sub

    <Fact> Public Sub ToolsMenu_ShowsEachPage()
        Using f = Shown()
            Dim tools = f.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)().Single(Function(i) i.Text = "52680")
            Dim captions = {"52908", "53034", "53172", "53294", "53410", "52782"}
            ' Captions pair with page indexes in order; the last item goes back to page 0.
            Dim pages = {1, 2, 3, 4, 5, 0}
            For i = 0 To captions.Length - 1
                tools.DropDownItems.OfType(Of ToolStripMenuItem)().Single(Function(m) m.Text = captions(i)).PerformClick()
                Assert.Equal(pages(i), f.nfMain.SelectedPageIndex)
                Assert.True(f.nfMain.Pages(pages(i)).Visible)
            Next
            Assert.True(f.btnSplitMode.Checked)
            Assert.False(f.btnMergeMode.Checked)
        End Using
    End Sub

    <Fact> Public Sub Queue_MovesRemovesAndClears()
        Using f = Shown(1)
            For Each n In {"a", "b", "c"}
                f.tlSplit.Nodes.Add(n, "1", 0, "", "", "", "", "")
            Next
            Dim names = Function() String.Concat(f.tlSplit.Nodes.Select(Function(n) CStr(n.GetValue(0))))
            ' Focus stays on the moved node c: abc, Top gives cab, Down gives acb, Up gives cab,
            ' Bottom gives abc. Remove then drops c, leaving ab.
            f.tlSplit.FocusedNode = f.tlSplit.Nodes(2)
            f.btnTop.PerformClick()
            Assert.Equal("cab", names())
            f.btnDown.PerformClick()
            Assert.Equal("acb", names())
            f.btnUp.PerformClick()
            Assert.Equal("cab", names())
            f.btnBottom.PerformClick()
            Assert.Equal("abc", names())
            ' Remove and Clear each show a confirmation, answered with Yes by Answer's default.
            Answer(Ok)
            f.btnRemoveItem.PerformClick()
            Assert.Equal("ab", names())
            Answer(Ok)
            f.ClearListToolStripMenuItem.PerformClick()
            Assert.Equal(0, f.tlSplit.Nodes.Count)
            Assert.True(f.chkNone.Checked)
        End Using
    End Sub

End Class

Public Class SplitTests

    ''' <summary>Splits a 5-page "doc" in one mode set on the page, with the node's own format "*_#".</summary>
    <Theory>
    <InlineData(0, "", "doc_1=1;doc_2=2;doc_3=3;doc_4=4;doc_5=5")>
    <InlineData(1, "2", "doc_p1-2=1,2;doc_p3-4=3,4;doc_p5-6=5")>
    <InlineData(2, "3", "doc_p1-2=1,2;doc_p3-4=3,4;doc_p5-6=5")>
    <InlineData(3, "1-3,5", "doc_p1=1,2,3,5")>
    Public Sub Split_EachMode_WritesItsFiles(mode As Integer, value As String, expected As String)
        Dim d = NewDir(), outDir = NewDir()
        Using f = Shown()
            f.ucSplitList.Add(MakePdf(d, "doc", 5))
            Dim node = f.ucSplitList.Node
            node.SetValue(6, "*_#")
            Select Case mode
                Case 0 : f.chkSinglePagePDF.Checked = True
                Case 1
                    f.chkEveyPage.Checked = True
                    f.txtPages.Text = value
                Case 2
                    f.chkNoFiles.Checked = True
                    f.txtFiles.Text = value
                Case 3
                    f.chkCustom.Checked = True
                    f.txtRange.Text = value
                    f.txtRange.PressButton(f.txtRange.Properties.Buttons(0))
            End Select
            ' The first answer fills the save dialog; Ok closes the message that follows.
            Answer(SaveTo(outDir), Ok)
            f.btnSplit.PerformClick()
            Assert.Equal(expected, Outputs(outDir))
            Assert.Equal(1, node.GetValue(2))
        End Using
    End Sub

    <Fact> Public Sub ComingBackToAFile_ShowsAndKeepsItsSetting()
        Using f = Shown()
            f.ucSplitList.Add("/x/a.pdf")
            f.ucSplitList.Add("/x/b.pdf")
            Dim a = f.ucSplitList.tlSplit.Nodes(0), b = f.ucSplitList.tlSplit.Nodes(1)
            f.chkCustom.Checked = True
            f.txtRange.Text = "1-2"
            f.txtRange.PressButton(f.txtRange.Properties.Buttons(0))
            f.ucSplitList.tlSplit.FocusedNode = b
            f.chkEveyPage.Checked = True
            f.txtPages.Text = "2"
            f.ucSplitList.tlSplit.FocusedNode = a
            Assert.Equal({"1-2"}, f.lstPagesSplit.Items.Cast(Of String)())
            Assert.True(f.txtRange.Enabled)
            f.ucSplitList.tlSplit.FocusedNode = b
            Assert.Equal("2", f.txtPages.Text)
            Assert.True(f.txtPages.Enabled)
            ' Column 4 keeps "mode|value" for each node: a is "3|1-2" (custom range), b is "1|2"
            ' (every 2 pages). The values are restored on refocus.
            Assert.Equal({"3|1-2", "1|2"}, {a.GetValue(4), b.GetValue(4)})
        End Using
    End Sub

    <Fact> Public Sub Split_BadFile_IsMarkedAsError_AndOthersGoOn()
        Dim d = NewDir(), outDir = NewDir()
        Dim bad = Path.Combine(d, "bad.pdf")
        File.WriteAllText(bad, "not a pdf")
        Using f = Shown()
            f.ucSplitList.Add(bad)
            f.ucSplitList.Add(MakePdf(d, "good", 2))
            For Each n In f.ucSplitList.tlSplit.Nodes
                ' "0" puts both nodes in single-page mode without touching the check boxes.
                n.SetValue(4, "0")
                n.SetValue(6, "*_#")
            Next
            Answer(SaveTo(outDir), Ok)
            f.btnSplit.PerformClick()
            ' The unreadable file is marked 2 and the good one 1, and the good file's parts are
            ' still written.
            Assert.Equal({2, 1}, f.ucSplitList.tlSplit.Nodes.Select(Function(n) CInt(n.GetValue(2))))
            Assert.Equal("good_1=1;good_2=2", Outputs(outDir))
        End Using
    End Sub

    <Fact> Public Sub Range_WithLetters_OpensRangeHelp_InsteadOfAdding()
        Using f = Shown()
            f.ucSplitList.Add("/x/doc.pdf")
            f.chkCustom.Checked = True
            f.txtRange.Text = "1-3;5"
            Dim shown = Answer(Ok)
            ' With this text the button opens frmRangeStyle, which Ok closes. The range list stays
            ' empty, and column 4 holds the mode with no value.
            f.txtRange.PressButton(f.txtRange.Properties.Buttons(0))
            Assert.IsType(Of frmRangeStyle)(shown.Single())
            Assert.Equal(0, f.lstPagesSplit.ItemCount)
            Assert.Equal("3", f.ucSplitList.Node.GetValue(4))
        End Using
    End Sub

    <Fact> Public Sub ProtectedInput_AsksItsPasswordOnce()
        Dim d = NewDir(), outDir = NewDir()
        Using f = Shown()
            f.ucSplitList.Add(MakePdf(d, "sec", 2, "pw"))
            f.ucSplitList.Node.SetValue(6, "*_#")
            f.chkSinglePagePDF.Checked = True
            Dim asked = Answer(Pwd("pw"))
            ' Clicking the tree loads the file into the viewer and asks for its password. The
            ' split then reuses that password without asking again.
            Click(f.ucSplitList.tlSplit)
            Assert.Equal(2, f.pdfSplitView.PageCount)
            Answer(SaveTo(outDir), Ok)
            f.btnSplit.PerformClick()
            Assert.Single(asked)
            Assert.Equal("sec_1=1;sec_2=2", Outputs(outDir))
        End Using
    End Sub

End Class

Public Class MergeTests

    <Fact> Public Sub SimpleMerge_NewFile_WithMetadataAndPasswords()
        Dim d = NewDir()
        Dim output = Path.Combine(d, "out.pdf")
        Using f = Shown(1)
            f.ucMergeList.Add(MakePdf(d, "a", 2))
            f.ucMergeList.Add(MakePdf(d, "b", 3))
            f.chkSimpleMerge.Checked = True
            ' Column 1 of b's node shows its page span, p1-p3, for its 3 pages.
            Assert.Equal("p1-p3", f.tlSplit.Nodes(1).GetValue(1))
            Answer(SaveTo(output, "user", "Joined"), Ok)
            f.btnMerge.PerformClick()
        End Using
        Assert.Equal("1,2,1,2,3", PagesOf(output, "user"))
        Using doc = PdfReader.Open(output, "user", PdfDocumentOpenMode.Import)
            Assert.Equal("Joined", doc.Info.Title)
        End Using
        ' Without the user password the merged file can't be read.
        Assert.Throws(Of PdfReaderException)(Sub() PdfReader.Open(output, PdfDocumentOpenMode.Import))
    End Sub

    <Fact> Public Sub SelectedMerge_TakesCheckedFilesOnly()
        Dim d = NewDir()
        Dim output = Path.Combine(d, "out.pdf")
        Using f = Shown(1)
            f.ucMergeList.Add(MakePdf(d, "a", 1))
            f.ucMergeList.Add(MakePdf(d, "b", 2))
            ' Column 8 is the selection check. Only b is checked, so only its 2 pages are merged.
            f.ucMergeList.tlSplit.Nodes(1).SetValue(8, True)
            f.chkSelectedList.Checked = True
            Answer(SaveTo(output), Ok)
            f.btnMerge.PerformClick()
        End Using
        Assert.Equal("1,2", PagesOf(output))
    End Sub

    <Fact> Public Sub CustomRange_AppendsToExistingFile()
        Dim d = NewDir()
        Dim output = MakePdf(d, "existing", 1)
        Using f = Shown(1)
            f.ucMergeList.Add(MakePdf(d, "a", 4))
            f.chkCustomMerge.Checked = True
            ' The range box leaves room to type a range beside its buttons.
            Dim box = f.txtMergeRange.Controls.OfType(Of TextBox)().Single()
            Assert.True(box.Width >= TextRenderer.MeasureText("1-2,4", box.Font).Width, $"text area {box.Width} px")
            f.txtMergeRange.Text = "2-3"
            ' Buttons(3) adds the typed range. The file named in the save dialog exists, so its 1
            ' page is followed by pages 2 and 3.
            f.txtMergeRange.PressButton(f.txtMergeRange.Properties.Buttons(3))
            Answer(SaveTo(output), Ok)
            f.btnMerge.PerformClick()
        End Using
        Assert.Equal("1,2,3", PagesOf(output))
    End Sub

    <Fact> Public Sub ProtectedInput_AsksOnce_AndMergesWithItsPassword()
        Dim d = NewDir()
        Dim output = Path.Combine(d, "out.pdf")
        Using f = Shown(1)
            f.ucMergeList.Add(MakePdf(d, "sec", 2, "pw"))
            Dim asked = Answer(Pwd("pw"))
            f.chkSimpleMerge.Checked = True
            f.chkSelectedList.Checked = True
            f.ucMergeList.tlSplit.Nodes(0).SetValue(8, True)
            ' Switching modes twice still shows only one password dialog.
            f.chkSimpleMerge.Checked = True
            Assert.Single(asked)
            Answer(SaveTo(output), Ok)
            f.btnMerge.PerformClick()
            Assert.Equal(1, f.tlSplit.Nodes(0).GetValue(2))
        End Using
        Assert.Equal("1,2", PagesOf(output))
    End Sub

    <Fact> Public Sub CancelledPassword_LeavesFileOut_AndBadFileIsMarkedAsError()
        Dim d = NewDir()
        Dim output = Path.Combine(d, "out.pdf")
        Using f = Shown(1)
            f.ucMergeList.Add(MakePdf(d, "sec", 2, "pw"))
            f.ucMergeList.Add(MakePdf(d, "a", 1))
            ' Cancelling the password leaves sec out of the merge queue, so 1 node remains.
            Answer(Sub(p) p.DialogResult = DialogResult.Cancel)
            f.chkSimpleMerge.Checked = True
            Assert.Equal(1, f.tlSplit.Nodes.Count)
            ' A node whose column 3 path has no file behind it gets status 2, while a still
            ' merges.
            f.tlSplit.Nodes.Add("gone", "1", 0, Path.Combine(d, "gone.pdf"), "", "", "", "")
            Answer(SaveTo(output), Ok)
            f.btnMerge.PerformClick()
            Assert.Equal({1, 2}, f.tlSplit.Nodes.Select(Function(n) CInt(n.GetValue(2))))
        End Using
        Assert.Equal("1", PagesOf(output))
    End Sub

End Class

End Namespace
