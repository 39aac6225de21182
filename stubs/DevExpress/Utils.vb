' Stands in for DevExpress WinForms (DevExpress.Utils), which no registry serves: only the members
' the suite's files use, written from those callers. Appearance and tooltip settings are kept but
' draw nothing of their own.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True] = 0
        [False] = 1
        [Default] = 2
    End Enum

    Public Enum Locations
        [Default] = 0
        Top = 1
        Left = 3
    End Enum

    Public Enum HorzAlignment
        [Default] = 0
        Center = 2
    End Enum

    Public Enum VertAlignment
        [Default] = 0
        Center = 2
    End Enum

    Public Enum GroupStyle
        [Default] = 0
        Light = 1
        Title = 2
    End Enum

    Public Enum ToolTipAnchor
        [Default] = 0
    End Enum

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
    End Class

    ''' <summary>The font of a control part; the stand-in's controls take it when it is set.</summary>
    Public Class AppearanceObject
        Public Event Changed As EventHandler
        Private mFont As Font
        Public ReadOnly Property Options As New AppearanceOptions
        Public Property Font As Font
            Get
                Return mFont
            End Get
            Set(value As Font)
                mFont = value
                Options.UseFont = True
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
    End Class

    Public Class SerializableAppearanceObject
        Inherits AppearanceObject
    End Class

    Public Class KeyShortcut
        Public Sub New(key As Keys)
        End Sub
    End Class

    Public Class BaseToolTipItem
        Public Property Text As String
        Public Property LeftIndent As Integer
    End Class

    Public Class ToolTipItem
        Inherits BaseToolTipItem
    End Class

    Public Class ToolTipTitleItem
        Inherits BaseToolTipItem
    End Class

    ''' <summary>A tooltip of title and text items; kept, not shown.</summary>
    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of BaseToolTipItem)
    End Class

    ''' <summary>Images by index, each with a key name.</summary>
    Public Class ImageCollectionImages
        Inherits List(Of Image)
        Private ReadOnly mKeys As New Dictionary(Of Integer, String)
        Public Sub SetKeyName(index As Integer, name As String)
            mKeys(index) = name
        End Sub
    End Class

    ''' <summary>Holds images by index, as an ImageList does.</summary>
    Public Class ImageCollection
        Inherits Component
        Implements ISupportInitialize
        Private mStream As ImageCollectionStreamer
        Public ReadOnly Property Images As New ImageCollectionImages
        Public Property ImageSize As Size = New Size(16, 16)
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        ''' <summary>The designer's stored images: the stand-in fills in that many blank images.</summary>
        Public Property ImageStream As ImageCollectionStreamer
            Get
                Return mStream
            End Get
            Set(value As ImageCollectionStreamer)
                mStream = value
                Images.Clear()
                If value Is Nothing Then Return
                For i = 1 To value.Count
                    Images.Add(New Bitmap(ImageSize.Width, ImageSize.Height))
                Next
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' The stored images of an ImageCollection. The stand-in keeps only their number, read from a
    ''' .resx entry whose text is that number (art is not carried over).
    ''' </summary>
    <TypeConverter(GetType(ImageCollectionStreamerConverter))>
    Public Class ImageCollectionStreamer
        Public ReadOnly Property Count As Integer
        Public Sub New(count As Integer)
            Me.Count = count
        End Sub
    End Class

    Public Class ImageCollectionStreamerConverter
        Inherits TypeConverter
        Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function
        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object) As Object
            If TypeOf value Is String Then
                Dim n As Integer
                Integer.TryParse(CStr(value), n)
                Return New ImageCollectionStreamer(n)
            End If
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
        Public Overrides Function CanConvertTo(context As ITypeDescriptorContext, destinationType As Type) As Boolean
            Return destinationType Is GetType(String) OrElse MyBase.CanConvertTo(context, destinationType)
        End Function
        Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object, destinationType As Type) As Object
            If destinationType Is GetType(String) AndAlso TypeOf value Is ImageCollectionStreamer Then Return CType(value, ImageCollectionStreamer).Count.ToString()
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class

    ''' <summary>Named SVG images, read back by index or name.</summary>
    Public Class SvgImageCollection
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly mNames As New List(Of String)
        Private ReadOnly mImages As New List(Of Svg.SvgImage)
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        ''' <summary>A built-in image by its URI: the stand-in has no such library and keeps an empty image.</summary>
        Public Sub Add(name As String, uri As String)
            Add(name, New Svg.SvgImage())
        End Sub
        Public Sub Add(name As String, image As Svg.SvgImage)
            mNames.Add(name)
            mImages.Add(image)
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Svg.SvgImage
            Get
                Return mImages(index)
            End Get
        End Property
        Default Public ReadOnly Property Item(name As String) As Svg.SvgImage
            Get
                Dim i = mNames.IndexOf(name)
                Return If(i < 0, Nothing, mImages(i))
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mImages.Count
            End Get
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.Utils.Svg

    ''' <summary>An SVG image kept as its markup (read from a .resx as text); the stand-in does not render it.</summary>
    <TypeConverter(GetType(SvgImageConverter))>
    Public Class SvgImage
        Public ReadOnly Property Markup As String
        Public Sub New()
            Me.New("")
        End Sub
        Public Sub New(markup As String)
            Me.Markup = markup
        End Sub
    End Class

    Public Class SvgImageConverter
        Inherits TypeConverter
        Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function
        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object) As Object
            If TypeOf value Is String Then Return New SvgImage(CStr(value))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
        Public Overrides Function CanConvertTo(context As ITypeDescriptorContext, destinationType As Type) As Boolean
            Return destinationType Is GetType(String) OrElse MyBase.CanConvertTo(context, destinationType)
        End Function
        Public Overrides Function ConvertTo(context As ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object, destinationType As Type) As Object
            If destinationType Is GetType(String) AndAlso TypeOf value Is SvgImage Then Return CType(value, SvgImage).Markup
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class

End Namespace

Namespace DevExpress.Utils.Frames
    ' Imported by HotKeyEditor; nothing of it is used.
    Friend Module FramesNamespace
    End Module
End Namespace

Namespace DevExpress.Utils.Text
    ' Imported by HotKeyEditor; nothing of it is used.
    Friend Module TextNamespace
    End Module
End Namespace
