' Stands in for Syncfusion PDF (PdfLoadedDocument and the types its callers use), which is served
' only under a paid licence and must not be used. It hands the work on to an open PDFsharp document.
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.AcroForms

Namespace Syncfusion.Pdf.Parsing
    ''' <summary>An open PDFsharp document seen through the members the program calls.</summary>
    Public Class PdfLoadedDocument
        Private ReadOnly _doc As PdfDocument

        Public Sub New(document As PdfDocument)
            _doc = document
        End Sub

        Public ReadOnly Property Pages As New Graphics.PdfLoadedPageCollection(Me)

        Friend ReadOnly Property Document As PdfDocument
            Get
                Return _doc
            End Get
        End Property

        ''' <summary>The document's form, or Nothing when it has none.</summary>
        Public ReadOnly Property Form As PdfLoadedForm
            Get
                If _doc.AcroForm Is Nothing Then Return Nothing
                Return New PdfLoadedForm(Me)
            End Get
        End Property
    End Class

    ''' <summary>The annotations (/Annots) of one page.</summary>
    Public Class PdfLoadedAnnotationCollection
        Private ReadOnly _page As PdfPage

        Friend Sub New(page As PdfPage)
            _page = page
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _page.Annotations.Count
            End Get
        End Property

        Public Sub RemoveAt(index As Integer)
            _page.Annotations.Remove(_page.Annotations(index))
        End Sub
    End Class

    Public Class PdfLoadedForm
        Public ReadOnly Property Fields As PdfLoadedFormFieldCollection

        Friend Sub New(owner As PdfLoadedDocument)
            Fields = New PdfLoadedFormFieldCollection(owner.Document)
        End Sub
    End Class

    ''' <summary>The top-level fields of the form (/AcroForm /Fields).</summary>
    Public Class PdfLoadedFormFieldCollection
        Private ReadOnly _doc As PdfDocument

        Friend Sub New(document As PdfDocument)
            _doc = document
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _doc.AcroForm.Fields.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Interactive.PdfField
            Get
                Return New Interactive.PdfField(_doc.AcroForm.Fields(index))
            End Get
        End Property

        ''' <summary>Takes the field out of the form and its widgets off the pages.</summary>
        Public Sub Remove(field As Interactive.PdfField)
            ' A field and its widgets are compared by their indirect references.
            Dim widgets As New List(Of PdfSharp.Pdf.Advanced.PdfReference) From {field.Field.Reference}
            If field.Field.HasKids Then
                For k As Integer = 0 To field.Field.Fields.Count - 1
                    widgets.Add(field.Field.Fields(k).Reference)
                Next
            End If
            For Each page As PdfPage In _doc.Pages
                For i As Integer = page.Annotations.Count - 1 To 0 Step -1
                    If widgets.Contains(page.Annotations(i).Reference) Then page.Annotations.Remove(page.Annotations(i))
                Next
            Next
            Dim fields As PdfArray = _doc.AcroForm.Fields
            For i As Integer = fields.Elements.Count - 1 To 0 Step -1
                Dim r = TryCast(fields.Elements(i), PdfSharp.Pdf.Advanced.PdfReference)
                If r IsNot Nothing AndAlso r Is field.Field.Reference Then fields.Elements.RemoveAt(i)
            Next
        End Sub
    End Class
End Namespace

Namespace Syncfusion.Pdf.Graphics
    ' The pages live here so that the program's import of this namespace finds it.
    Public Class PdfLoadedPageCollection
        Private ReadOnly _owner As Parsing.PdfLoadedDocument

        Friend Sub New(owner As Parsing.PdfLoadedDocument)
            _owner = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _owner.Document.PageCount
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As PdfLoadedPage
            Get
                Return New PdfLoadedPage(_owner.Document.Pages(index))
            End Get
        End Property
    End Class

    Public Class PdfLoadedPage
        Public ReadOnly Property Annotations As Parsing.PdfLoadedAnnotationCollection

        Friend Sub New(page As PdfSharp.Pdf.PdfPage)
            Annotations = New Parsing.PdfLoadedAnnotationCollection(page)
        End Sub
    End Class
End Namespace

Namespace Syncfusion.Pdf.Interactive
    ''' <summary>One form field of the document.</summary>
    Public Class PdfField
        Friend ReadOnly Field As PdfAcroField

        Friend Sub New(field As PdfAcroField)
            Me.Field = field
        End Sub
    End Class
End Namespace
