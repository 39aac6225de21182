Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports FENTEDOR.Toolbox
Imports FENTEDOR.Toolbox.Colors
Imports TbMessageBox = FENTEDOR.Toolbox.MessageBox

Namespace Toolbox

''' <summary>Finds controls by name and answers the dialogs the library opens.</summary>
Friend Module UI
    ''' <summary>
    ''' Controls.Find with searchAllChildren set to True searches the whole subtree and returns
    ''' every match; only the first is used. No match throws on the (0) index, and a match of
    ''' another control type fails the CType cast.
    ''' </summary>
    Public Function Find(Of T As Control)(root As Control, name As String) As T
        Return CType(root.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' DoEvents after PerformClick lets the messages posted by the click's handlers run before the
    ''' test reads state.
    ''' </summary>
    Public Sub Click(root As Control, name As String)
        Find(Of Button)(root, name).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>A shown form holding the control.</summary>
    Public Function Host(c As Control) As Form
        ' Manual start position and a fixed size keep the host form's layout the same on every
        ' run. Show and DoEvents create the handles and run layout before the test touches the
        ' control. Callers close the returned form at the end of each test.
        Dim f As New Form With {.StartPosition = FormStartPosition.Manual, .Size = New Size(400, 300)}
        c.Location = New Point(10, 10)
        f.Controls.Add(c)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Answers the next modal dialogs in turn, each once it has been shown for a moment (so its
    ''' Shown handlers have run). Returns the titles of the dialogs answered.
    ''' </summary>
    Public Function Answer(ParamArray answers As Action(Of Form)()) As List(Of String)
        ' Call this before the code that opens the dialogs, because ShowDialog and Show block. The
        ' Windows Forms timer still ticks on the UI thread inside the modal loop. The returned
        ' list starts empty and only fills as dialogs are answered, so it is read after the
        ' blocking call returns.
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim titles As New List(Of String)
        ' Dialogs already picked stay in this list, so a form that is still open on a later tick
        ' is not answered twice.
        Dim seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 100}
        ' Two-tick cycle. One tick finds a dialog and stores it here, and the next tick answers
        ' it, so each dialog is visible for at least one 100 ms interval first.
        Dim pending As Form = Nothing
        AddHandler t.Tick, Sub()
                               If pending IsNot Nothing Then
                                   titles.Add(pending.Text)
                                   ' Answers are consumed in order, one per dialog. After the last
                                   ' one the timer stops, so any extra dialog is left unanswered.
                                   ' If fewer dialogs appear than answers were given, the timer
                                   ' keeps polling.
                                   queue.Dequeue()(pending)
                                   pending = Nothing
                                   If queue.Count = 0 Then t.Stop()
                                   Return
                               End If
                               ' LastOrDefault takes the latest matching entry in
                               ' Application.OpenForms, which is the form opened most recently
                               ' that is modal, visible and not yet answered.
                               pending = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not seen.Contains(x))
                               If pending IsNot Nothing Then seen.Add(pending)
                           End Sub
        t.Start()
        Return titles
    End Function

    ''' <summary>The editor button (a Windows Forms button inside the editor) for Buttons(index).</summary>
    Public Sub PressEditorButton(ed As ButtonEdit, index As Integer)
        ' The button is matched by reference: the Windows Forms Button whose Tag is this exact
        ' EditorButton object. The walk is depth-first over every descendant of the editor, and
        ' First throws if no Button carries that Tag.
        Dim eb = ed.Properties.Buttons(index)
        Dim all As New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each ch As Control In c.Controls
                                                 walk(ch)
                                             Next
                                         End Sub
        walk(ed)
        CType(all.First(Function(c) TypeOf c Is Button AndAlso c.Tag Is eb), Button).PerformClick()
        Application.DoEvents()
    End Sub
End Module

''' <summary>
''' Message box, font dialog and installed-font listing, each driven through its real modal dialog.
''' </summary>
Public Class DialogTests

    ''' <summary>
    ''' The button names follow position within the button set. For example, btn01 is Cancel in
    ''' OKCancel and No in YesNo, and btn02 is Ignore in AbortRetryIgnore.
    ''' </summary>
    <Theory>
    <InlineData(MessageBoxButtons.OK, "btn00", "OK", DialogResult.OK)>
    <InlineData(MessageBoxButtons.OKCancel, "btn01", "Cancel", DialogResult.Cancel)>
    <InlineData(MessageBoxButtons.AbortRetryIgnore, "btn02", "Ignore", DialogResult.Ignore)>
    <InlineData(MessageBoxButtons.RetryCancel, "btn00", "Retry", DialogResult.Retry)>
    <InlineData(MessageBoxButtons.YesNo, "btn01", "No", DialogResult.No)>
    <InlineData(MessageBoxButtons.YesNoCancel, "btn00", "Yes", DialogResult.Yes)>
    Public Sub MessageBox_ReturnsClickedButtonsResult(buttons As MessageBoxButtons, button As String, caption As String, expected As DialogResult)
        ' The caption is captured while the dialog is open and asserted only after Show has
        ' returned.
        Dim shownCaption = ""
        Dim titles = Answer(Sub(f)
                                shownCaption = Find(Of Button)(f, button).Text
                                Click(f, button)
                            End Sub)
        Assert.Equal(expected, TbMessageBox.Show("Title", "Message", buttons))
        ' Exactly one dialog was answered, and its title bar shows the first argument passed to
        ' Show.
        Assert.Equal({"Title"}, titles)
        Assert.Equal(caption, shownCaption)
    End Sub

    <Fact> Public Sub FontDialog_OkReturnsChosenFont_CancelKeepsOld()
        ' Fully qualified, because System.Windows.Forms is also imported and has its own
        ' FontDialog.
        Dim fd As New FENTEDOR.Toolbox.FontDialog()
        Answer(Sub(f)
                   ' The test relies on the DejaVu Serif family being installed. The size is
                   ' entered as combo text rather than picked from the list.
                   Find(Of ComboBox)(f, "lstFonts").SelectedItem = "DejaVu Serif"
                   Find(Of ComboBox)(f, "lstSizes").Text = "14"
                   Find(Of CheckEdit)(f, "chkBold").Checked = True
                   Click(f, "btnOK")
               End Sub)
        Assert.Equal(DialogResult.OK, fd.ShowDialog())
        Dim chosen = fd.Font
        Assert.Equal(("DejaVu Serif", 14.0F, FontStyle.Bold), (chosen.Name, chosen.Size, chosen.Style))

        ' Second round on the same dialog object: Italic is ticked, then the dialog is cancelled.
        Answer(Sub(f)
                   Find(Of CheckEdit)(f, "chkItalic").Checked = True
                   Click(f, "btnCancel")
               End Sub)
        Assert.Equal(DialogResult.Cancel, fd.ShowDialog())
        ' Cancel leaves the very same Font instance in place, not an equal copy.
        Assert.Same(chosen, fd.Font)
    End Sub

    <Fact> Public Sub Fonts_GetInstalledFonts_ListsFamilies()
        Dim names = Fonts.GetInstalledFonts()
        ' The count matching InstalledFontCollection shows one name per installed family.
        Assert.Equal(New Drawing.Text.InstalledFontCollection().Families.Length, names.Count)
        Assert.Contains("DejaVu Sans", names)
    End Sub

