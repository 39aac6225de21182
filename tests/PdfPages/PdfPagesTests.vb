Imports System.Drawing.Imaging
Imports System.IO
Imports FENTEDOR.PDF.SplitMerge
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Tests.PdfProgram.Pdfs

Namespace PdfPages

''' <summary>Pages 2 to 5 of frmMain: page removal, compress, protect and unprotect (PDFs from PdfProgram's helpers).</summary>
Public Class PdfPagesTests

    ''' <summary>
    ''' Adds each path through the list control's Add, then returns every node of its tree and not
    ''' only the new ones. Index 0 is therefore the first file given only when the list starts
    ''' empty, as it does on each fresh form here.
    ''' </summary>
    Private Shared Function Listed(list As ucPdfList, ParamArray files As String()) As DevExpress.XtraTreeList.Nodes.TreeListNode()
        For Each f In files
            list.Add(f)
        Next
        Return list.tlSplit.Nodes.ToArray()
    End Function

    ''' <summary>A 2-page PDF as MakePdf makes it, with a link on page 1 and the passwords given.</summary>
    Private Shared Function Linked(dir As String, name As String, user As String, owner As String) As String
        ' The file is made without a password, so it opens in Modify mode. The link gives page 1
        ' one annotation, which later checks count to tell whether links survive. With user "" and
        ' an owner password, the file opens without a password but still carries an owner
        ' password.
        Dim file = MakePdf(dir, name, 2)
        Using doc = PdfReader.Open(file, PdfDocumentOpenMode.Modify)
            doc.Pages(0).AddWebLink(New PdfRectangle(New XRect(0, 0, 50, 50)), "http://example.org")
            doc.SecuritySettings.UserPassword = user
            doc.SecuritySettings.OwnerPassword = owner
            doc.Save(file)
        End Using
        Return file
    End Function

    <Fact> Public Sub Remove_CheckedPages2And4_LeavesPages135()
        Dim d = NewDir(), out = NewDir()
        Using f = Shown(2)
            ' Focusing the node and clicking the tree loads one tblPages row per page. For this
            ' 5-page file that is 5 rows.
            Dim node = Listed(f.ucPdfListPageRemover, MakePdf(d, "a", 5))(0)
            f.ucPdfListPageRemover.tlSplit.FocusedNode = node
            Click(f.ucPdfListPageRemover.tlSplit)
            Assert.Equal(5, f.tblPages.Rows.Count)
            ' Rows are 0-based, so rows 1 and 3 are pages 2 and 4. The node keeps the checked
            ' pages in column 4 as "2|4".
            f.dgv01.SetRowCellValue(1, f.colSelect, True)
            f.dgv01.SetRowCellValue(3, f.colSelect, True)
            Assert.Equal("2|4", node.GetValue(4))
            f.txtPageRemoveSaveTo.Text = out
            Click(f.btnRemove)
            ' PagesOf reads page numbers back from page widths. "1,3,5" means pages 2 and 4 were
            ' dropped from the 5.
            Assert.Equal("1,3,5", PagesOf(Path.Combine(out, "a.pdf")))
            ' Column 2 of a node is its status. Elsewhere 1 follows a success and 2 a failed file.
            Assert.Equal(1, node.GetValue(2))
            ' The same file clicked again shows the pages it excludes.
            Click(f.ucPdfListPageRemover.tlSplit)
            ' Column 2 of each page row is its select flag. Clicking again rebuilds the rows from
            ' column 4, so rows 1 and 3 come back checked.
            Assert.Equal({False, True, False, True, False}, f.tblPages.Rows.Cast(Of DataRow)().Select(Function(r) CBool(r(2))))
        End Using
    End Sub

    <Fact> Public Sub Remove_AsJpg_WritesOneImagePerPageLeft()
        Dim d = NewDir(), out = NewDir()
        Using f = Shown(2)
            ' Setting column 4 directly excludes page 2 without loading the page table first.
            Listed(f.ucPdfListPageRemover, MakePdf(d, "a", 3))(0).SetValue(4, "2")
            f.txtRemoveFormat.SelectedIndex = 1
            f.txtPageRemoveSaveTo.Text = out
            Click(f.btnRemove)
            ' Images are named by their original page numbers: with page 2 of 3 gone, that is a_1
            ' and a_3, not a_1 and a_2. Sorting is needed because GetFiles gives no set order.
            Assert.Equal({"a_1.jpg", "a_3.jpg"}, Directory.GetFiles(out).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        End Using
    End Sub

    <Fact> Public Sub Compress_RecompressesImages_IntoASmallerValidPdf()
        Dim d = NewDir(), out = NewDir()
        Dim input = Path.Combine(d, "img.pdf"), png = Path.Combine(d, "img.png")
        ' A noisy gradient deflates badly and shrinks as JPEG.
        Dim rnd As New Random(1)
        Using bmp As New Bitmap(300, 300)
            For y = 0 To 299
                For x = 0 To 299
                    ' The fixed seed makes the image the same on every run. Channels stay in
                    ' range: at x = 299 red is 149 plus at most 39, which is 188.
                    bmp.SetPixel(x, y, Color.FromArgb(x \ 2 + rnd.Next(40), y \ 2 + rnd.Next(40), 120))
                Next
            Next
            bmp.Save(png, ImageFormat.Png)
        End Using
        Using doc As New PdfDocument
            ' The title is set here so that the check below can see metadata dropped: the output's
            ' title reads "".
            doc.Info.Title = "meta"
            Using g = XGraphics.FromPdfPage(doc.AddPage()), img = XImage.FromFile(png)
                g.DrawImage(img, 0, 0, 300, 300)
            End Using
            doc.Save(input)
        End Using
        Using f = Shown(3)
            Listed(f.ucPdfComp, input)
            f.txtCompressSaveTo.Text = out
            f.txtImageQuality.Value = 40
            Click(f.btnCompress)
        End Using
        Dim output = Path.Combine(out, "img.pdf")
        Assert.True(New FileInfo(output).Length < New FileInfo(input).Length)
        Using doc = PdfReader.Open(output, PdfDocumentOpenMode.Import)
            Assert.Equal(1, doc.PageCount)
            Assert.Equal("", doc.Info.Title)
        End Using
    End Sub

    ''' <summary>The input is given its user password only, as for protect below.</summary>
    <Fact> Public Sub Compress_AsksAProtectedFilesPasswordOnce_AndClearEmptiesItsList()
        Dim d = NewDir(), out = NewDir()
        Using f = Shown(3)
            ' The second file, on the protect list, lets the check below show that clearing
            ' empties only the compress list.
            Listed(f.ucPdfComp, Linked(d, "sec", "u0", "o0"))
            Listed(f.ucPdfProtect, MakePdf(d, "other", 1))
            ' A single answer is queued. Assert.Single then proves the password was asked once for
            ' the whole run, not once per step.
            Dim asked = Answer(Pwd("u0"))
            f.txtCompressSaveTo.Text = out
            Click(f.btnCompress)
            Assert.Single(asked)
            Click(f.SimpleButton2)
            Assert.False(f.IsDisposed)
            Assert.Equal({0, 1}, {f.ucPdfComp.tlSplit.Nodes.Count, f.ucPdfProtect.tlSplit.Nodes.Count})
        End Using
        ' The output still needs "u0", so compressing keeps the input's user password.
        Assert.Equal("1,2", PagesOf(Path.Combine(out, "sec.pdf"), "u0"))
    End Sub

    ''' <summary>The input is given its user password only: PDFsharp can't open it for change.</summary>
    <Fact> Public Sub Protect_SavesWithThePasswordsAsLabelled_AndPermissions()
        Dim d = NewDir(), out = NewDir()
        Using f = Shown(4)
            Dim node = Listed(f.ucPdfProtect, Linked(d, "a", "u0", "o0"))(0)
            ' Column 7 holds the input's password. Filling it here means no password dialog is
            ' shown.
            node.SetValue(7, "u0")
            f.txtProtectSaveTo.Text = out
            ' Finds each text box by its layout label. Single throws if no item, or more than one,
            ' carries that text.
            Dim box = Function(label As String) f.LayoutControlGroup20.Items.OfType(Of DevExpress.XtraLayout.LayoutControlItem)().Single(Function(i) i.Text = label).Control
            box("Owner &Password :").Text = "own"
            box("User Pass&word :").Text = "usr"
            f.chkPrint.Checked = True
            f.chkCopy.Checked = False
            Click(f.btnProtect)
            Assert.Equal(1, node.GetValue(2))
            Click(f.SimpleButton6)
            Assert.Equal(0, f.ucPdfProtect.tlSplit.Nodes.Count)
        End Using
        Dim output = Path.Combine(out, "a.pdf")
        ' The output can't be opened without a password. "usr" opens it to read, and "own" opens
        ' it in Modify mode with the permissions chosen and the link kept.
        Assert.ThrowsAny(Of Exception)(Sub() PdfReader.Open(output, PdfDocumentOpenMode.Import))
        Assert.Equal("1,2", PagesOf(output, "usr"))
        Using doc = PdfReader.Open(output, "own", PdfDocumentOpenMode.Modify)
            Assert.True(doc.SecuritySettings.PermitPrint)
            Assert.False(doc.SecuritySettings.PermitExtractContent)
            Assert.Equal(1, doc.Pages(0).Annotations.Count)
        End Using
    End Sub

    ''' <summary>
    ''' "good" is asked for and given its user password, "owner" has an owner password only and opens
    ''' without one: both are saved open and without their link.
    ''' </summary>
    <Fact> Public Sub Unprotect_AsksOnceForAMissingPassword_AndAWrongOneFailsOnlyItsFile()
        Dim d = NewDir(), out = NewDir()
        Using f = Shown(5)
            Dim nodes = Listed(f.ucPdfUnprotect, MakePdf(d, "bad", 1, "pw"), Linked(d, "good", "pw", "own"), Linked(d, "owner", "", "own"), MakePdf(d, "plain", 1))
            ' "bad" has user password "pw", but its node is given the wrong one. Its failure must
            ' not stop the other three files.
            nodes(0).SetValue(7, "wrong")
            Dim asked = Answer(Pwd("pw"))
            f.txtUprotectSaveTo.Text = out
            Click(f.btnUnprotect)
            Assert.Equal(1, asked.Count)
            ' Statuses in list order: bad failed (2), good, owner and plain done (1).
            Assert.Equal({2, 1, 1, 1}, nodes.Select(Function(n) CInt(n.GetValue(2))))
            ' The password typed in the dialog is stored back on good's node.
            Assert.Equal("pw", nodes(1).GetValue(7))
        End Using
        Assert.False(File.Exists(Path.Combine(out, "bad.pdf")))
        For Each name In {"good", "owner"}
            Using doc = PdfReader.Open(Path.Combine(out, name & ".pdf"), PdfDocumentOpenMode.Modify)
                Assert.Equal("1,2", PagesOf(Path.Combine(out, name & ".pdf")))
                ' Both outputs open in Modify mode without a password, and neither keeps the link
                ' annotation.
                Assert.Equal(0, doc.Pages(0).Annotations.Count)
            End Using
        Next
    End Sub

End Class

End Namespace
