' Stands in for DevExpress WinForms (DevExpress.XtraEditors), which no registry serves: only the
' members the suite's files use, written from those callers, each editor built on the matching
' Windows Forms control. Skins, masks, glyph skinning and tooltips are accepted and do nothing.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors

    Public Enum LabelAutoSizeMode
        [Default] = 0
        Horizontal = 2
        Vertical = 3
    End Enum

    Public Enum ImageLocation
        [Default] = 0
        MiddleCenter = 4
        MiddleLeft = 5
        MiddleRight = 6
    End Enum

    Public Enum ImageAlignToText
        None = 0
        LeftCenter = 2
    End Enum

    Public Enum PopupWidthMode
        [Default] = 0
        ContentWidth = 1
    End Enum

    ''' <summary>Applies an AppearanceObject's font and fore colour to a control whenever they are set.</summary>
    Friend Module AppearanceLink
        Friend Function Create(target As Control) As AppearanceObject
            Dim a As New AppearanceObject
            AddHandler a.Changed, Sub()
                                      If a.Font IsNot Nothing Then target.Font = a.Font
                                  End Sub
            Return a
        End Function
    End Module

    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property IconOptions As FormIconOptions
        Public Sub New()
            Appearance = AppearanceLink.Create(Me)
            IconOptions = New FormIconOptions(Me)
        End Sub
    End Class

    ''' <summary>The form's icon; an SVG icon is kept and not drawn.</summary>
    Public Class FormIconOptions
        Private ReadOnly mForm As Form
        Friend Sub New(form As Form)
            mForm = form
        End Sub
        Public Property Icon As Icon
            Get
                Return mForm.Icon
            End Get
            Set(value As Icon)
                mForm.Icon = value
            End Set
        End Property
    End Class

    Public Class XtraUserControl
        Inherits UserControl
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New()
            Appearance = AppearanceLink.Create(Me)
        End Sub
    End Class

    ''' <summary>Image settings of a button; a plain Image is shown, SVG images are not drawn.</summary>
    Public Class SimpleButtonImageOptions
        Public Event Changed As EventHandler
        Private mImage As Image
        Public Property Image As Image
            Get
                Return mImage
            End Get
            Set(value As Image)
                mImage = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property
        Public Property SvgImage As Svg.SvgImage
        Public Property SvgImageSize As Size
        ''' <summary>
        ''' Location is stored only: SimpleButton and LabelControl never read it, so an image sits
        ''' where the Button's own ImageAlign (or the label's left edge) puts it, not where
        ''' DevExpress's MiddleLeft or MiddleRight would.
        ''' </summary>
        Public Property Location As ImageLocation
        Public Property AllowGlyphSkinning As DefaultBoolean
    End Class

    Public Class SimpleButton
        Inherits Button
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions
        ''' <summary>
        ''' PaintStyle is stored only and does not change how the button is drawn.
        ''' </summary>
        Public Property PaintStyle As PaintStyles
        Public Property StyleController As Object
        ''' <summary>
        ''' AllowFocus is stored only; the button still takes the focus, while DevExpress keeps a
        ''' button with AllowFocus set to False out of the focus.
        ''' </summary>
        Public Property AllowFocus As Boolean = True
        Public Property ShowFocusRectangle As DefaultBoolean
        Public Property ToolTip As String
        Public Property ToolTipTitle As String
        Public Sub New()
            Appearance = AppearanceLink.Create(Me)
            AddHandler ImageOptions.Changed, Sub() Me.Image = ImageOptions.Image
        End Sub

        ''' <summary>
        ''' Mono's button leaves out a caption taller than its inner area (height less 10); such a
        ''' low button gets its caption drawn here, as a DevExpress button shows it.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Height - 10 < Font.Height AndAlso Text <> "" Then
                TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.NoClipping)
            End If
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Private mAutoSizeMode As LabelAutoSizeMode
        Public ReadOnly Property Appearance As AppearanceObject
        Public Property StyleController As Object
        ''' <summary>
        ''' LineVisible is stored only: no line is drawn beside the text, as DevExpress draws when
        ''' it is set.
        ''' </summary>
        Public Property LineVisible As Boolean
        Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions
        Public Property ImageAlignToText As ImageAlignToText
        Public Property IndentBetweenImageAndText As Integer
        Public Sub New()
            Appearance = AppearanceLink.Create(Me)
            AddHandler ImageOptions.Changed, Sub() Invalidate()
        End Sub

        ''' <summary>With an image, draws it on the left and the text after it.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim img = ImageOptions.Image
            If img Is Nothing OrElse ImageAlignToText = ImageAlignToText.None Then
                MyBase.OnPaint(e)
                Return
            End If
            e.Graphics.DrawImage(img, 0, Math.Max(0, (Height - img.Height) \ 2), img.Width, img.Height)
            Dim x = img.Width + IndentBetweenImageAndText
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(x, 0, Math.Max(0, Width - x), Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub
        ''' <summary>
        ''' Horizontal grows the label to its text; Vertical keeps its width and grows its height to the
        ''' text; Default keeps the designer's size.
        ''' </summary>
        Public Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return mAutoSizeMode
            End Get
            Set(value As LabelAutoSizeMode)
                mAutoSizeMode = value
                AutoSize = (value = LabelAutoSizeMode.Horizontal)
            End Set
        End Property

        Protected Overrides Sub SetBoundsCore(x As Integer, y As Integer, width As Integer, height As Integer, specified As BoundsSpecified)
            If mAutoSizeMode = LabelAutoSizeMode.Vertical Then height = Math.Max(height, GetPreferredSize(New Size(width, 0)).Height)
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            If mAutoSizeMode = LabelAutoSizeMode.Vertical Then SetBoundsCore(Left, Top, Width, Height, BoundsSpecified.Height)
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            If mAutoSizeMode = LabelAutoSizeMode.Vertical Then SetBoundsCore(Left, Top, Width, Height, BoundsSpecified.Height)
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize
        Private mBorderStyle As BorderStyles
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New()
            Appearance = AppearanceLink.Create(Me)
            MyBase.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return mBorderStyle
            End Get
            Set(value As BorderStyles)
                mBorderStyle = value
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>The panel whose controls a PopupContainerEdit shows in its drop-down.</summary>
    Public Class PopupContainerControl
        Inherits PanelControl
        Public Sub New()
            MyBase.BorderStyle = BorderStyles.NoBorder
            Visible = False
        End Sub
    End Class

    Public Class XtraMessageBox
        Public Shared Function Show(text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function
        Public Shared Function Show(text As String, caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(text, caption, buttons)
        End Function
        Public Shared Function Show(text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons)
        End Function
        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class

    ''' <summary>
    ''' Base of the editors: a container holding one Windows Forms control (the editor), the settings
    ''' object Properties, and the edit value with its EditValueChanged event.
    ''' </summary>
    Public MustInherit Class BaseEdit
        Inherits Control
        Private ReadOnly mProperties As RepositoryItem
        Public Event EditValueChanged As EventHandler
        ''' <summary>
        ''' StyleController and MenuManager are stored only; no appearance or menu is taken from
        ''' them as DevExpress takes them.
        ''' </summary>
        Public Property StyleController As Object
        Public Property MenuManager As Object
        Public ReadOnly Property Appearance As AppearanceObject

        Protected Sub New()
            mProperties = CreateRepositoryItem()
            AddHandler mProperties.PropertiesChanged, Sub() OnPropertiesChanged()
            Appearance = AppearanceLink.Create(Me)
        End Sub

        Protected MustOverride Function CreateRepositoryItem() As RepositoryItem

        Protected Overrides ReadOnly Property DefaultSize As Size
            Get
                Return New Size(100, 22)
            End Get
        End Property

        ''' <summary>Called after a setting in Properties changed.</summary>
        Protected Overridable Sub OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Properties As RepositoryItem
            Get
                Return mProperties
            End Get
        End Property

        Public MustOverride Property EditValue As Object

        Protected Overridable Sub OnEditValueChanged()
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A one-line text editor on a TextBox.</summary>
    Public Class TextEdit
        Inherits BaseEdit
        Protected ReadOnly Editor As Control

        Public Sub New()
            Editor = CreateEditor()
            Editor.Dock = DockStyle.Fill
            Controls.Add(Editor)
            AddHandler Editor.TextChanged, Sub()
                                               OnTextChanged(EventArgs.Empty)
                                               OnEditValueChanged()
                                           End Sub
        End Sub

        Protected Overridable Function CreateEditor() As Control
            Return New TextBox With {.BorderStyle = BorderStyle.FixedSingle}
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemTextEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemTextEdit)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            Dim tb = TryCast(Editor, TextBox)
            If tb IsNot Nothing Then
                tb.ReadOnly = Properties.ReadOnly OrElse Properties.TextEditStyle = TextEditStyles.DisableTextEditor
                tb.Visible = Properties.TextEditStyle <> TextEditStyles.HideTextEditor
                tb.UseSystemPasswordChar = Properties.UseSystemPasswordChar
            End If
        End Sub

        Public Overrides Property Text As String
            Get
                If Editor Is Nothing Then Return MyBase.Text
                Return Editor.Text
            End Get
            Set(value As String)
                If Editor Is Nothing Then
                    MyBase.Text = value
                Else
                    Editor.Text = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Always a string here: a value set is turned into its text, so setting 5 reads back as
        ''' "5", whereas DevExpress TextEdit hands back the object that was set until the user edits
        ''' it.
        ''' </summary>
        Public Overrides Property EditValue As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            If Editor.Visible Then Editor.Focus()
        End Sub
    End Class

    ''' <summary>A text editor with buttons beside the text; a click raises ButtonClick with the button pressed.</summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Private ReadOnly mButtonPanel As New FlowLayoutPanel With {.Dock = DockStyle.Right, .AutoSize = True, .WrapContents = False, .Margin = Padding.Empty, .Padding = Padding.Empty}
        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            Controls.Add(mButtonPanel)
            mButtonPanel.SendToBack()
            Editor.BringToFront()
            BuildButtons()
        End Sub

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If mButtonPanel IsNot Nothing Then BuildButtons()
        End Sub

        ''' <summary>The editor buttons shown: the visible ones, with the glyph a kind suggests.</summary>
        Protected Overridable Function ShowsButton(b As EditorButton) As Boolean
            Return b.Visible
        End Function

        Private Sub BuildButtons()
            mButtonPanel.Controls.Clear()
            For Each eb As EditorButton In Properties.Buttons
                If Not ShowsButton(eb) Then Continue For
                Dim b As New Button With {.Tag = eb, .Enabled = eb.Enabled, .Margin = Padding.Empty, .FlatStyle = FlatStyle.Flat,
                    .Width = If(eb.Width > 0, eb.Width + 8, 22), .Height = Math.Max(Height, 20), .TabStop = False}
                If eb.ImageOptions.Image IsNot Nothing Then
                    b.Image = eb.ImageOptions.Image
                ElseIf eb.Caption <> "" Then
                    b.Text = eb.Caption
                Else
                    b.Text = GlyphText(eb.Kind)
                End If
                AddHandler b.Click, Sub(s, e) PressButton(CType(CType(s, Button).Tag, EditorButton))
                mButtonPanel.Controls.Add(b)
            Next
        End Sub

        Private Shared Function GlyphText(kind As ButtonPredefines) As String
            Return If(kind = ButtonPredefines.Combo, "▼", "…")
        End Function

        ''' <summary>What a click on an editor button does: raises ButtonClick.</summary>
        Public Overridable Sub PressButton(button As EditorButton)
            Dim e As New ButtonPressedEventArgs(button)
            RaiseEvent ButtonClick(Me, e)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If mButtonPanel IsNot Nothing Then
                For Each b As Control In mButtonPanel.Controls
                    b.Height = Height
                Next
            End If
        End Sub
    End Class

    ''' <summary>
    ''' An editor with a drop-down window (PopupForm). The button at index 0 (ActionButtonIndex)
    ''' opens it; ShowPopup raises BeforePopup and Popup, ClosePopup raises CloseUp and Closed. While
    ''' it is open the focus is in it, and closing gives the focus back to the editor.
    ''' </summary>
    Public MustInherit Class PopupBaseEdit
        Inherits ButtonEdit
        Private mPopupForm As Form
        Private mCloser As OutsideClick
        Public Event BeforePopup As EventHandler
        Public Event Popup As EventHandler
        Public Event CloseUp As CloseUpEventHandler
        Public Event Closed As ClosedEventHandler

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupBase
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupBase)
            End Get
        End Property

        Public ReadOnly Property PopupForm As Form
            Get
                Return mPopupForm
            End Get
        End Property

        Public ReadOnly Property IsPopupOpen As Boolean
            Get
                Return mPopupForm IsNot Nothing AndAlso mPopupForm.Visible
            End Get
        End Property

        Public Overrides Sub PressButton(button As EditorButton)
            MyBase.PressButton(button)
            If button.Index = 0 Then
                If IsPopupOpen Then ClosePopup() Else ShowPopup()
            End If
        End Sub

        ''' <summary>Fills the drop-down window before it is shown.</summary>
        Protected MustOverride Sub FillPopup(form As Form)

        ''' <summary>Gives the contents back when the drop-down window closes.</summary>
        Protected Overridable Sub EmptyPopup(form As Form)
        End Sub

        Public Overridable Sub ShowPopup()
            If IsPopupOpen Then Return
            RaiseEvent BeforePopup(Me, EventArgs.Empty)
            Dim f As New PopupForm With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual, .KeyPreview = True}
            mPopupForm = f
            FillPopup(f)
            ' The contents' size, widened to PopupFormSize and PopupFormMinSize when those are larger.
            Dim sz = f.Size
            For Each s In {Properties.PopupFormSize, Properties.PopupFormMinSize}
                sz = New Size(Math.Max(sz.Width, s.Width), Math.Max(sz.Height, s.Height))
            Next
            f.Size = sz
            f.Location = PointToScreen(New Point(0, Height))
            AddHandler f.KeyDown, Sub(s, e) If e.KeyCode = Keys.Escape Then ClosePopup()
            mCloser = New OutsideClick(Me)
            Application.AddMessageFilter(mCloser)
            f.Show(FindForm())
            ' The popup's control takes the focus; Mono then gives it to a control clicked in the popup.
            FocusPopup()
            RaiseEvent Popup(Me, EventArgs.Empty)
        End Sub

        Public Sub ClosePopup()
            Dim f = mPopupForm
            If f Is Nothing Then Return
            mPopupForm = Nothing
            Application.RemoveMessageFilter(mCloser)
            ' Nothing is read back from these arguments afterwards, so a handler that changes
            ' their value or turns off AcceptValue changes nothing here, unlike DevExpress, where
            ' the editor takes that value or keeps its old one.
            RaiseEvent CloseUp(Me, New CloseUpEventArgs(EditValue))
            If f.ContainsFocus Then Focus()
            f.Hide()
            EmptyPopup(f)
            f.Dispose()
            RaiseEvent Closed(Me, New ClosedEventArgs())
        End Sub

        Private Sub FocusPopup()
            If mPopupForm.Controls.Count > 0 Then mPopupForm.Controls(0).Focus()
        End Sub

        ''' <summary>
        ''' Closes the drop-down when a mouse button goes down on a form other than the drop-down
        ''' (or a dialog it opened), outside the editor. One going down on the drop-down while the
        ''' focus is elsewhere brings the focus back into it first.
        ''' </summary>
        Private Class OutsideClick
            Implements IMessageFilter
            Private ReadOnly mEdit As PopupBaseEdit
            Public Sub New(edit As PopupBaseEdit)
                mEdit = edit
            End Sub
            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                If m.Msg <> &H201 AndAlso m.Msg <> &H204 AndAlso m.Msg <> &H207 Then Return False
                Dim c = Control.FromHandle(m.HWnd)
                Dim popup = mEdit.mPopupForm
                Dim form = c?.FindForm()
                If popup IsNot Nothing AndAlso form Is popup AndAlso Not popup.ContainsFocus Then mEdit.FocusPopup()
                If popup Is Nothing OrElse form Is Nothing OrElse form Is popup OrElse form.Owner Is popup Then Return False
                Do While c IsNot Nothing
                    If c Is mEdit Then Return False
                    c = c.Parent
                Loop
                mEdit.BeginInvoke(New Action(AddressOf mEdit.ClosePopup))
                Return False
            End Function
        End Class
    End Class

    ''' <summary>The drop-down window: shown without activating it, so that the editor's form stays active.</summary>
    Public Class PopupForm
        Inherits Form
        Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

    ''' <summary>Shows Properties.PopupControl in its drop-down window.</summary>
    Public Class PopupContainerEdit
        Inherits PopupBaseEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemPopupContainerEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPopupContainerEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPopupContainerEdit)
            End Get
        End Property

        Protected Overrides Sub FillPopup(form As Form)
            Dim pc = Properties.PopupControl
            If pc Is Nothing Then Return
            form.Size = If(pc.AutoSize, pc.GetPreferredSize(Size.Empty), pc.Size)
            pc.Dock = DockStyle.Fill
            form.Controls.Add(pc)
            pc.Visible = True
        End Sub

        Protected Overrides Sub EmptyPopup(form As Form)
            Dim pc = Properties.PopupControl
            If pc Is Nothing OrElse pc.Parent IsNot form Then Return
            form.Controls.Remove(pc)
            pc.Dock = DockStyle.None
            pc.Visible = False
        End Sub
    End Class

    ''' <summary>
    ''' A drop-down list on a ComboBox; Properties.Items holds the entries. EditValue keeps the value
    ''' last set even when no entry has it yet, and selects the entry as soon as one is added.
    ''' </summary>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit
        Private mValue As Object
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            AddHandler Combo.SelectedIndexChanged, Sub()
                                                       If Combo.SelectedIndex >= 0 Then mValue = ItemValue(Combo.SelectedItem)
                                                       RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                                                       OnEditValueChanged()
                                                   End Sub
            OnPropertiesChanged()
        End Sub

        Protected ReadOnly Property Combo As ComboBox
            Get
                Return CType(Editor, ComboBox)
            End Get
        End Property

        Protected Overrides Function CreateEditor() As Control
            Return New ComboBox
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        ''' <summary>The entries shown, in order.</summary>
        Protected Overridable Function Entries() As IEnumerable
            Return Properties.Items
        End Function

        ''' <summary>The value an entry stands for.</summary>
        Protected Overridable Function ItemValue(item As Object) As Object
            Return item
        End Function

        ''' <summary>The ComboBox draws its own arrow, so the drop-down buttons are not repeated.</summary>
        Protected Overrides Function ShowsButton(b As EditorButton) As Boolean
            Return MyBase.ShowsButton(b) AndAlso b.Kind <> ButtonPredefines.Combo
        End Function

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If Editor Is Nothing Then Return
            Dim value = mValue
            Combo.BeginUpdate()
            Combo.Items.Clear()
            Combo.DropDownStyle = If(Properties.TextEditStyle = TextEditStyles.Standard AndAlso Not TypeOf Properties Is RepositoryItemImageComboBox, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            For Each it In Entries()
                Combo.Items.Add(it)
            Next
            Combo.EndUpdate()
            If value IsNot Nothing Then EditValue = value
        End Sub

        Public Property SelectedIndex As Integer
            Get
                Return Combo.SelectedIndex
            End Get
            Set(value As Integer)
                Combo.SelectedIndex = value
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Return Combo.SelectedItem
            End Get
            Set(value As Object)
                Combo.SelectedItem = value
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                If Combo.SelectedIndex >= 0 Then Return ItemValue(Combo.SelectedItem)
                If Combo.DropDownStyle = ComboBoxStyle.DropDown Then Return Text
                Return mValue
            End Get
            Set(value As Object)
                mValue = value
                For i = 0 To Combo.Items.Count - 1
                    If Object.Equals(ItemValue(Combo.Items(i)), value) Then
                        Combo.SelectedIndex = i
                        Return
                    End If
                Next
                Combo.SelectedIndex = -1
                If Combo.DropDownStyle = ComboBoxStyle.DropDown Then Text = If(value Is Nothing, "", value.ToString())
            End Set
        End Property

        ''' <summary>
        ''' Only drops down the ComboBox's own list: none of this class's popup events are raised
        ''' and ClosePopup never runs, though DevExpress raises Popup and CloseUp for a combo box
        ''' too.
        ''' </summary>
        Public Overrides Sub ShowPopup()
            Combo.DroppedDown = True
        End Sub

        Protected Overrides Sub FillPopup(form As Form)
        End Sub
    End Class

    ''' <summary>A ComboBoxEdit whose items carry a description and a value; EditValue is the value.</summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemImageComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Protected Overrides Function Entries() As IEnumerable
            Return Properties.Items
        End Function

        Protected Overrides Function ItemValue(item As Object) As Object
            Return CType(item, ImageComboBoxItem).Value
        End Function
    End Class

    ''' <summary>A number between Properties.MinValue and MaxValue, on a NumericUpDown.</summary>
    Public Class SpinEdit
        Inherits TextEdit
        Private mRaisedValue As Decimal

        Public Sub New()
            AddHandler Spin.ValueChanged, Sub() OnEditValueChanged()
            OnPropertiesChanged()
        End Sub

        Private ReadOnly Property Spin As NumericUpDown
            Get
                Return CType(Editor, NumericUpDown)
            End Get
        End Property

        Protected Overrides Function CreateEditor() As Control
            Return New NumericUpDown With {.Minimum = Decimal.MinValue, .Maximum = Decimal.MaxValue}
        End Function

        Protected Overrides Function CreateRepositoryItem() As RepositoryItem
            Return New RepositoryItemSpinEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property

        ''' <summary>MinValue = MaxValue (both 0 by default) means no bounds.</summary>
        Protected Overrides Sub OnPropertiesChanged()
            If Editor Is Nothing Then Return
            Dim p = Properties
            If p.MinValue < p.MaxValue Then
                Spin.Minimum = p.MinValue
                Spin.Maximum = p.MaxValue
            Else
                Spin.Minimum = Decimal.MinValue
                Spin.Maximum = Decimal.MaxValue
            End If
            Spin.DecimalPlaces = If(p.IsFloatValue, 2, 0)
            Spin.ReadOnly = p.ReadOnly
        End Sub

        ''' <summary>The value's own text: a whole number shows no decimals, as the real editor does.</summary>
        Public Overrides Property Text As String
            Get
                If Editor Is Nothing Then Return MyBase.Text
                Return CDbl(Value).ToString()
            End Get
            Set(value As String)
                MyBase.Text = value
            End Set
        End Property

        ''' <summary>Follows the text as it is typed: Mono's NumericUpDown takes typed text in only now and then.</summary>
        Public Property Value As Decimal
            Get
                Dim typed As Decimal
                If Not Decimal.TryParse(Spin.Text, typed) Then Return Spin.Value
                Return Math.Min(Math.Max(typed, Spin.Minimum), Spin.Maximum)
            End Get
            Set(value As Decimal)
                Spin.Value = Math.Min(Math.Max(value, Spin.Minimum), Spin.Maximum)
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return Value
            End Get
            Set(value As Object)
                Me.Value = If(value Is Nothing, 0D, CDec(value))
            End Set
        End Property

        ''' <summary>
        ''' As DevExpress does, EditValueChanged only when the value really changes: not on every text
        ''' write, nor for a text that is no number (reading Value then would have Mono put back the old one).
        ''' </summary>
        Protected Overrides Sub OnEditValueChanged()
            Dim typed As Decimal
            If Not Decimal.TryParse(Spin.Text, typed) OrElse Value = mRaisedValue Then Return
            mRaisedValue = Value
            MyBase.OnEditValueChanged()
        End Sub
    End Class

    ''' <summary>
    ''' A check box (or a radio button with CheckStyle Radio). Each change raises EditValueChanging,
    ''' which may cancel it, then CheckedChanged and EditValueChanged. Checking one of several
    ''' editors with the same RadioGroupIndex (not -1) in one parent unchecks the others.
    ''' </summary>
    Public Class CheckEdit
        Inherits CheckBox
        Public Event EditValueChanged As EventHandler
        Public Event EditValueChanging As ChangingEventHandler
        Public ReadOnly Property Properties As New RepositoryItemCheckEdit
        Public Shadows ReadOnly Property Appearance As AppearanceObject
        Public Property StyleController As Object
        Public Property MenuManager As Object

        ''' <summary>True while the user works in the editor (it has the focus).</summary>
        Public ReadOnly Property IsEditorActive As Boolean
            Get
                Return Focused
            End Get
        End Property

        Public Sub New()
            AutoCheck = False
            Appearance = AppearanceLink.Create(Me)
            AddHandler Properties.PropertiesChanged, Sub() MyBase.Text = Properties.Caption
        End Sub

        Public Overrides Property Text As String
            Get
                Return Properties.Caption
            End Get
            Set(value As String)
                Properties.Caption = value
            End Set
        End Property

        Public Shadows Property Checked As Boolean
            Get
                Return MyBase.Checked
            End Get
            Set(value As Boolean)
                If value = MyBase.Checked Then Return
                Dim e As New ChangingEventArgs()
                RaiseEvent EditValueChanging(Me, e)
                If e.Cancel Then Return
                MyBase.Checked = value
                If value AndAlso Properties.RadioGroupIndex <> -1 AndAlso Parent IsNot Nothing Then
                    For Each c In Parent.Controls.OfType(Of CheckEdit)()
                        If c IsNot Me AndAlso c.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then c.Checked = False
                    Next
                End If
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = CBool(value)
            End Set
        End Property

        ''' <summary>CheckStyle Radio draws a round check mark.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Properties.CheckStyle <> CheckStyles.Radio Then
                MyBase.OnPaint(e)
                Return
            End If
            e.Graphics.Clear(BackColor)
            ControlPaint.DrawRadioButton(e.Graphics, New Rectangle(0, (Height - 13) \ 2, 13, 13), If(Checked, ButtonState.Checked, ButtonState.Normal))
            TextRenderer.DrawText(e.Graphics, Text, Font, New Rectangle(17, 0, Math.Max(0, Width - 17), Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End Sub

        ''' <summary>A click toggles the check; a radio-style editor in a group only checks.</summary>
        Protected Overrides Sub OnClick(e As EventArgs)
            If Properties.RadioGroupIndex <> -1 Then
                Checked = True
            Else
                Checked = Not Checked
            End If
            MyBase.OnClick(e)
        End Sub
    End Class

    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize
        Public Property StyleController As Object
        Public Property MenuManager As Object
        Public Property ToolTip As String
        Public Property ToolTipTitle As String
        Public ReadOnly Property Appearance As AppearanceObject
        Public Sub New()
            Appearance = AppearanceLink.Create(Me)
            IntegralHeight = False
        End Sub
        Public ReadOnly Property ItemCount As Integer
            Get
                Return Items.Count
            End Get
        End Property
        ''' <summary>
        ''' Any style but NoBorder reads back as Default and is drawn as a single line, so a
        ''' particular border style set here is not kept, as DevExpress keeps it.
        ''' </summary>
        Public Shadows Property BorderStyle As BorderStyles
            Get
                Return If(MyBase.BorderStyle = Windows.Forms.BorderStyle.None, BorderStyles.NoBorder, BorderStyles.Default)
            End Get
            Set(value As BorderStyles)
                MyBase.BorderStyle = If(value = BorderStyles.NoBorder, Windows.Forms.BorderStyle.None, Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ImageListBoxControl
        Inherits ListBoxControl
        ''' <summary>
        ''' ImageList is stored only; items are drawn as plain ListBox text with no image, unlike
        ''' DevExpress's image list box.
        ''' </summary>
        Public Property ImageList As Object
    End Class

    ''' <summary>A progress bar; Position is its value between Properties.Minimum and Maximum.</summary>
    Public Class ProgressBarControl
        Inherits ProgressBar
        Public ReadOnly Property Properties As New RepositoryItemProgressBar
        Public Property StyleController As Object
        Public Property MenuManager As Object
        Public Sub New()
            AddHandler Properties.PropertiesChanged, Sub()
                                                         Minimum = Properties.Minimum
                                                         Maximum = Properties.Maximum
                                                     End Sub
        End Sub
        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(v As Integer)
                Value = Math.Min(Math.Max(v, Minimum), Maximum)
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraEditors.ButtonsPanelControl
    ' Imported by frmMain; nothing of it is used.
    Friend Module ButtonsPanelNamespace
    End Module
End Namespace