End Class

''' <summary>
''' HotKey text, comparison and the dialog, selector and editor built on it. Constructor arguments,
''' as the assertions show, are Win, Shift, Ctrl, Alt, then the key.
''' </summary>
Public Class HotKeyTests

    <Fact> Public Sub HotKey_TextModifiersAndEquality()
        Dim k As New HotKey(True, True, True, False, Keys.A)
        Assert.Equal("Win + Ctrl + Shift + A", k.ToString())
        ' Win is absent from Modifiers and NumberOfModifiers, yet a Win-only key at the next
        ' assertion still counts for HasModifier.
        Assert.Equal("Ctrl+Shift", k.Modifiers())
        Assert.Equal(2, k.NumberOfModifiers())
        Assert.True(New HotKey(True, False, False, False, Keys.B).HasModifier())
        Assert.Equal("None", New HotKey().ToString())
        ' Win is not compared; Nothing is never equal.
        Assert.True(k = New HotKey(False, True, True, False, Keys.A))
        Assert.True(k <> New HotKey(False, True, True, True, Keys.A))
        Assert.False(k = Nothing)
        Assert.True(k <> Nothing)
    End Sub

    ''' <summary>
    ''' Three dialogs are answered in order: the first for SelectHotKey and one for each of the two
    ''' EditHotkey calls.
    ''' </summary>
    <Fact> Public Sub SelectAndEditHotkey_ThroughTheDialog()
        Dim prefilled = ""
        Dim titles = Answer(Sub(f)
                                Find(Of CheckEdit)(f, "chkControl").Checked = True
                                ' The key combo holds integer key codes, so the enum value is
                                ' converted with CInt.
                                Find(Of ImageComboBoxEdit)(f, "cbKeys").EditValue = CInt(Keys.K)
                                Click(f, "btnOK")
                            End Sub,
                            Sub(f)
                                ' Reads what the edit dialog opened with. For the Shift + F5 key
                                ' this gives "F5" plus "True", proving the existing key is
                                ' preloaded.
                                prefilled = Find(Of ImageComboBoxEdit)(f, "cbKeys").Text & Find(Of CheckEdit)(f, "chkShift").Checked.ToString()
                                Find(Of CheckEdit)(f, "chkAlt").Checked = True
                                Click(f, "btnOK")
                            End Sub,
                            Sub(f)
                                Find(Of CheckEdit)(f, "chkAlt").Checked = True
                                Click(f, "btnCancel")
                            End Sub)
        Assert.Equal("Ctrl + K", HotKey.SelectHotKey(Nothing).ToString())
        Dim key As New HotKey(False, True, False, False, Keys.F5)
        Assert.Equal("Alt + Shift + F5", HotKey.EditHotkey(Nothing, key).ToString())
        Assert.Equal("F5True", prefilled)
        ' The cancelled edit returns the passed instance itself.
        Assert.Same(key, HotKey.EditHotkey(Nothing, key))
        ' Still Shift + F5 after the earlier OK, so an accepted edit returns a new HotKey and
        ' leaves the argument unchanged.
        Assert.Equal("Shift + F5", key.ToString())
        Assert.Equal({"Select Key", "Select Key", "Select Key"}, titles)
    End Sub

    <Fact> Public Sub HotkeySelector_OkRefusesMissingModifierOrKey()
        ' The selector is the first child of the popup control.
        Dim ed As New HotKeyEditor()
        Dim f = Host(ed)
        ed.ShowPopup()
        Dim sel = ed.Properties.PopupControl.Controls(0)
        ' Set through late binding, because sel is typed only as Control.
        CObj(sel).IsModifierNeeded = True
        Find(Of ImageComboBoxEdit)(sel, "cbKeys").EditValue = CInt(Keys.A)
        ' The first OK has a key but no modifier and is refused with a "Modifiers" message. The
        ' second has Alt but key code 0 and gets a "Keys" message.
        Dim titles = Answer(Sub(m) Click(m, "btn00"))
        Click(sel, "btnOK")
        Find(Of CheckEdit)(sel, "chkAlt").Checked = True
        Find(Of ImageComboBoxEdit)(sel, "cbKeys").EditValue = 0
        Dim titles2 = Answer(Sub(m) Click(m, "btn00"))
        Click(sel, "btnOK")
        Assert.Equal({"Modifiers", "Keys"}, titles.Concat(titles2))
        ' Both refusals leave the popup open and the editor text empty.
        Assert.True(ed.IsPopupOpen)
        Assert.Equal("", ed.Text)
        f.Close()
    End Sub

    <Fact> Public Sub HotKeyEditor_PopupOkCancelAndClear()
        Dim ed As New HotKeyEditor()
        Dim f = Host(ed)
        ' The third argument is Ctrl, which is why chkControl shows as checked when the popup
        ' opens.
        ed.SelectedKey = New HotKey(False, False, True, False, Keys.A)
        PressEditorButton(ed, 0)
        Assert.True(ed.IsPopupOpen AndAlso ed.PopupForm.ContainsFocus)
        Dim sel = ed.Properties.PopupControl.Controls(0)
        Assert.True(Find(Of CheckEdit)(sel, "chkControl").Checked)
        Find(Of CheckEdit)(sel, "chkShift").Checked = True
        Find(Of ImageComboBoxEdit)(sel, "cbKeys").EditValue = CInt(Keys.B)
        Click(sel, "btnOK")
        Assert.False(ed.IsPopupOpen)
        Assert.Equal("Ctrl + Shift + B", ed.Text)

        ' Cancel, after an OK and after an earlier Cancel, discards the edit.
        For Each box In {"chkAlt", "chkWin"}
            ' The same selector instance is reused by each popup, so sel stays valid across
            ' openings.
            ed.ShowPopup()
            Find(Of CheckEdit)(sel, box).Checked = True
            Click(sel, "btnCancel")
            Assert.False(ed.IsPopupOpen)
            ' SelectedKey and the displayed text both keep the value from the last OK.
            Assert.Equal("Ctrl + Shift + B", ed.SelectedKey.ToString())
            Assert.Equal("Ctrl + Shift + B", ed.Text)
        Next

        ' Editor button 1 asks for confirmation in a "Remove Hotkey" dialog. Its first button is
        ' taken, and the key becomes "None".
        Dim titles = Answer(Sub(m) Click(m, "btn00"))
        PressEditorButton(ed, 1)
        Assert.Equal({"Remove Hotkey"}, titles)
        Assert.Equal("None", ed.Text)
        f.Close()
    End Sub

