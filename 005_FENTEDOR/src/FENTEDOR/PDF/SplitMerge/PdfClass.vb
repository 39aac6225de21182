Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

Namespace FENTEDOR.PDF.SplitMerge

    ''' <summary>The PDF work of the split and merge pages, on PDFsharp.</summary>
    Public Class PdfClass

        ''' <summary>The password of the file being split; the split sets it for every file.</summary>
        Public Shared _PDF_Password As String = ""

        ''' <summary>True when the file can't be opened without a password.</summary>
        Public Shared Function IsPasswordProtected(path As String) As Boolean
            Dim asked As Boolean = False
            Try
                PdfReader.Open(path, PdfDocumentOpenMode.Import, Sub(args)
                                                                     asked = True
                                                                     args.Abort = True
                                                                 End Sub).Close()
            Catch ex As Exception
            End Try
            Return asked
        End Function

        Public Shared Function NumberOfPages(path As String, password As String) As Integer
            Using doc = Open(path, password)
                Return doc.PageCount
            End Using
        End Function

        ''' <summary>Saves the pages from to [to] (numbered from 0; [to] is cut at the last page) as output.</summary>
        Public Shared Sub Extract(path As String, from As Integer, [to] As Integer, output As String, s As frmSave, password As String)
            Using doc = Open(path, password)
                Extract(doc, Enumerable.Range(from, Math.Min([to], doc.PageCount - 1) - from + 1), output, s)
            End Using
        End Sub

        ''' <summary>Saves the pages numbered (from 1) in pages as output.</summary>
        Public Shared Sub Extract(path As String, pages() As String, output As String, s As frmSave, password As String)
            Using doc = Open(path, password)
                Extract(doc, pages.Select(Function(p) CInt(p) - 1), output, s)
            End Using
        End Sub

        ''' <summary>
        ''' Adds the pages numbered (from 1) in pages of the file at path to document, which the caller
        ''' saves as output. With clear, the file is closed once its pages are added.
        ''' </summary>
        Public Shared Sub Merge(path As String, pages() As String, output As String, s As frmSave, document As PdfDocument, password As String, clear As Boolean)
            Dim input = Open(path, password)
            For Each p In pages
                document.AddPage(input.Pages(CInt(p) - 1))
            Next
            If clear Then input.Close()
        End Sub

        Private Shared Function Open(path As String, password As String) As PdfDocument
            Return PdfReader.Open(path, If(password, ""), PdfDocumentOpenMode.Import)
        End Function

        ''' <summary>Writes the given pages (numbered from 0) to a new file with the save settings of s.</summary>
        Private Shared Sub Extract(doc As PdfDocument, pages As IEnumerable(Of Integer), output As String, s As frmSave)
            Using target As New PdfDocument
                For Each i In pages
                    target.AddPage(doc.Pages(i))
                Next
                With target.Info
                    .Creator = My.Application.Info.Title
                    .Author = s.txtAuthor.Text
                    .Subject = s.txtSubject.Text
                    .Title = s.txtTitle.Text
                    .Keywords = s.txtKeywords.Text
                End With
                With target.SecuritySettings
                    If s.txtOwnerPass.Text <> "" Then .OwnerPassword = s.txtOwnerPass.Text
                    If s.txtUserPass.Text <> "" Then .UserPassword = s.txtUserPass.Text
                    .PermitAnnotations = s.chkCommenting.Checked
                    .PermitExtractContent = s.chkCopy.Checked
                    .PermitPrint = s.chkPrint.Checked
                End With
                ' The split names carry no extension of their own.
                target.Save(If(output.EndsWith(".pdf", StringComparison.OrdinalIgnoreCase), output, output & ".pdf"))
            End Using
        End Sub

    End Class

End Namespace
