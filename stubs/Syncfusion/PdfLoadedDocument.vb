' Stands in for Syncfusion PDF (PdfLoadedDocument and the types its callers use), which is served
' only under a paid licence and must not be used. It hands the work on to an open PDFsharp document.
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.Advanced

Namespace Syncfusion.Pdf.Parsing
    ''' <summary>An open PDFsharp document seen through the members the program calls.</summary>
    Public Class PdfLoadedDocument
        Friend ReadOnly Document As PdfDocument

        Public Sub New(document As PdfDocument)
            Me.Document = document
        End Sub

        Public ReadOnly Property Pages As New Graphics.PdfLoadedPageCollection(Me)

        ''' <summary>The document's form, or Nothing when it has none.</summary>
        Public ReadOnly Property Form As PdfLoadedForm
            Get
                If Not Document.Internals.Catalog.Elements.ContainsKey("/AcroForm") Then Return Nothing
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

    ''' <summary>
    ''' The top-level fields of the form (/AcroForm /Fields), kept as plain dictionaries: PDFsharp's
    ''' typed text fields need a font resolver.
    ''' </summary>
    Public Class PdfLoadedFormFieldCollection
        Private ReadOnly _doc As PdfDocument

        Friend Sub New(document As PdfDocument)
            _doc = document
        End Sub

        Private ReadOnly Property Fields As PdfArray
            Get
                Return _doc.Internals.Catalog.Elements.GetDictionary("/AcroForm").Elements.GetArray("/Fields")
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return If(Fields Is Nothing, 0, Fields.Elements.Count)
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Interactive.PdfField
            Get
                Return New Interactive.PdfField(Fields.Elements.GetReference(index))
            End Get
        End Property

        ''' <summary>Takes the field out of the form and its widgets (itself or its kids) off the pages.</summary>
        Public Sub Remove(field As Interactive.PdfField)
            Dim widgets As New List(Of PdfReference) From {field.Reference}
            Dim kids As PdfArray = CType(field.Reference.Value, PdfDictionary).Elements.GetArray("/Kids")
            If kids IsNot Nothing Then widgets.AddRange(kids.Elements.OfType(Of PdfReference))
            For Each page As PdfPage In _doc.Pages
                Dim annots As PdfArray = page.Elements.GetArray("/Annots")
                If annots Is Nothing Then Continue For
                For i As Integer = annots.Elements.Count - 1 To 0 Step -1
                    If widgets.Contains(annots.Elements.GetReference(i)) Then annots.Elements.RemoveAt(i)
                Next
            Next
            Fields.Elements.Remove(field.Reference)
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
    ''' <summary>One form field of the document, by its indirect reference.</summary>
    Public Class PdfField
        Friend ReadOnly Reference As PdfReference

        Friend Sub New(reference As PdfReference)
            Me.Reference = reference
        End Sub
    End Class
End Namespace
