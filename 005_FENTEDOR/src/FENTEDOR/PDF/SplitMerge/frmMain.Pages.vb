Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList.Nodes
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports Syncfusion.Pdf.Parsing

Namespace FENTEDOR.PDF.SplitMerge
Partial Public Class frmMain

    ''' <summary>
    ''' Page removal: each file saved into txtPageRemoveSaveTo without the pages of column 4 (page
    ''' numbers joined by "|"), as name.pdf, or with "--- JPG ---" as one name_page.jpg per page
    ''' left. Column 2 gets 1 on success and 2 on error, and the other files go on.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        For i As Integer = 0 To ucPdfListPageRemover.tlSplit.Nodes.Count - 1
            Dim node As TreeListNode = ucPdfListPageRemover.tlSplit.Nodes(i)
            Try
                Dim excluded As List(Of String) = GetSettings(node).Split("|").Select(Function(p) p.Trim).ToList
                Dim kept As New List(Of Integer)
                Dim output As String = System.IO.Path.Combine(txtPageRemoveSaveTo.Text, GetBaseName(node))
                Using src As PdfDocument = OpenListed(node, PdfDocumentOpenMode.Import), doc As New PdfDocument
                    For p As Integer = 1 To src.PageCount
                        If Not excluded.Contains(CStr(p)) Then
                            doc.AddPage(src.Pages(p - 1))
                            kept.Add(p)
                        End If
                    Next
                    If txtRemoveFormat.SelectedIndex = 1 Then
                        ' The pages left are drawn through the viewer from a scratch copy.
                        Dim tmp As String = System.IO.Path.GetTempFileName
                        doc.Save(tmp)
                        pdfRemover.LoadDocument(tmp)
                        For p As Integer = 1 To pdfRemover.PageCount
                            pdfRemover.CreateBitmap(p, 1024).Save(output & "_" & kept(p - 1) & ".jpg", Imaging.ImageFormat.Jpeg)
                        Next
                        pdfRemover.CloseDocument()
                        System.IO.File.Delete(tmp)
                    Else
                        doc.Save(output & ".pdf")
                    End If
                End Using
                node.SetValue(2, 1) 'Success
            Catch ex As Exception
                node.SetValue(2, 2) 'Error
            End Try
            ProgressBarControl3.Position = CInt((i + 1) / ucPdfListPageRemover.tlSplit.Nodes.Count * 100)
        Next
    End Sub

    Private Sub btnProtect_Click(sender As Object, e As EventArgs) Handles btnProtect.Click
        SaveListed(ucPdfProtect, txtProtectSaveTo.Text, ProgressBarControl5, True)
    End Sub

    Private Sub btnUnprotect_Click(sender As Object, e As EventArgs) Handles btnUnprotect.Click
        SaveListed(ucPdfUnprotect, txtUprotectSaveTo.Text, ProgressBarControl6, False)
    End Sub

    ''' <summary>
    ''' Saves each file of the list into folder under its own name: with keeppassword the owner and
    ''' user passwords and the permissions of the protect page, without it no security and no
    ''' annotations or form fields. Column 2 gets 1 on success and 2 on error, and the other files go on.
    ''' </summary>
    Private Sub SaveListed(list As ucPdfList, folder As String, progress As ProgressBarControl, keeppassword As Boolean)
        For i As Integer = 0 To list.tlSplit.Nodes.Count - 1
            Dim node As TreeListNode = list.tlSplit.Nodes(i)
            Try
                Using doc As PdfDocument = OpenEditable(node)
                    Dim loaded As New PdfLoadedDocument(doc)
                    RemoveAnnotations(loaded, keeppassword)
                    RemoveFormFields(loaded, keeppassword)
                    If keeppassword Then
                        With doc.SecuritySettings
                            ' An empty box leaves that password unset.
                            If txtOwnerPass.Text <> "" Then .OwnerPassword = txtOwnerPass.Text
                            If txtUserPass.Text <> "" Then .UserPassword = txtUserPass.Text
                            .PermitPrint = chkPrint.Checked
                            .PermitExtractContent = chkCopy.Checked
                            .PermitAnnotations = chkEditAnn.Checked
                            .PermitModifyDocument = chkEditContent.Checked
                            .PermitFormsFill = chkFillFields.Checked
                            .PermitAssembleDocument = chkAssemble.Checked
                        End With
                    Else
                        doc.SecurityHandler.SetEncryptionToNoneAndResetPasswords()
                    End If
                    doc.Save(System.IO.Path.Combine(folder, System.IO.Path.GetFileName(GetPath(node))))
                End Using
                node.SetValue(2, 1) 'Success
            Catch ex As Exception
                node.SetValue(2, 2) 'Error
            End Try
            progress.Position = CInt((i + 1) / list.tlSplit.Nodes.Count * 100)
        Next
    End Sub

    ''' <summary>
    ''' Opens the node's file with the password of ListedPassword. A wrong or missing password throws.
    ''' </summary>
    Private Function OpenListed(node As TreeListNode, mode As PdfDocumentOpenMode) As PdfDocument
        Return PdfReader.Open(GetPath(node), ListedPassword(node), mode)
    End Function

    ''' <summary>
    ''' The password of column 7. A protected file with none there asks for it once with frmPassword
    ''' and keeps the answer.
    ''' </summary>
    Private Function ListedPassword(node As TreeListNode) As String
        Dim password As String = CStr(node.GetValue(7))
        If password = "" AndAlso PdfClass.IsPasswordProtected(GetPath(node)) Then
            Dim frmP As New frmPassword
            frmP.txtFileName.Text = GetBaseName(node)
            If frmP.ShowDialog = DialogResult.OK Then
                node.SetValue(7, frmP.Password)
                password = frmP.Password
            End If
        End If
        Return password
    End Function

    ''' <summary>Opens the node's file to be changed and saved, with the password of ListedPassword.</summary>
    Private Function OpenEditable(node As TreeListNode) As PdfDocument
        Return clsHelper.OpenEditable(GetPath(node), ListedPassword(node))
    End Function

    ''' <summary>Keeps clsHelper's compress options in step with the compress page's check boxes.</summary>
    Private Sub CompressOptions_CheckedChanged(sender As Object, e As EventArgs) Handles chkCompressImage.CheckedChanged,
        chkOptimizeContents.CheckedChanged, chkOptimizeFonts.CheckedChanged, chkRemoveMetaData.CheckedChanged
        clsHelper.CompressImages = chkCompressImage.Checked
        clsHelper.OptimizeContents = chkOptimizeContents.Checked
        clsHelper.OptimizeFonts = chkOptimizeFonts.Checked
        clsHelper.RemoveMetaData = chkRemoveMetaData.Checked
    End Sub

End Class
End Namespace