End Class

''' <summary>
''' Popup editors and tool strip items, each checked both on its own value and on the hosted control
''' it shows.
''' </summary>
Public Class EditorTests

    <Fact> Public Sub FontStyleEditor_SetsAndReportsStyles()
        Dim ed As New FontStyleEditor()
        Dim f = Host(ed)
        Dim changes = 0
        AddHandler ed.FontStyleChanged, Sub() changes += 1
        ' The first and third arguments map to Bold and Underline. One call raises
        ' FontStyleChanged once.
        ed.SetFontStyle(True, False, True, False)
        Assert.Equal(FontStyle.Bold Or FontStyle.Underline, ed.FontStyle)
        Assert.Equal("Bold, Underline", ed.Text)
        Assert.Equal(1, changes)

        ed.ShowPopup()
        Dim sel = ed.Properties.PopupControl.Controls(0)
        Assert.True(Find(Of CheckEdit)(sel, "chkUnderline").Checked)
        ' A click as Mono makes it: the button going down selects the box, going up clicks it.
        Dim italic = Find(Of CheckEdit)(sel, "chkItalic")
        italic.Select()
        ' Control.OnClick is protected, so it is invoked through reflection to raise Click on the
        ' already focused box.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(italic, {EventArgs.Empty})
        Assert.Equal(FontStyle.Bold Or FontStyle.Underline Or FontStyle.Italic, ed.FontStyle)
        Assert.Equal(2, changes)
        ' Regular clears every style, closes the popup and returns focus to the editor.
        Click(sel, "btnRegular")
        Assert.False(ed.IsPopupOpen)
        Assert.Equal(FontStyle.Regular, ed.FontStyle)
        Assert.True(ed.ContainsFocus)
        f.Close()
    End Sub

    <Fact> Public Sub AlignmentEditor_TakesTheSelectorsChoice()
        Dim ed As New AlignmentEditor()
        Dim f = Host(ed)
        PressEditorButton(ed, 0)
        ' The alignment buttons sit directly in PopupControl, with no inner selector control as in
        ' the other editors.
        Click(ed.Properties.PopupControl, "btnTL")
        Assert.False(ed.IsPopupOpen)
        Assert.Equal(ContentAlignment.TopLeft, ed.Alignment)
        Assert.Equal("TopLeft", ed.Text)
        f.Close()
    End Sub

    <Fact> Public Sub PaddingEditor_TakesTheControllersValues()
        Dim ed As New PaddingEditor()
        Dim f = Host(ed)
        ' Padding set before the popup opens is shown in its boxes, for example Right as 3.
        ed.ObjectPadding = New Padding(1, 2, 3, 4)
        ed.ShowPopup()
        Dim pc = ed.Properties.PopupControl
        Assert.Equal(3D, Find(Of SpinEdit)(pc, "txtRight").Value)
        Find(Of SpinEdit)(pc, "txtLeft").Value = 9
        ' No OK button is involved: closing the popup is enough to take the controller's values.
        ed.ClosePopup()
        Assert.Equal(New Padding(9, 2, 3, 4), ed.ObjectPadding)
        Assert.Equal(New Padding(9, 2, 3, 4).ToString(), ed.Text)
        f.Close()
    End Sub

    <Fact> Public Sub PaddingController_FollowsTheTypedText()
        Dim pc As New PaddingController()
        Dim f = Host(pc)
        ' Top's text box, cleared and then typed into.
        Dim box = Find(Of SpinEdit)(pc, "txtTop").Controls(0).Controls.OfType(Of TextBox)().Single()
        box.Text = ""
        For Each key In "11"
            ' SelectedText inserts one character at a time, as typing does. Top must read 11
            ' without the box being left or validated.
            box.SelectedText = key
        Next
        Assert.Equal(11, pc.ObjectPadding.Top)
        f.Close()
    End Sub

    ''' <summary>
    ''' Each item must follow its hosted control in both directions: setting the item updates the
    ''' control and vice versa.
    ''' </summary>
    <Fact> Public Sub ToolStripItems_FollowTheirHostedControls()
        Dim check As New ToolStripCheckBox With {.Text = "Snap"}
        Dim number As New ToolStripNumberEdit With {.MinValue = 0, .MaxValue = 50}
        Dim track As New ToolStripTrackBar With {.MinValue = 0, .MaxValue = 10}
        Dim strip As New ToolStrip
        strip.Items.AddRange({check, number, track})
        Dim f = Host(strip)
        Dim seen As New List(Of String)
        AddHandler check.CheckChanged, Sub() seen.Add("check")
        AddHandler number.ValueChanged, Sub() seen.Add("number")
        AddHandler track.ValueChanged, Sub() seen.Add("track")

        check.Checked = True
        Assert.True(CType(check.Control, CheckBox).Checked)
        Assert.Equal("Snap", check.Control.Text)
        CType(check.Control, CheckBox).Checked = False
        Assert.False(check.Checked)

        number.Value = 12
        Assert.Equal(12D, CType(number.Control, NumericUpDown).Value)
        CType(number.Control, NumericUpDown).Value = 30
        Assert.Equal(30.0, number.Value)

        ' 15 is above MaxValue 10, and the hosted TrackBar holds 10.
        track.Value = 15
        Assert.Equal(10, CType(track.Control, TrackBar).Value)
        CType(track.Control, TrackBar).Value = 4
        Assert.Equal(4, track.Value)
        ' Distinct shows only that each event fired at least once and that they first fired in
        ' this order, not how many times.
        Assert.Equal({"check", "number", "track"}, seen.Distinct())
        f.Close()
    End Sub

