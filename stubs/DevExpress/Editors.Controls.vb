' Stands in for DevExpress WinForms (DevExpress.XtraEditors.Controls), which no registry serves:
' editor buttons, combo items, event arguments and style enums, written from the suite's callers.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls

    Public Enum ButtonPredefines
        Glyph = 0
        Combo = 1
        Ellipsis = 3
    End Enum

    Public Enum CheckStyles
        Standard = 0
        Radio = 1
    End Enum

    Public Enum CheckBoxStyle
        [Default] = 0
        SvgCheckBox1 = 1
    End Enum

    Public Enum TextEditStyles
        Standard = 0
        DisableTextEditor = 1
        HideTextEditor = 2
    End Enum

    Public Enum BorderStyles
        [Default] = 0
        NoBorder = 1
    End Enum

    Public Enum PaintStyles
        [Default] = 0
        Light = 1
    End Enum

    Public Class EditorButtonImageOptions
        Inherits XtraEditors.SimpleButtonImageOptions
    End Class

    ''' <summary>A button of a ButtonEdit; Index is its place in the editor's Buttons.</summary>
    Public Class EditorButton
        Friend Collection As EditorButtonCollection
        Public Property Kind As ButtonPredefines = ButtonPredefines.Ellipsis
        Public Property Caption As String = ""
        Public Property Width As Integer = -1
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property ImageOptions As EditorButtonImageOptions
        Public Property ToolTip As String = ""
        Public Property Tag As Object

        Public Sub New()
            ImageOptions = New EditorButtonImageOptions
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.New()
            Me.Kind = kind
        End Sub

        ''' <summary>
        ''' Only kind, caption, width, enabled, visible, image options, tool tip and tag are kept in
        ''' this stub. isLeft, shortcut, the four appearances, superTip and toolTipAnchor are
        ''' dropped, unlike DevExpress, whose EditorButton keeps them as properties such as IsLeft,
        ''' Shortcut and SuperTip.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines, caption As String, width As Integer, enabled As Boolean, visible As Boolean, isLeft As Boolean,
                       imageOptions As EditorButtonImageOptions, shortcut As KeyShortcut,
                       appearance As AppearanceObject, appearanceHovered As AppearanceObject, appearancePressed As AppearanceObject, appearanceDisabled As AppearanceObject,
                       toolTip As String, tag As Object, superTip As SuperToolTip, toolTipAnchor As ToolTipAnchor)
            Me.Kind = kind
            Me.Caption = caption
            Me.Width = width
            Me.Enabled = enabled
            Me.Visible = visible
            Me.ImageOptions = If(imageOptions, New EditorButtonImageOptions)
            Me.ToolTip = toolTip
            Me.Tag = tag
        End Sub

        Public ReadOnly Property Index As Integer
            Get
                Return If(Collection Is Nothing, -1, Collection.IndexOf(Me))
            End Get
        End Property
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)
        Public Event CollectionChanged As EventHandler

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Items.Add(b)
                b.Collection = Me
            Next
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As EditorButton)
            MyBase.InsertItem(index, item)
            item.Collection = Me
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Items(index).Collection = Nothing
            MyBase.RemoveItem(index)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            For Each b In Items
                b.Collection = Nothing
            Next
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As EditorButton)
            Items(index).Collection = Nothing
            MyBase.SetItem(index, item)
            item.Collection = Me
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>An entry of an ImageComboBoxEdit: the text shown, the value it stands for, its image index.</summary>
    Public Class ImageComboBoxItem
        Public Property Description As String
        Public Property Value As Object
        ''' <summary>
        ''' imageIndex is ignored in this stub, and the item has no ImageIndex property, unlike
        ''' DevExpress, whose ImageComboBoxItem stores the index and shows that image from the
        ''' editor's image list.
        ''' </summary>
        Public Sub New(description As String, value As Object, imageIndex As Integer)
            Me.Description = description
            Me.Value = value
        End Sub
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    ''' <summary>A list that tells its owner when it changes.</summary>
    Public Class NotifyingCollection(Of T)
        Inherits Collection(Of T)
        Public Event CollectionChanged As EventHandler
        Public Sub AddRange(values As IEnumerable(Of T))
            For Each v In values
                Items.Add(v)
            Next
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As T)
            MyBase.SetItem(index, item)
            RaiseEvent CollectionChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ComboBoxItemCollection
        Inherits NotifyingCollection(Of Object)
    End Class

    Public Class ImageComboBoxItemCollection
        Inherits NotifyingCollection(Of ImageComboBoxItem)
        Public Overloads Sub Add(description As String, value As Object, imageIndex As Integer)
            Add(New ImageComboBoxItem(description, value, imageIndex))
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton
        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class
    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)

    Public Class CloseUpEventArgs
        Inherits EventArgs
        Public Property Value As Object
        Public Sub New(value As Object)
            Me.Value = value
        End Sub
    End Class
    Public Delegate Sub CloseUpEventHandler(sender As Object, e As CloseUpEventArgs)

    Public Class ClosedEventArgs
        Inherits EventArgs
    End Class
    Public Delegate Sub ClosedEventHandler(sender As Object, e As ClosedEventArgs)

    Public Class ChangingEventArgs
        Inherits CancelEventArgs
    End Class
    Public Delegate Sub ChangingEventHandler(sender As Object, e As ChangingEventArgs)

End Namespace
