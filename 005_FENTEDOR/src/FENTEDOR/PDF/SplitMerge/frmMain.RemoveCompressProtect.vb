' Handles the events of the page remover, compressor, protect and unprotect tools. A dropped file
' goes to the list of the selected navigation page. Clicking a file in the page-remover list
' renders its thumbnails into tblPages, with the pages already marked for removal checked. Each
' grid edit writes the checked page numbers back to the focused node. Passwords for the remover
' come from column 7 of the focused node or from a prompt, and a prompted one is saved back there.
' Compression first settles passwords on the form's thread, then runs clsHelper.CompressPdf for
' each node on a worker while the form's thread pumps messages until the worker ends.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.LookAndFeel
Imports DevExpress.Pdf
Imports DevExpress.Pdf.Native
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports FENTEDOR.PDF.SplitMerge.clsHelper
Imports Syncfusion.Pdf.Graphics
Imports Syncfusion.Pdf.Parsing
Imports DevExpress.XtraSplashScreen
Imports System.Security.Permissions
Imports System.Security.Policy
Imports DevExpress.XtraPdfViewer
Imports FENTEDOR.Toolbox

Namespace FENTEDOR.PDF.SplitMerge
Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Pages 0 to 5 map to the split, merge, page-remover, compress, protect and unprotect lists,
    ''' and any other page ignores the drop. A file is added only if its name ends in ".pdf", in any
    ''' case. Any exception is swallowed, such as a drop that carries no file list.
    ''' </summary>
    Private Sub frmMain_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        Try
            If Me.nfMain.SelectedPageIndex = 0 Then
                For Each fs As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                    If fs.ToLower.EndsWith(".pdf") Then ucSplitList.Add(fs)
                Next
            ElseIf Me.nfMain.SelectedPageIndex = 1 Then
                For Each fs As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                    If fs.ToLower.EndsWith(".pdf") Then ucMergeList.Add(fs)
                Next
            ElseIf Me.nfMain.SelectedPageIndex = 2 Then
                For Each fs As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                    If fs.ToLower.EndsWith(".pdf") Then ucPdfListPageRemover.Add(fs)
                Next

            ElseIf Me.nfMain.SelectedPageIndex = 3 Then
                For Each fs As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                    If fs.ToLower.EndsWith(".pdf") Then ucPdfComp.Add(fs)
                Next

            ElseIf Me.nfMain.SelectedPageIndex = 4 Then
                For Each fs As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                    If fs.ToLower.EndsWith(".pdf") Then ucPdfProtect.Add(fs)
                Next
            ElseIf Me.nfMain.SelectedPageIndex = 5 Then
                For Each fs As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
                    If fs.ToLower.EndsWith(".pdf") Then ucPdfUnprotect.Add(fs)
                Next
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BarButtonItem14_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem14.ItemClick
        ' End stops the whole application at once, so no further closing handlers run when
        ' deactivation returns Abort.
        If Me.mstLicense.Deactivate = DialogResult.Abort Then End
    End Sub

    Private Sub ucPdfListPageRemover_NodeClicked(e As DevExpress.XtraTreeList.Nodes.TreeListNode) Handles ucPdfListPageRemover.NodeClicked
        ' A Nothing node, as when focus is cleared, leaves the grid as it is.
        If Not e Is Nothing Then
            ' The old rows are cleared first so thumbnails of the previously clicked file don't
            ' stay in the grid.
            tblPages.Rows.Clear()
            dgv00.RefreshDataSource()

            'load pages
            Dim path As String = GetPath(e)

            ' The stored setting is a "|"-separated list, for example "2| 5", which becomes "2"
            ' and "5" after the split and trim below.
            Dim pagesExcludeS As String = GetSettings(e)
            Dim pagesExclude As String() = pagesExcludeS.Split("|")
            Dim pagesExcludeN As New List(Of String)(capacity:=0)
            For Each page In pagesExclude
                pagesExcludeN.Add(page.Trim)
            Next

            Try
                SplashScreenManager1.ShowWaitForm()
                Me.pdfRemover.LoadDocument(path)
                ' Viewer pages are numbered from 1. Thumbnails stay in tblPages, so the document
                ' is closed in Finally once all of them are rendered, or when rendering fails.
                For p As Integer = 1 To Me.pdfRemover.PageCount
                    ' Rendering a page raises pdfRemover_PasswordRequested if the file is
                    ' protected.
                    Dim img As Image = pdfRemover.CreateBitmap(p, 256)
                    ' The list holds strings, so the integer page number is compared in its string
                    ' form: page 2 matches "2", but an entry such as "02" never matches.
                    If pagesExcludeN.Contains(p) Then
                        ' The row columns are the page number, its thumbnail and whether the page
                        ' is marked for removal.
                        tblPages.Rows.Add(p, img, True)
                    Else
                        tblPages.Rows.Add(p, img, False)
                    End If
                Next

                dgv00.RefreshDataSource()
            Catch ex As Exception

            Finally
                If pdfRemover.IsDocumentOpened Then pdfRemover.CloseDocument()
                SplashScreenManager1.CloseWaitForm()
            End Try
        Else
        End If
    End Sub

    ''' <summary>
    ''' The exclusion list is rebuilt from every row on each edit, not just the changed one. For
    ''' example, if pages 2 and 5 are checked, column 4 of the focused node gets "2|5", the format
    ''' that the node-click handler splits.
    ''' </summary>
    Private Sub dgv01_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles dgv01.CellValueChanged
        Dim pagesExclude As New List(Of String)(capacity:=0)
        For p As Integer = 0 To tblPages.Rows.Count - 1
            If CBool(tblPages.Rows(p)(2)) = True Then pagesExclude.Add(tblPages.Rows(p)(0))
        Next

        Me.ucPdfListPageRemover.tlSplit.FocusedNode.SetValue(4, Join(pagesExclude.ToArray, "|"))
    End Sub

    Private Sub txtPageRemoveSaveTo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPageRemoveSaveTo.ButtonClick
        ' If the dialog is cancelled, the existing folder text stays as it was.
        Using dlg As New OpenFolderDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtPageRemoveSaveTo.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A non-empty password in column 7 of the focused node is used without asking.
    ''' </summary>
    Private Sub pdfRemover_PasswordRequested(sender As Object, e As PdfPasswordRequestedEventArgs) Handles pdfRemover.PasswordRequested
        If Not IsNothing(Me.ucPdfListPageRemover.tlSplit.FocusedNode.GetValue(7)) AndAlso Me.ucPdfListPageRemover.tlSplit.FocusedNode.GetValue(7).ToString <> "" Then
            Dim passwd As String = Me.ucPdfListPageRemover.tlSplit.FocusedNode.GetValue(7)
            Dim pwd As New SecureString
            ' The plain string is copied one character at a time into the SecureString that the
            ' viewer expects.
            For p As Integer = 0 To passwd.Length - 1
                pwd.AppendChar(passwd(p))
            Next
            e.Password = pwd
        Else
            ' Otherwise the user is prompted with the file name from column 0. On OK the password
            ' is cached in column 7 so later requests for the same node don't prompt again. On
            ' cancel no password is set.
            Dim inputPasswordForm As New frmPassword
            inputPasswordForm.txtFileName.Text = Me.ucPdfListPageRemover.tlSplit.FocusedNode.GetValue(0)
            If inputPasswordForm.ShowDialog = DialogResult.OK Then
                Me.ucPdfListPageRemover.tlSplit.FocusedNode.SetValue(7, inputPasswordForm.Password)
                Dim pwd As New SecureString
                For p As Integer = 0 To inputPasswordForm.Password.Length - 1
                    pwd.AppendChar(inputPasswordForm.Password(p))
                Next
                e.Password = pwd
            End If
        End If
    End Sub

    Private Sub txtCompressSaveTo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCompressSaveTo.ButtonClick
        Using dlg As New OpenFolderDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtCompressSaveTo.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnCompress_Click(sender As Object, e As EventArgs) Handles btnCompress.Click
        ' The password of each protected file is asked here, as the worker below can't show a dialog.
        For Each node As DevExpress.XtraTreeList.Nodes.TreeListNode In ucPdfComp.tlSplit.Nodes
            ListedPassword(node)
        Next

        SplashScreenManager1.ShowWaitForm()
        ' isOK is set in the Finally below, so the wait loop ends even when the worker throws.
        Dim isOK As Boolean = False
        ' The folder and quality are read here, on the form's thread, for the worker to use.
        Dim saveTo As String = txtCompressSaveTo.Text, quality = Me.txtImageQuality.Value
        ' The task is not awaited. The form's thread instead spins in the loop below until isOK
        ' turns True.
        Task.Run(Async Function()
                     Try
                         Await Task.Run(Sub()
                                                               For idx As Integer = 0 To ucPdfComp.tlSplit.Nodes.Count - 1
                                                                   Dim path As String = GetPath(ucPdfComp.tlSplit.Nodes(idx))
                                                                   ' The output keeps only the file name from column 3
                                                                   ' of the node and places it in the chosen folder.
                                                                   Dim output As String = System.IO.Path.Combine(saveTo, System.IO.Path.GetFileName(ucPdfComp.tlSplit.Nodes(idx).GetValue(3)))

                                                                   Try
                                                                       ' A failure on one file is swallowed so the
                                                                       ' remaining nodes are still compressed. The password
                                                                       ' comes from the node's "Pwd" column, which was
                                                                       ' filled before the worker started.
                                                                       FENTEDOR.PDF.SplitMerge.clsHelper.CompressPdf(path,
                                                                                output,
                                                                                quality,
                                                                              ucPdfComp.tlSplit.Nodes(idx).GetValue("Pwd"))

                                                                   Catch ex As Exception

                                                                   End Try
                                                               Next
                                                           End Sub)
                     Finally
                         isOK = True
                     End Try
                 End Function)

        ' DoEvents keeps the form painting and the wait form animating while the compression runs.
        Do While isOK = False
            Application.DoEvents()
        Loop

        ' The wait form is closed only if it is still shown.
        If SplashScreenManager1.IsSplashFormVisible Then SplashScreenManager1.CloseWaitForm()
    End Sub

    ''' <summary>
    ''' When keeppassword is True the document is left untouched.
    ''' </summary>
    Private Sub RemoveAnnotations(document As PdfLoadedDocument, keeppassword As Boolean)
        If keeppassword = False Then
            Try
                Dim annotations As PdfLoadedAnnotationCollection = Nothing
                For p As Integer = 0 To document.Pages.Count - 1
                    annotations = document.Pages(p).Annotations
                    Dim count As Integer = annotations.Count
                    ' Removing from the last index down keeps the indexes not yet visited valid
                    ' after each RemoveAt.
                    For i As Integer = count - 1 To 0 Step -1
                        annotations.RemoveAt(i)
                    Next
                Next
            Catch ex As Exception
                ' The first failure ends the loop over all pages, so later pages keep their
                ' annotations, and only the message goes to debug output.
                Debug.WriteLine(ex.Message)
            End Try
        End If
    End Sub
    Private Sub RemoveFormFields(document As PdfLoadedDocument, keeppassword As Boolean)
        If keeppassword = False Then
            ' A document without a form has no fields to remove.
            If Not document.Form Is Nothing Then
                Try
                    Dim fieldCount As Integer = document.Form.Fields.Count
                    ' Fields are removed from the end so the indexes not yet visited don't shift.
                    ' A Nothing entry is skipped.
                    For f As Integer = fieldCount - 1 To 0 Step -1
                        Dim field As Syncfusion.Pdf.Interactive.PdfField = document.Form.Fields(f)
                        If Not field Is Nothing Then
                            document.Form.Fields.Remove(field)
                        End If
                    Next
                Catch ex As Exception
                    Debug.WriteLine(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub chkCompressImage_CheckedChanged(sender As Object, e As EventArgs) Handles chkCompressImage.CheckedChanged
        ' The quality editor can be changed only while image compression is checked.
        Me.txtImageQuality.Enabled = Me.chkCompressImage.Checked
    End Sub

    Private Sub txtProtectSaveTo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtProtectSaveTo.ButtonClick
        Using dlg As New OpenFolderDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtProtectSaveTo.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    Private Sub txtUprotectSaveTo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtUprotectSaveTo.ButtonClick
        Using dlg As New OpenFolderDialog
            If dlg.ShowDialog(Me) = DialogResult.OK Then
                txtUprotectSaveTo.Text = dlg.SelectedPath
            End If
        End Using
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only on an explicit dispose, not when disposing
            ' is False.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base form is disposed in Finally, so it is still released if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
End Namespace
