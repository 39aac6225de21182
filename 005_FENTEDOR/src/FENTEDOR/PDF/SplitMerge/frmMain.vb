' Main window of a PDF tool set whose navigation frame holds six tool pages, and most of its code
' serves the split page. Selecting a node in the split list restores that node's stored split mode
' into the check boxes, spin edits and range list. Every later edit of those controls is encoded
' back by SetSettings into the node's settings column as a pipe-separated string. The shared
' _Loading flag turns that write-back off while controls are being filled from a node. At load, a
' list file left in the user's application data folder picks the page to open and the files to add
' to it, and is then deleted.
Imports DevExpress.Utils
Imports DevExpress.Utils.Frames
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraEditors

Imports FENTEDOR.Toolbox
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Nodes
Imports System.IO
Imports IntelliLock.Licensing
Imports PdfSharp
Imports PdfSharp.Pdf
Imports DevExpress.Pdf
Imports System.Security
Imports PdfSharp.Pdf.Security

Imports System.Management
Imports System.Windows.Forms
Imports DevExpress.DataProcessing.InMemoryDataProcessor

Namespace FENTEDOR.PDF.SplitMerge
Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' List file read at load: its first line is the tool page index 0 to 5, and each further
    ''' non-blank line is handed to that page's list Add method.
    ''' </summary>
    Dim _currentPath As String = String.Concat(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), System.IO.Path.DirectorySeparatorChar, "CloseList.fn")
    ''' <summary>
    ''' While True, every mode and value change handler returns before SetSettings, so filling
    ''' controls from a node does not overwrite the node.
    ''' </summary>
    Public _Loading As Boolean = False

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' The Edition file in the application folder must hold text that CInt can convert,
        ' otherwise construction throws.
        LicenseCodes.CurrentSoftwareEdition = CInt(FileIO.FileSystem.ReadAllText(System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Edition")))
        ' Add any initialization after the InitializeComponent() call.
        LicenseCodes.SoftwareIcon = My.Resources.LogoResources.Icon
        Me.Icon = LicenseCodes.SoftwareIcon
        ' mstLicense.Checked runs whenever LicenseChecker raises OnCheckedOK.
        AddHandler LicenseChecker.OnCheckedOK, AddressOf mstLicense.Checked
    End Sub
    Private Sub txtName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtName.ButtonClick
        Try
            ' Resets the name box to the focused file's base name from column 0; any exception is
            ' swallowed.
            If ucSplitList.tlSplit.FocusedNode Is Nothing = False Then txtName.Text = GetBaseName(ucSplitList.tlSplit.FocusedNode)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Accessors for the split list node columns: 0 base name, 3 source path, 4 settings string, 5
    ''' new name, 6 output format. Elsewhere in this form, columns 1 and 2 are reset by SetSettings
    ''' and column 7 holds the remembered password. Each accessor returns the cell's ToString, so a
    ''' cell holding Nothing raises a NullReferenceException.
    ''' </summary>
    Public Function GetBaseName(node As TreeListNode) As String
        Return node.GetValue(0).ToString
    End Function
    Public Function GetPath(node As TreeListNode) As String
        Return node.GetValue(3).ToString
    End Function
    Public Function GetSettings(node As TreeListNode) As String
        Return node.GetValue(4).ToString
    End Function
    Public Function GetNewName(node As TreeListNode) As String
        Return node.GetValue(5).ToString
    End Function
    Public Function GetFormat(node As TreeListNode) As String
        Return node.GetValue(6).ToString
    End Function

    ''' <summary>
    ''' Each mode check box and value box rebuilds the focused node's setting through SetSettings,
    ''' except during a restore.
    ''' </summary>
    Private Sub chkSinglePagePDF_CheckedChanged(sender As Object, e As EventArgs) Handles chkSinglePagePDF.CheckedChanged
        If _Loading = True Then Return

        SetSettings()
    End Sub
    ''' <summary>
    ''' Enables the inputs of the checked mode and resets those of the others, then encodes the
    ''' mode. The encodings are "0" for chkSinglePagePDF, "1|n" for chkEveyPage with txtPages, "2|n"
    ''' for chkNoFiles with txtFiles, "3|r1|r2..." for custom ranges, and "" for chkNotSet. For
    ''' example, chkEveyPage with 5 gives "1|5", and custom ranges "1-3" and "6" give "3|1-3|6".
    ''' </summary>
    Public Sub SetSettings()
        If ucSplitList.tlSplit.FocusedNode Is Nothing Then Return

        txtPages.Enabled = chkEveyPage.Checked
        txtFiles.Enabled = chkNoFiles.Checked
        txtRange.Enabled = chkCustom.Checked
        lstPagesSplit.Enabled = chkCustom.Checked
        btnRemoveRange.Enabled = chkCustom.Checked
        btnClearRanges.Enabled = chkCustom.Checked

        ' Disabled inputs fall back to 1 page and 2 files, so a mode enabled later starts from
        ' those values; outside custom mode the range list is emptied. Setting these texts may
        ' raise the edit handlers and re-enter SetSettings when _Loading is False.
        If txtPages.Enabled = False Then txtPages.Text = 1

        If txtFiles.Enabled = False Then txtFiles.Text = 2

        If lstPagesSplit.Enabled = False Then lstPagesSplit.Items.Clear()


        ' The current value is read first so that the node is only rewritten when the encoding
        ' actually changes.
        Dim cSetting As String = ucSplitList.tlSplit.FocusedNode.GetValue(4).ToString
        Dim newSetting As String = ""
        If Not IsNothing(ucSplitList.tlSplit.FocusedNode) Then


            If chkSinglePagePDF.Checked = True Then
                newSetting = "0"
            ElseIf chkEveyPage.Checked = True Then
                newSetting = "1" & "|" & txtPages.Text
            ElseIf chkNoFiles.Checked = True Then
                newSetting = "2" & "|" & txtFiles.Text
            ElseIf chkNotSet.Checked = True Then
                ' Not-set mode clears the node here and leaves newSetting empty, so the empty
                ' branch below writes the same cleared values again.
                ucSplitList.tlSplit.FocusedNode.SetValue(4, "")
                ucSplitList.tlSplit.FocusedNode.SetValue(1, False)
                ucSplitList.tlSplit.FocusedNode.SetValue(2, 0)
            Else
                ' Custom mode with no ranges yields just "3", which is non-empty and is stored.
                Dim cSetPages As String = "3"
                For iT As Integer = 0 To lstPagesSplit.ItemCount - 1
                    cSetPages = cSetPages & "|" & lstPagesSplit.Items.Item(iT)
                Next
                newSetting = cSetPages
            End If
            ' A changed, non-empty setting is stored with column 1 set True and column 2 reset to
            ' 0; an identical setting leaves the node untouched.
            If newSetting <> cSetting AndAlso newSetting <> "" Then

                ucSplitList.tlSplit.FocusedNode.SetValue(4, newSetting)
                ucSplitList.tlSplit.FocusedNode.SetValue(1, True)
                ucSplitList.tlSplit.FocusedNode.SetValue(2, 0)
            ElseIf newSetting = "" Then
                ucSplitList.tlSplit.FocusedNode.SetValue(4, "")
                ucSplitList.tlSplit.FocusedNode.SetValue(1, False)
                ucSplitList.tlSplit.FocusedNode.SetValue(2, 0)
            End If
        End If
    End Sub
    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Icon = My.Resources.LogoResources.Icon
        nfMain.SelectedPageIndex = 0

        ' The first line is compared as a number, so "1" selects page 1 and its list. A value
        ' outside 0 to 5 adds nothing and leaves page 0 selected, but the file is still deleted.
        If FileIO.FileSystem.FileExists(_currentPath) = True Then
            Dim AllLines As String() = System.IO.File.ReadAllLines(_currentPath)
            If AllLines(0) = 0 Then
                For iT As Integer = 1 To AllLines.Length - 1
                    If AllLines(iT).Trim <> "" Then
                        ucSplitList.Add(AllLines(iT))
                    End If
                Next
                nfMain.SelectedPageIndex = 0
            ElseIf AllLines(0) = 1 Then
                For iT As Integer = 1 To AllLines.Length - 1
                    If AllLines(iT).Trim <> "" Then
                        ucMergeList.Add(AllLines(iT))
                    End If
                Next
                nfMain.SelectedPageIndex = 1
            ElseIf AllLines(0) = 2 Then
                For iT As Integer = 1 To AllLines.Length - 1
                    If AllLines(iT).Trim <> "" Then
                        ucPdfListPageRemover.Add(AllLines(iT))
                    End If
                Next
                nfMain.SelectedPageIndex = 2
            ElseIf AllLines(0) = 3 Then
                For iT As Integer = 1 To AllLines.Length - 1
                    If AllLines(iT).Trim <> "" Then
                        ucPdfComp.Add(AllLines(iT))
                    End If
                Next
                nfMain.SelectedPageIndex = 3
            ElseIf AllLines(0) = 4 Then
                For iT As Integer = 1 To AllLines.Length - 1
                    If AllLines(iT).Trim <> "" Then
                        ucPdfProtect.Add(AllLines(iT))
                    End If
                Next
                nfMain.SelectedPageIndex = 4
            ElseIf AllLines(0) = 5 Then
                For iT As Integer = 1 To AllLines.Length - 1
                    If AllLines(iT).Trim <> "" Then
                        ucPdfUnprotect.Add(AllLines(iT))
                    End If
                Next
                nfMain.SelectedPageIndex = 5
            End If
            Try
                ' Once deleted, the list is restored only this once; a failed delete is ignored.
                FileIO.FileSystem.DeleteFile(_currentPath, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            Catch ex As Exception

            End Try

        End If


    End Sub
    Public Sub SkinChanged()
        ' Persists My.Settings to storage.
        My.Settings.Save()
    End Sub

    Private Sub ChkEveyPage_CheckedChanged(sender As Object, e As EventArgs) Handles chkEveyPage.CheckedChanged
        If _Loading = True Then Return

        SetSettings()
    End Sub

    Private Sub TxtPages_EditValueChanged(sender As Object, e As EventArgs) Handles txtPages.EditValueChanged
        If _Loading = True Then Return

        SetSettings()

    End Sub

    Private Sub ChkNoFiles_CheckedChanged(sender As Object, e As EventArgs) Handles chkNoFiles.CheckedChanged
        If _Loading = True Then Return

        SetSettings()
    End Sub

    Private Sub TxtFiles_EditValueChanged(sender As Object, e As EventArgs) Handles txtFiles.EditValueChanged
        If _Loading = True Then Return

        SetSettings()

    End Sub

    Private Sub ChkCustom_CheckedChanged(sender As Object, e As EventArgs) Handles chkCustom.CheckedChanged
        If _Loading = True Then Return

        SetSettings()
    End Sub

    ''' <summary>
    ''' Button 0 adds the typed range, accepting it only when it is non-blank, not already listed,
    ''' and made of digits, hyphens and commas. Any other button, or a rejected range, opens
    ''' frmRangeStyle as a modal dialog instead.
    ''' </summary>
    Private Sub TxtRange_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtRange.ButtonClick
        If _Loading = True Then Return

        If e.Button.Index = 0 Then 'add
            If txtRange.Text.Trim <> "" AndAlso lstPagesSplit.Items.Contains(txtRange.Text) = False AndAlso IsAlphabetUsed(txtRange.Text) = False Then
                ' Adding a range clears the box and re-encodes the setting, e.g. "3|1-3" becomes
                ' "3|1-3|5,7" after adding "5,7".
                lstPagesSplit.Items.Add(txtRange.Text)
                txtRange.Text = ""
                SetSettings()
            Else
                Dim frmR As New frmRangeStyle

                frmR.ShowDialog()
            End If
        Else
            Dim frmR As New frmRangeStyle

            frmR.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Returns True at the first character that is not a digit, hyphen or comma: "1-3,5" gives
    ''' False, "1a" gives True, and an empty string gives False.
    ''' </summary>
    Public Function IsAlphabetUsed(range As String) As Boolean
        For iT As Integer = 0 To range.Length - 1
            If IsNumeric(range(iT)) = False Then
                If range(iT) <> "-" AndAlso range(iT) <> "," Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function
    Private Sub BtnClearRanges_Click(sender As Object, e As EventArgs) Handles btnClearRanges.Click
        Try
            If lstPagesSplit.Items.Count = 0 Then Return

            If XtraMessageBox.Show("Do you want to clear all ranges?", "Clear Ranges", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                lstPagesSplit.Items.Clear()
            End If
            ' SetSettings runs even when the user answers No; the setting then comes out unchanged
            ' and is not rewritten.
            If _Loading = True Then Return

            SetSettings()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnRemoveRange_Click(sender As Object, e As EventArgs) Handles btnRemoveRange.Click
        Try
            If lstPagesSplit.Items.Count = 0 Then Return

            If XtraMessageBox.Show("Do you want to remove selected range?", "Remove Range", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' With no selected item, RemoveAt raises an exception that the empty Catch
                ' absorbs, so nothing is removed or re-encoded.
                lstPagesSplit.Items.RemoveAt(lstPagesSplit.SelectedIndex)
            End If
            If _Loading = True Then Return

            SetSettings()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChkNotSet_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotSet.CheckedChanged
        If _Loading = True Then Return

        SetSettings()
    End Sub

    ''' <summary>
    ''' Supplies the password for the file open in the viewer. A password already remembered in
    ''' column 7 of the focused node is used at once; otherwise frmPassword asks, showing the column
    ''' 0 name, and an OK answer is stored in column 7 for later opens. The text is copied into a
    ''' SecureString one character at a time, and a cancelled dialog sets no password.
    ''' </summary>
    Private Sub PdfSplitView_PasswordRequested(sender As Object, e As PdfPasswordRequestedEventArgs) Handles pdfSplitView.PasswordRequested
        If IsNothing(ucSplitList.tlSplit.FocusedNode.GetValue(7)) = False AndAlso ucSplitList.tlSplit.FocusedNode.GetValue(7).ToString <> "" Then
            Dim cPassword As String = ucSplitList.tlSplit.FocusedNode.GetValue(7)
            Dim iPassWord As New System.Security.SecureString
            For iT As Integer = 0 To cPassword.Length - 1
                iPassWord.AppendChar(cPassword(iT))
            Next
            e.Password = iPassWord
        Else
            Dim frmP As New frmPassword
            frmP.txtFileName.Text = ucSplitList.tlSplit.FocusedNode.GetValue(0)
            If frmP.ShowDialog = Windows.Forms.DialogResult.OK Then
                ucSplitList.tlSplit.FocusedNode.SetValue(7, frmP.Password)
                Dim iPassWord As New System.Security.SecureString
                For iT As Integer = 0 To frmP.Password.Length - 1
                    iPassWord.AppendChar(frmP.Password(iT))
                Next
                e.Password = iPassWord
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setting the check boxes and spin edits below raises their change handlers, which write back
    ''' to the node through SetSettings unless _Loading is True, so the restore below runs with
    ''' _Loading True; SetSettings then enables the fields of the restored mode and finds the node's
    ''' setting unchanged.
    ''' </summary>
    Private Sub UcSplitList_NodeChanged(e As TreeListNode) Handles ucSplitList.NodeChanged
        ' With no node, the four mode boxes are unchecked and the value boxes emptied, while
        ' chkNotSet, txtFormat and the range list keep their state.
        If IsNothing(e) = True Then
            chkCustom.Checked = False
            chkEveyPage.Checked = False
            chkNoFiles.Checked = False
            chkSinglePagePDF.Checked = False
            txtFiles.Text = 0
            txtName.Text = ""
            txtPages.Text = 0
            txtRange.Text = ""
        Else
            ' The output name prefers the renamed value in column 5 and falls back to the base
            ' name in column 0.
            If GetNewName(e) <> "" Then
                txtName.Text = GetNewName(e)
            Else
                txtName.Text = GetBaseName(e)
            End If

            If GetFormat(e) <> "" Then
                txtFormat.Text = GetFormat(e)
            Else
                ' With no stored format the first entry is chosen. Because _Loading is still False
                ' here, TxtFormat_SelectedIndexChanged may write that entry's text into column 6
                ' of the focused node.
                txtFormat.SelectedIndex = 0
            End If

            If pdfSplitView.IsDocumentOpened = True Then pdfSplitView.CloseDocument()

            _Loading = True
            ' Only a node with a stored setting is loaded into the viewer here; an unset node is
            ' loaded when clicked.
            If GetSettings(e) <> "" Then
                If pdfSplitView.IsDocumentOpened = True Then pdfSplitView.CloseDocument()
                pdfSplitView.LoadDocument(GetPath(e))

                Dim cSetting() As String = GetSettings(e).Split("|")
                ' The first field picks the mode: "0", "1" and "2" restore the matching check box
                ' and count, and any other value is treated as custom. For example, "3|1-3|6"
                ' lists "1-3" and "6", skipping blank fields.
                If cSetting(0).Trim = 0 Then
                    chkSinglePagePDF.Checked = True
                    lstPagesSplit.Items.Clear()
                ElseIf cSetting(0) = 1 Then
                    chkEveyPage.Checked = True
                    txtPages.Text = cSetting(1).Trim
                    lstPagesSplit.Items.Clear()
                ElseIf cSetting(0) = 2 Then
                    chkNoFiles.Checked = True
                    txtFiles.Text = cSetting(1).Trim
                    lstPagesSplit.Items.Clear()
                Else
                    chkCustom.Checked = True
                    lstPagesSplit.Items.Clear()
                    For iT As Integer = 1 To cSetting.Length - 1
                        If cSetting(iT).Trim <> "" Then
                            lstPagesSplit.Items.Add(cSetting(iT).Trim)
                        End If
                    Next

                End If
            Else
                chkNotSet.Checked = True
            End If
            ' For a not-set node, the closing SetSettings still rewrites the cleared values into
            ' columns 4, 1 and 2.
            _Loading = False
            SetSettings()
        End If
    End Sub
    ''' <summary>
    ''' Opens the clicked file in the viewer only when no document is open. If loading leaves the
    ''' viewer empty, the user is told and column 7 is cleared, so the next attempt asks for the
    ''' password again; load exceptions are swallowed.
    ''' </summary>
    Private Sub UcSplitList_NodeClicked(e As TreeListNode) Handles ucSplitList.NodeClicked
        If e Is Nothing = False Then
            If pdfSplitView.IsDocumentOpened = False Then
                Try
                    pdfSplitView.LoadDocument(GetPath(e))
                    If pdfSplitView.IsDocumentOpened = False Then
                        XtraMessageBox.Show("File is encrypted, the username and password are not set. Cannot edit.")
                        e.SetValue(7, "")

                    End If
                Catch ex As Exception

                End Try

            End If

        End If
    End Sub
    ''' <summary>
    ''' Stores the chosen format text in column 6 of the focused node, skipped during a restore.
    ''' </summary>
    Private Sub TxtFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtFormat.SelectedIndexChanged
        Try
            If _Loading = True Then Return
            If ucSplitList.tlSplit.FocusedNode Is Nothing = False Then ucSplitList.tlSplit.FocusedNode.SetValue(6, txtFormat.Text)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub frmMain_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Files can be dropped on the window; frmMain_DragDrop takes the PDF files.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ' The Tools menu shows the page of each tool: 0 split, 1 merge, 2 page removal, 3 compress,
    ' 4 protect, 5 unprotect.
    Private Sub btnSplitMode_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSplitMode.ItemClick
        nfMain.SelectedPageIndex = 0
    End Sub
    Private Sub btnMergeMode_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnMergeMode.ItemClick
        nfMain.SelectedPageIndex = 1
    End Sub
    Private Sub bbiPageRemover_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiPageRemover.ItemClick
        nfMain.SelectedPageIndex = 2
    End Sub
    Private Sub bbiCompress_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiCompress.ItemClick
        nfMain.SelectedPageIndex = 3
    End Sub
    Private Sub bbiProtect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiProtect.ItemClick
        nfMain.SelectedPageIndex = 4
    End Sub
    Private Sub bbiUnprotect_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiUnprotect.ItemClick
        nfMain.SelectedPageIndex = 5
    End Sub

End Class
End Namespace
