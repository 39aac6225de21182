' Stands in for DevExpress WinForms bars (DevExpress.XtraBars), which no registry serves: only the
' members the suite's files use, written from those callers. The BarManager shows its bars as a menu
' strip in the form's top dock control; a menu item raises its bar item's ItemClick.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevExpress.XtraBars

    Public Enum BarCanDockStyle
        Floating = 1
        Top = 2
        Left = 4
        Right = 8
        Bottom = 16
        Standalone = 32
        All = 63
    End Enum

    Public Enum BarDockStyle
        None = 0
        Left = 1
        Top = 2
        Right = 3
        Bottom = 4
        Standalone = 5
    End Enum

    Public Enum BarItemPaintStyle
        Standard = 0
        Caption = 1
        CaptionInMenu = 2
        CaptionGlyph = 3
    End Enum

    Public Class ItemClickEventArgs
        Inherits EventArgs
        Public ReadOnly Property Item As BarItem
        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(sender As Object, e As ItemClickEventArgs)

    Public Class BarItemImageOptions
        Public Property Image As Image
        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
        Public Property SvgImageSize As Size
        Public Property AllowGlyphSkinning As DevExpress.Utils.DefaultBoolean = DevExpress.Utils.DefaultBoolean.Default
    End Class

    ''' <summary>A command of the bars; its menu items are made when the manager builds the menu.</summary>
    Public MustInherit Class BarItem
        Inherits Component
        Friend ReadOnly MenuItems As New List(Of ToolStripMenuItem)
        Public Property Caption As String = ""
        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Manager As BarManager
        Public ReadOnly Property ImageOptions As New BarItemImageOptions
        Public Event ItemClick As ItemClickEventHandler

        ''' <summary>Does what a click on the item's menu entry does.</summary>
        Public Overridable Sub PerformClick()
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Overridable Function CreateMenuItem() As ToolStripMenuItem
            ' Only ImageOptions.Image reaches the menu entry in this stub, so SvgImage,
            ' SvgImageSize and AllowGlyphSkinning have no effect, unlike DevExpress, which draws
            ' an item's SvgImage as its glyph.
            Dim mi As New ToolStripMenuItem(Caption, ImageOptions.Image)
            AddHandler mi.Click, Sub() PerformClick()
            MenuItems.Add(mi)
            Return mi
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
    End Class

    ''' <summary>A check item: items sharing a GroupIndex above 0 act as one radio group.</summary>
    Public Class BarCheckItem
        Inherits BarItem
        Private mChecked As Boolean
        Public Property GroupIndex As Integer
        Public Event CheckedChanged As ItemClickEventHandler

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(value As Boolean)
                If value = mChecked Then Return
                mChecked = value
                If value AndAlso GroupIndex > 0 AndAlso Manager IsNot Nothing Then
                    For Each other In Manager.Items.OfType(Of BarCheckItem)()
                        If other IsNot Me AndAlso other.GroupIndex = GroupIndex Then other.Checked = False
                    Next
                End If
                For Each mi In MenuItems
                    mi.Checked = value
                Next
                RaiseEvent CheckedChanged(Me, New ItemClickEventArgs(Me))
            End Set
        End Property

        Public Overrides Sub PerformClick()
            ' A grouped item stays checked when clicked again; a free one toggles.
            Checked = If(GroupIndex > 0, True, Not Checked)
            MyBase.PerformClick()
        End Sub

        Friend Overrides Function CreateMenuItem() As ToolStripMenuItem
            Dim mi = MyBase.CreateMenuItem()
            mi.Checked = Checked
            Return mi
        End Function
    End Class

    ''' <summary>One link of a bar or sub menu; BeginGroup puts a separator before it.</summary>
    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public Sub New(item As BarItem)
            Me.New(item, False)
        End Sub
        Public Sub New(item As BarItem, beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub
    End Class

    Public Class LinksInfo
        Inherits Collection(Of LinkPersistInfo)
        Public Sub AddRange(links As LinkPersistInfo())
            For Each l In links
                Add(l)
            Next
        End Sub

        Friend Sub FillMenu(target As ToolStripItemCollection)
            For Each l In Me
                If l.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator())
                target.Add(l.Item.CreateMenuItem())
            Next
        End Sub
    End Class

    Public Class BarSubItem
        Inherits BarItem
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public Property PaintStyle As BarItemPaintStyle

        Friend Overrides Function CreateMenuItem() As ToolStripMenuItem
            Dim mi = MyBase.CreateMenuItem()
            LinksPersistInfo.FillMenu(mi.DropDownItems)
            Return mi
        End Function
    End Class

    ''' <summary>The skin menu; the stand-in has no skins to list.</summary>
    Public Class SkinBarSubItem
        Inherits BarSubItem
    End Class

    Public Class BarOptions
        Public Property DisableClose As Boolean
        Public Property DisableCustomization As Boolean
        Public Property DrawBorder As Boolean = True
        Public Property MultiLine As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bar
        Inherits Component
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property CanDockStyle As BarCanDockStyle = BarCanDockStyle.All
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle = BarDockStyle.Top
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property OptionsBar As New BarOptions
    End Class

    ''' <summary>A docking area of the form; the top one holds the menu strip.</summary>
    Public Class BarDockControl
        Inherits Panel
        Public Property Manager As BarManager
    End Class

    Public Class BarItems
        Inherits Collection(Of BarItem)
        Private ReadOnly mManager As BarManager
        Friend Sub New(manager As BarManager)
            mManager = manager
        End Sub
        Public Sub AddRange(items As BarItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BarItem)
            item.Manager = mManager
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class BarsCollection
        Inherits Collection(Of Bar)
        Public Sub AddRange(bars As Bar())
            For Each b In bars
                Add(b)
            Next
        End Sub
    End Class

    ''' <summary>Owns the bar items; when initialised, shows each bar as a menu strip on the form.</summary>
    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize
        ''' <summary>
        ''' These Allow settings are only stored in this stub and nothing reads them, unlike
        ''' DevExpress, where they switch the bar customization features on or off.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True
        Public Property AllowMoveBarOnToolbar As Boolean = True
        Public Property AllowQuickCustomization As Boolean = True
        Public Property AllowShowToolbarsPopup As Boolean = True
        Public ReadOnly Property Bars As New BarsCollection
        Public ReadOnly Property DockControls As New Collection(Of BarDockControl)
        Public ReadOnly Property Items As BarItems
        Public Property MainMenu As Bar
        Public Property MaxItemId As Integer
        Public Property Form As Control

        Public Sub New()
            Items = New BarItems(Me)
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Each bar, not only MainMenu, becomes a WinForms MenuStrip in the top dock control, or in
        ''' the form when there is none. The stub ignores each bar's DockStyle, DockRow, DockCol,
        ''' CanDockStyle and OptionsBar, unlike DevExpress, which draws its own bars and places them
        ''' by those settings. Without a Form nothing is built.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            If Form Is Nothing Then Return
            Dim host As Control = If(DockControls.FirstOrDefault(Function(d) d.Dock = DockStyle.Top), Form)
            For Each b In Bars
                Dim strip As New MenuStrip With {.Dock = DockStyle.Top, .Text = b.Text}
                b.LinksPersistInfo.FillMenu(strip.Items)
                host.Controls.Add(strip)
                If b Is MainMenu AndAlso TypeOf Form Is Form Then CType(Form, Form).MainMenuStrip = strip
            Next
        End Sub
    End Class

    Public Class PopupMenu
        Inherits Component
        Implements ISupportInitialize
        Public Property Manager As BarManager
        Public Property Name As String = ""
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        ''' <summary>
        ''' Initialising does nothing in this stub, and the class keeps no links and has no
        ''' ShowPopup. A DevExpress PopupMenu, by contrast, holds item links and shows them with
        ''' ShowPopup.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