End Class

''' <summary>
''' List view items for files and folders, colour-model conversions, and value equality.
''' </summary>
Public Class ValueTests

    <Fact> Public Sub ExtendedListViewItem_FileFolderAndMissingPath()
        ' A folder with a new GUID in its name keeps runs from colliding in the temporary
        ' directory.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "elvi_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Dim file = IO.Path.Combine(dir, "Data.TXT")
        ' New Byte(1535) has 1536 elements, since VB gives the upper bound. 1536 / 1024 is shown
        ' as "1.5 KB".
        IO.File.WriteAllBytes(file, New Byte(1535) {})

        Dim item As New ExtendedListViewItem(file)
        Assert.Equal({"Data.TXT", file, "1.5 KB"}, item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        ' The extension comes back lower-cased: ".TXT" gives ".txt".
        Assert.Equal(".txt", item.GetExtension())
        ' An explicit size argument is shown instead of the file's own length: 3 * 1024 * 1024
        ' gives "3 MB".
        Assert.Equal("3 MB", New ExtendedListViewItem(file, 3 * 1024 * 1024).SubItems(2).Text)

        Dim folder As New ExtendedListViewItem(dir)
        Assert.True(folder.IsDirectory())
        Assert.Equal("", folder.SubItems(2).Text)

        Dim missing As New ExtendedListViewItem(IO.Path.Combine(dir, "none.txt"))
        Assert.False(missing.ItemExists())
        ' A missing path keeps its file name but has empty size and extension.
        Assert.Equal(("none.txt", "", ""), (missing.Text, missing.SubItems(2).Text, missing.GetExtension()))
        IO.Directory.Delete(dir, True)
    End Sub

    <Fact> Public Sub ColourModels_ToAndFromRgb()
        Dim orange As New RGB(255, 128, 0)
        Dim white As New RGB(255, 255, 255)
        Dim rgbOf = Function(c As RGB) String.Format("{0},{1},{2}", c.Red, c.Green, c.Blue)

        Assert.Equal("#FF8000", orange.ToHEX())
        ' Three-digit hex doubles each digit: F80 becomes FF8800, which is 255,136,0.
        Assert.Equal("255,136,0", rgbOf(New HEX("F80").ToRGB()))

        Dim hsb = New RGB(255, 0, 0).ToHSB()
        Assert.Equal((0.0, 1.0, 1.0), (CDbl(hsb.Hue), CDbl(hsb.Saturation), CDbl(hsb.Brightness)))
        Assert.Equal("0,255,0", rgbOf(New HSB(120, 1, 1).ToRGB()))

        Dim hsl = New RGB(255, 0, 0).ToHSL()
        Assert.Equal((0.0, 1.0, 0.5), (CDbl(hsl.Hue), CDbl(hsl.Saturation), CDbl(hsl.Luminance)))
        Assert.Equal("0,0,255", rgbOf(New HSL(240, 1, 0.5).ToRGB()))

        Dim hsv As HSV = New RGB(0, 255, 0).ToHSV()
        Assert.Equal((120.0, 1.0, 1.0), (hsv.H, hsv.S, hsv.V))
        ' At hue 90 red is 1 - (90 - 60) / 60 = 0.5, and 0.5 * 255 = 127.5 rounds to 128.
        Assert.Equal("128,255,0", rgbOf(New HSV(90, 1, 1).ToRGB()))

        Dim cmyk = orange.ToCMYK()
        ' For orange, K = 1 - max = 0 and M = 1 - 128 / 255 ≈ 0.498. The reverse takes 0.5 * 255 =
        ' 127.5 back to 128.
        Assert.Equal((0.0, 0.498, 1.0, 0.0), (CDbl(cmyk.Cyan), Math.Round(CDbl(cmyk.Magenta), 3), CDbl(cmyk.Yellow), CDbl(cmyk.Black)))
        Assert.Equal("255,128,0", rgbOf(New CMYK(0, 0.5, 1, 0).ToRGB()))

        Dim yuv = white.ToYUV()
        Assert.Equal((1.0, 0.0, 0.0), (Math.Round(CDbl(yuv.Y), 3), Math.Round(CDbl(yuv.U), 3), Math.Round(CDbl(yuv.V), 3)))
        Assert.Equal("255,255,255", rgbOf(New YUV(1, 0, 0).ToRGB()))

        Dim ycc = white.ToYCbCr()
        Assert.Equal((1.0F, 0.0F, 0.0F), (CSng(Math.Round(ycc.Y, 3)), CSng(Math.Round(ycc.Cb, 3)), CSng(Math.Round(ycc.Cr, 3))))
        Assert.Equal("255,255,255", rgbOf(New YCbCr(1, 0, 0).ToRGB()))

        ' White in XYZ is the reference white 0.9505, 1, 1.089, and converts back to white.
        Dim xyz = white.ToXYZ()
        Assert.Equal((0.9505, 1.0, 1.089), (Math.Round(xyz.X, 4), Math.Round(xyz.Y, 4), Math.Round(xyz.Z, 4)))
        Assert.Equal("255,255,255", rgbOf(New CIEXYZ(0.9505, 1, 1.089).ToRGB()))
        Assert.Equal("255,128,0", rgbOf(orange.ToXYZ().ToRGB()))

        Dim lab = white.ToLab()
        ' White is L 100 with no chroma, and Lab 0,0,0 is black.
        Assert.Equal((100, 0, 0), (lab.L, lab.A, lab.B))
        Assert.Equal("0,0,0", rgbOf(New CIELab(0, 0, 0).ToRGB()))
    End Sub

    <Fact> Public Sub Lab_BackToRgb_ThroughTheReferenceWhite()
        For Each c In {New RGB(255, 128, 0), New RGB(128, 128, 128), New RGB(255, 255, 255)}
            Dim back = c.ToLab().ToRGB()
            For Each d In {back.Red - c.Red, back.Green - c.Green, back.Blue - c.Blue}
                ' A Lab round trip may drift each channel by at most one step.
                Assert.InRange(CInt(d), -1, 1)
            Next
        Next
    End Sub

    ''' <summary>Each compound colour's hue lies at its offset from the source hue, round the circle.</summary>
    <Fact> Public Sub CompoundColors_HuesAtTheirOffsets()
        ' Offsets are listed in the order CompoundColors returns its colours, so Zip pairs each
        ' colour with its own offset.
        Dim offsets As New Dictionary(Of Enums.CompoundModes, Integer()) From {
            {Enums.CompoundModes.SplitComplements, {135, 0, -135}}, {Enums.CompoundModes.Triads, {0, 120, -120}},
            {Enums.CompoundModes.Tetrads, {0, 90, 180, -90}}, {Enums.CompoundModes.Quintads, {0, 72, 144, 216, 288}},
            {Enums.CompoundModes.Analogous, {45, 0, -45}}}
        For Each source In {New RGB(255, 128, 0), New RGB(51, 102, 153)}
            Dim h0 = CType(source.ToHSV(), HSV).H
            For Each mode In offsets.Keys
                Dim hues = source.CompoundColors(mode).Select(Function(c) CType(New RGB(c).ToHSV(), HSV).H)
                ' VB Mod keeps the dividend's sign, so 540 is added before the second Mod to wrap
                ' any difference into -180 to 180. For h = 10, h0 = 350, o = 0: -340 + 540 = 200,
                ' and 200 - 180 = 20. The 1.5-degree tolerance absorbs rounding to whole RGB
                ' values.
                Assert.All(hues.Zip(offsets(mode), Function(h, o) ((h - h0 - o) Mod 360 + 540) Mod 360 - 180), Sub(d As Double) Assert.InRange(d, -1.5, 1.5))
            Next
        Next
    End Sub

    <Fact> Public Sub Hsl_FractionsPercentsAndConstructors()
        Dim rgbOf = Function(c As RGB) String.Format("{0},{1},{2}", c.Red, c.Green, c.Blue)
        Dim hsl As New HSL With {.H = 0.5, .S = 0.5, .L = 0.25}
        Assert.Equal((0.5, 0.25, 0.5, 0.25), (hsl.S, hsl.L, CDbl(hsl.Saturation), CDbl(hsl.Luminance)))
        ' H is a fraction of the circle, so 0.5 is 180 degrees. C = 0.5 * 0.5 = 0.25 and m =
        ' 0.125, giving R = 31.9 → 32 and G = B = 95.6 → 96.
        Assert.Equal("32,96,96", rgbOf(hsl.ToRGB()))
        ' Values above 1 are read as percents; beyond 100 they clamp to 1, and negatives clamp to
        ' 0.
        hsl.S = 50
        hsl.L = 25
        Assert.Equal((0.5, 0.25), (hsl.S, hsl.L))
        hsl.S = 150
        hsl.L = -5
        Assert.Equal((1.0, 0.0), (hsl.S, hsl.L))
        Assert.Equal("255,165,0", rgbOf(New HSL(Color.Orange).ToRGB()))
        Assert.Equal("255,165,0", rgbOf(New HSL("#FFA500").ToRGB()))
    End Sub

    <Fact> Public Sub OutOfRange_ClampedToRgb_Hue360IsRed()
        Dim rgbOf = Function(c As RGB) String.Format("{0},{1},{2}", c.Red, c.Green, c.Blue)
        ' Hue 360 wraps round to 0, which is red.
        Assert.Equal("255,0,0", rgbOf(New HSB(360, 1, 1).ToRGB()))
        ' Channels that overshoot the range are clamped: Y 1 with V 0.615 pushes red past 255, and
        ' red is held at 255.
        Assert.Equal("255,164,255", rgbOf(New YUV(1, 0, 0.615).ToRGB()))
        Assert.Equal("200,0,255", rgbOf(New CIELab(50, 100, -100).ToRGB()))
    End Sub

    <Fact> Public Sub RgbAndYuv_AsDictionaryKeys()
        ' Lookups use new but equal instances, so RGB and YUV must compare and hash by value.
        Dim d As New Dictionary(Of Object, String) From {{New RGB(200, 200, 200), "rgb"}, {New YUV(0.5, 0.1, 0.2), "yuv"}}
        Assert.Equal("rgb", d(New RGB(200, 200, 200)))
        Assert.Equal("yuv", d(New YUV(0.5, 0.1, 0.2)))
    End Sub

End Class

End Namespace
