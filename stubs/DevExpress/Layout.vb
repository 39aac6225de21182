' Stands in for DevExpress WinForms (DevExpress.XtraLayout), which no registry serves: written from
' the suite's designer files. A LayoutControl puts each item's control where the designer placed the
' item (inside the item's padding, after its caption when the caption shows), draws the captions
' and group frames, and lets items on the right and bottom edges grow with the control.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraLayout.Utils

    Public Structure Padding
        Public Left, Right, Top, Bottom As Integer
        Public Sub New(all As Integer)
            Me.New(all, all, all, all)
        End Sub
        Public Sub New(left As Integer, right As Integer, top As Integer, bottom As Integer)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
        End Sub
    End Structure

    Public Enum LayoutVisibility
        Always = 0
        Never = 1
        OnlyInCustomization = 2
        OnlyInRuntime = 3
    End Enum

End Namespace

Namespace DevExpress.XtraLayout

    Public Enum SizeConstraintsType
        [Default] = 0
        SupportHorzAlignment = 1
        Custom = 2
    End Enum

    Public MustInherit Class BaseLayoutItem
        Inherits Component
        Implements ISupportInitialize
        Private mPadding As Utils.Padding?
        Public Property Name As String
        Public Property Text As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property TextVisible As Boolean = True
        Public Property TextSize As Size
        Public Property TextLocation As Locations
        ''' <summary>
        ''' MinSize is never read in this stub, and MaxSize only stops an item on the right or
        ''' bottom edge from growing; the real layout enforces both limits when SizeConstraintsType
        ''' is Custom.
        ''' </summary>
        Public Property MinSize As Size
        Public Property MaxSize As Size
        Public Property SizeConstraintsType As SizeConstraintsType
        Public Property AllowHotTrack As Boolean = True
        Public Property Visibility As Utils.LayoutVisibility
        Public Property Parent As LayoutControlGroup

        Public Property Padding As Utils.Padding
            Get
                Return If(mPadding, DefaultPadding)
            End Get
            Set(value As Utils.Padding)
                mPadding = value
            End Set
        End Property

        Protected Overridable ReadOnly Property DefaultPadding As Utils.Padding
            Get
                Return New Utils.Padding(3)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LayoutControlItem
        Inherits BaseLayoutItem
        Public Property Control As Control
        Public Property ContentVertAlignment As VertAlignment
    End Class

    Public Class EmptySpaceItem
        Inherits BaseLayoutItem
        Public Sub New()
            TextVisible = False
        End Sub
    End Class

    Public Class LayoutItemCollection
        Inherits Collection(Of BaseLayoutItem)
        Private ReadOnly mOwner As LayoutControlGroup
        Friend Sub New(owner As LayoutControlGroup)
            mOwner = owner
        End Sub
        Public Sub AddRange(items As BaseLayoutItem())
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As BaseLayoutItem)
            MyBase.InsertItem(index, item)
            If mOwner IsNot Nothing Then item.Parent = mOwner
        End Sub
    End Class

    ''' <summary>A group of items; with borders it shows a frame and its caption.</summary>
    Public Class LayoutControlGroup
        Inherits BaseLayoutItem
        Public ReadOnly Property Items As LayoutItemCollection
        Public Property GroupBordersVisible As Boolean = True
        Public Property EnableIndentsWithoutBorders As DefaultBoolean
        ''' <summary>
        ''' GroupStyle and EnableIndentsWithoutBorders are stored but never read here, so every
        ''' bordered group gets the same plain frame and a fixed 35-pixel caption band, whatever the
        ''' real style would draw.
        ''' </summary>
        Public Property GroupStyle As GroupStyle
        Public ReadOnly Property AppearanceGroup As New AppearanceObject

        Public Sub New()
            Items = New LayoutItemCollection(Me)
        End Sub

        ''' <summary>The inner padding: 13 round a root group the designer gave none, else 3.</summary>
        Protected Overrides ReadOnly Property DefaultPadding As Utils.Padding
            Get
                Return If(Parent Is Nothing, New Utils.Padding(13), New Utils.Padding(3))
            End Get
        End Property

        ''' <summary>Frame width and caption height round the items.</summary>
        Friend Function Frame() As Utils.Padding
            If Not GroupBordersVisible Then Return New Utils.Padding(0)
            If TextVisible Then Return New Utils.Padding(3, 3, 35, 3)
            Return New Utils.Padding(3)
        End Function
    End Class

    Public Class LayoutControlGroupCollection
        Inherits Collection(Of BaseLayoutItem)
        Public Sub AddRange(items As BaseLayoutItem())
            For Each i In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class OptionsCustomizationForm
        Public Property DesignTimeCustomizationFormPositionAndSize As Rectangle?
    End Class

    ''' <summary>A container that lays out the controls of its Root group's items.</summary>
    Public Class LayoutControl
        Inherits Panel
        Implements ISupportInitialize
        Private mRoot As LayoutControlGroup
        Private ReadOnly mCaptions As New List(Of Tuple(Of String, Rectangle, Font, Boolean))
        Private mInit As Boolean
        ''' <summary>
        ''' Stored only: this stub offers no runtime customization menu or form, whereas the real
        ''' LayoutControl lets the user rearrange items at runtime while AllowCustomization is True.
        ''' </summary>
        Public Property AllowCustomization As Boolean = True
        Public ReadOnly Property HiddenItems As New LayoutControlGroupCollection
        Public ReadOnly Property OptionsCustomizationForm As New OptionsCustomizationForm
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property MenuManager As Object

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Property Root As LayoutControlGroup
            Get
                Return mRoot
            End Get
            Set(value As LayoutControlGroup)
                mRoot = value
                If value IsNot Nothing Then value.Parent = Nothing
                PerformLayout()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            PerformLayout()
        End Sub

        Protected Overrides Sub OnLayout(levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If mInit OrElse mRoot Is Nothing Then Return
            mCaptions.Clear()
            Dim sz = If(mRoot.Size.IsEmpty, ClientSize, mRoot.Size)
            Dim grow As New Size(Math.Max(0, ClientSize.Width - sz.Width), Math.Max(0, ClientSize.Height - sz.Height))
            PlaceGroup(mRoot, New Rectangle(Point.Empty, sz + grow), grow)
            For Each it In HiddenItems.OfType(Of LayoutControlItem)()
                If it.Control IsNot Nothing Then it.Control.Visible = False
            Next
            Invalidate()
        End Sub

        ''' <summary>Places a group's items inside bounds; grow is how much wider and taller than designed it is.</summary>
        Private Sub PlaceGroup(g As LayoutControlGroup, bounds As Rectangle, grow As Size)
            Dim fr = g.Frame()
            Dim pad = g.Padding
            If g.GroupBordersVisible Then
                mCaptions.Add(Tuple.Create(If(g.TextVisible, g.Text, ""), bounds, If(g.AppearanceGroup.Font, Font), True))
            End If
            Dim origin As New Point(bounds.X + fr.Left + pad.Left, bounds.Y + fr.Top + pad.Top)
            Dim inner As New Size(g.Size.Width - fr.Left - fr.Right - pad.Left - pad.Right, g.Size.Height - fr.Top - fr.Bottom - pad.Top - pad.Bottom)
            For Each it In g.Items
                Dim r As New Rectangle(origin + CType(it.Location, Size), it.Size)
                Dim itGrow As Size = Size.Empty
                ' Only items reaching the group's right or bottom inner edge take the extra space,
                ' each getting all of it, and nothing shrinks below its designed size because grow
                ' is never negative; the real LayoutControl shares added or removed space among
                ' the items. For example, with an inner width of 200, an item at X 100 with width
                ' 100 widens, and one at X 0 with width 100 does not.
                If it.Location.X + it.Size.Width >= inner.Width AndAlso Not FixedWidth(it) Then itGrow.Width = grow.Width
                If it.Location.Y + it.Size.Height >= inner.Height AndAlso Not FixedHeight(it) Then itGrow.Height = grow.Height
                r.Size += itGrow
                If TypeOf it Is LayoutControlGroup Then
                    PlaceGroup(CType(it, LayoutControlGroup), r, itGrow)
                ElseIf TypeOf it Is LayoutControlItem Then
                    PlaceItem(CType(it, LayoutControlItem), r)
                End If
            Next
        End Sub

        Private Shared Function FixedWidth(it As BaseLayoutItem) As Boolean
            Return it.SizeConstraintsType = SizeConstraintsType.Custom AndAlso it.MaxSize.Width > 0 AndAlso it.MaxSize.Width <= it.Size.Width
        End Function

        Private Shared Function FixedHeight(it As BaseLayoutItem) As Boolean
            Return it.SizeConstraintsType = SizeConstraintsType.Custom AndAlso it.MaxSize.Height > 0 AndAlso it.MaxSize.Height <= it.Size.Height
        End Function

        Private Sub PlaceItem(it As LayoutControlItem, r As Rectangle)
            Dim c = it.Control
            If c Is Nothing Then Return
            If it.Visibility = Utils.LayoutVisibility.Never OrElse it.Visibility = Utils.LayoutVisibility.OnlyInCustomization Then
                c.Visible = False
                Return
            End If
            Dim p = it.Padding
            r = New Rectangle(r.X + p.Left, r.Y + p.Top, r.Width - p.Left - p.Right, r.Height - p.Top - p.Bottom)
            If it.TextVisible Then
                Dim ts = it.TextSize
                If ts.IsEmpty Then ts = TextRenderer.MeasureText(it.Text, Font)
                ' Only Top moves the caption above the control; Left, Right, Bottom and Default
                ' all put it on the left here, while the real item places a Right or Bottom
                ' caption on that side.
                If it.TextLocation = Locations.Top Then
                    mCaptions.Add(Tuple.Create(it.Text, New Rectangle(r.X, r.Y, r.Width, ts.Height), Font, False))
                    r = New Rectangle(r.X, r.Y + ts.Height + 6, r.Width, r.Height - ts.Height - 6)
                Else
                    Dim cy = r.Y + Math.Max(0, (Math.Min(r.Height, c.Height) - ts.Height) \ 2)
                    mCaptions.Add(Tuple.Create(it.Text, New Rectangle(r.X, cy, ts.Width, ts.Height), Font, False))
                    r = New Rectangle(r.X + ts.Width + 5, r.Y, r.Width - ts.Width - 5, r.Height)
                End If
            End If
            ' A control with a maximum height sits at the top of its space, or in the middle when the
            ' item centres its content.
            Dim h = If(c.MaximumSize.Height > 0, Math.Min(r.Height, c.MaximumSize.Height), r.Height)
            If it.ContentVertAlignment = VertAlignment.Center Then r.Y += (r.Height - h) \ 2
            r.Height = h
            c.Bounds = r
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each cap In mCaptions
                If cap.Item4 Then
                    Dim r = cap.Item2
                    r.Width -= 1 : r.Height -= 1
                    e.Graphics.DrawRectangle(SystemPens.ControlDark, r)
                    If cap.Item1 <> "" Then
                        Using b As New SolidBrush(SystemColors.ControlLight)
                            e.Graphics.FillRectangle(b, r.X + 1, r.Y + 1, r.Width - 1, 30)
                        End Using
                        TextRenderer.DrawText(e.Graphics, cap.Item1, cap.Item3, New Rectangle(r.X + 8, r.Y + 1, r.Width - 16, 30), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                    End If
                Else
                    TextRenderer.DrawText(e.Graphics, cap.Item1, cap.Item3, cap.Item2, ForeColor, TextFormatFlags.Left Or TextFormatFlags.NoClipping)
                End If
            Next
        End Sub
    End Class

End Namespace
