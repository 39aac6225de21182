Namespace FENTEDOR.PDF.SplitMerge
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim TextEditImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim TextEditImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.bbiWhatsNew.Caption = ResourceLookup.StringTable.GetString(54116)
        Me.bbiWhatsNew.Id = 26
        Me.bbiWhatsNew.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(54140)), System.Drawing.Image)
        Me.bbiWhatsNew.Name = ResourceLookup.StringTable.GetString(54204)
        Me.BarButtonItem9.Caption = ResourceLookup.StringTable.GetString(54230)
        Me.BarButtonItem9.Id = 15
        Me.BarButtonItem9.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(54266)), System.Drawing.Image)
        Me.BarButtonItem9.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.BarButtonItem9.Name = ResourceLookup.StringTable.GetString(54336)
        Me.BarButtonItem11.Caption = ResourceLookup.StringTable.GetString(54368)
        Me.BarButtonItem11.Id = 17
        Me.BarButtonItem11.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        Me.BarButtonItem11.ImageOptions.SvgImage = CType(resources.GetObject(ResourceLookup.StringTable.GetString(54400)), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem11.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.BarButtonItem11.Name = ResourceLookup.StringTable.GetString(54478)
        Me.BarButtonItem10.Caption = ResourceLookup.StringTable.GetString(54512)
        Me.BarButtonItem10.Id = 16
        Me.BarButtonItem10.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(54542)), System.Drawing.Image)
        Me.BarButtonItem10.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.BarButtonItem10.Name = ResourceLookup.StringTable.GetString(54614)
        Me.BarButtonItem8.Caption = ResourceLookup.StringTable.GetString(35164)
        Me.BarButtonItem8.Id = 14
        Me.BarButtonItem8.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(54648)), System.Drawing.Image)
        Me.BarButtonItem8.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.BarButtonItem8.Name = ResourceLookup.StringTable.GetString(54718)
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(950, 28)
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 610)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(950, 0)
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 28)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 582)
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(950, 28)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 582)
        Me.SkinBarSubItem1.Caption = ResourceLookup.StringTable.GetString(54750)
        Me.SkinBarSubItem1.Id = 20
        Me.SkinBarSubItem1.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.SkinBarSubItem1.Name = ResourceLookup.StringTable.GetString(54766)
        Me.nfMain.AllowTransitionAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.nfMain.Controls.Add(Me.npSplit)
        Me.nfMain.Controls.Add(Me.npMerge)
        Me.nfMain.Controls.Add(Me.NavigationPage1)
        Me.nfMain.Controls.Add(Me.NavigationPage2)
        Me.nfMain.Controls.Add(Me.NavigationPage3)
        Me.nfMain.Controls.Add(Me.NavigationPage4)
        Me.nfMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nfMain.Location = New System.Drawing.Point(0, 28)
        Me.nfMain.Name = ResourceLookup.StringTable.GetString(54800)
        Me.nfMain.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.npSplit, Me.npMerge, Me.NavigationPage1, Me.NavigationPage2, Me.NavigationPage3, Me.NavigationPage4})
        Me.nfMain.SelectedPage = Me.npSplit
        Me.nfMain.Size = New System.Drawing.Size(950, 582)
        Me.nfMain.TabIndex = 4
        Me.npSplit.Controls.Add(Me.LayoutControl1)
        Me.npSplit.Name = ResourceLookup.StringTable.GetString(54816)
        Me.npSplit.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.chkReset)
        Me.LayoutControl1.Controls.Add(Me.TableLayoutPanel1)
        Me.LayoutControl1.Controls.Add(Me.chkSinglePagePDF)
        Me.LayoutControl1.Controls.Add(Me.ToolStrip2)
        Me.LayoutControl1.Controls.Add(Me.ucSplitList)
        Me.LayoutControl1.Controls.Add(Me.chkNotSet)
        Me.LayoutControl1.Controls.Add(Me.txtFormat)
        Me.LayoutControl1.Controls.Add(Me.txtName)
        Me.LayoutControl1.Controls.Add(Me.lstPagesSplit)
        Me.LayoutControl1.Controls.Add(Me.txtRange)
        Me.LayoutControl1.Controls.Add(Me.txtFiles)
        Me.LayoutControl1.Controls.Add(Me.txtPages)
        Me.LayoutControl1.Controls.Add(Me.ProgressBarControl1)
        Me.LayoutControl1.Controls.Add(Me.btnSplit)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.pdfSplitView)
        Me.LayoutControl1.Controls.Add(Me.chkCustom)
        Me.LayoutControl1.Controls.Add(Me.chkNoFiles)
        Me.LayoutControl1.Controls.Add(Me.chkEveyPage)
        Me.LayoutControl1.Controls.Add(Me.LabelControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = ResourceLookup.StringTable.GetString(810)
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(606, 373, 250, 350))
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = ResourceLookup.StringTable.GetString(810)
        Me.chkReset.Location = New System.Drawing.Point(7, 551)
        Me.chkReset.MenuManager = Me.BarManager1
        Me.chkReset.Name = ResourceLookup.StringTable.GetString(54834)
        Me.chkReset.Properties.AllowFocused = False
        Me.chkReset.Properties.AutoHeight = False
        Me.chkReset.Properties.Caption = ResourceLookup.StringTable.GetString(54854)
        Me.chkReset.Size = New System.Drawing.Size(156, 24)
        Me.chkReset.StyleController = Me.LayoutControl1
        Me.chkReset.TabIndex = 31
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnClearRanges, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnRemoveRange, 0, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(284, 368)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(32, 0)
        Me.TableLayoutPanel1.Name = ResourceLookup.StringTable.GetString(30880)
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(32, 81)
        Me.TableLayoutPanel1.TabIndex = 30
        Me.btnClearRanges.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClearRanges.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(54912)), System.Drawing.Image)
        Me.btnClearRanges.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearRanges.Location = New System.Drawing.Point(1, 41)
        Me.btnClearRanges.Margin = New System.Windows.Forms.Padding(1)
        Me.btnClearRanges.Name = ResourceLookup.StringTable.GetString(54982)
        Me.btnClearRanges.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnClearRanges.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnClearRanges.Size = New System.Drawing.Size(30, 28)
        Me.btnClearRanges.TabIndex = 20
        Me.btnClearRanges.ToolTip = ResourceLookup.StringTable.GetString(47650)
        Me.btnRemoveRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRemoveRange.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(55014)), System.Drawing.Image)
        Me.btnRemoveRange.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRemoveRange.Location = New System.Drawing.Point(1, 11)
        Me.btnRemoveRange.Margin = New System.Windows.Forms.Padding(1)
        Me.btnRemoveRange.Name = ResourceLookup.StringTable.GetString(55084)
        Me.btnRemoveRange.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnRemoveRange.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnRemoveRange.Size = New System.Drawing.Size(30, 28)
        Me.btnRemoveRange.TabIndex = 21
        Me.btnRemoveRange.ToolTip = ResourceLookup.StringTable.GetString(55116)
        Me.chkSinglePagePDF.Location = New System.Drawing.Point(7, 245)
        Me.chkSinglePagePDF.MenuManager = Me.BarManager1
        Me.chkSinglePagePDF.Name = ResourceLookup.StringTable.GetString(55142)
        Me.chkSinglePagePDF.Properties.Caption = ResourceLookup.StringTable.GetString(55178)
        Me.chkSinglePagePDF.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkSinglePagePDF.Properties.RadioGroupIndex = 1
        Me.chkSinglePagePDF.Size = New System.Drawing.Size(280, 20)
        Me.chkSinglePagePDF.StyleController = Me.LayoutControl1
        Me.chkSinglePagePDF.TabIndex = 9
        Me.chkSinglePagePDF.TabStop = False
        Me.ToolStrip2.AutoSize = False
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnReloadSplit, Me.btnCloseSplitPdf, Me.ToolStripSeparator3, Me.btnFirstSplit, Me.btnPrevSplit, Me.txtPageStatusSplit, Me.btnNextSplit, Me.btnLastSplit, Me.ToolStripSeparator4, Me.btnSplitFrom, Me.btnSplitTo})
        Me.ToolStrip2.Location = New System.Drawing.Point(328, 69)
        Me.ToolStrip2.MaximumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip2.MinimumSize = New System.Drawing.Size(150, 25)
        Me.ToolStrip2.Name = ResourceLookup.StringTable.GetString(55204)
        Me.ToolStrip2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip2.Size = New System.Drawing.Size(612, 25)
        Me.ToolStrip2.TabIndex = 29
        Me.ToolStrip2.Text = ResourceLookup.StringTable.GetString(55204)
        Me.btnReloadSplit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnReloadSplit.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(55228)), System.Drawing.Image)
        Me.btnReloadSplit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnReloadSplit.Name = ResourceLookup.StringTable.GetString(55272)
        Me.btnReloadSplit.Size = New System.Drawing.Size(23, 22)
        Me.btnReloadSplit.Text = ResourceLookup.StringTable.GetString(55304)
        Me.btnCloseSplitPdf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCloseSplitPdf.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(55346)), System.Drawing.Image)
        Me.btnCloseSplitPdf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseSplitPdf.Name = ResourceLookup.StringTable.GetString(55394)
        Me.btnCloseSplitPdf.Size = New System.Drawing.Size(23, 22)
        Me.btnCloseSplitPdf.Text = ResourceLookup.StringTable.GetString(55430)
        Me.ToolStripSeparator3.Name = ResourceLookup.StringTable.GetString(55452)
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        Me.btnFirstSplit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFirstSplit.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(55494)), System.Drawing.Image)
        Me.btnFirstSplit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFirstSplit.Name = ResourceLookup.StringTable.GetString(55536)
        Me.btnFirstSplit.Size = New System.Drawing.Size(23, 22)
        Me.btnFirstSplit.Text = ResourceLookup.StringTable.GetString(55566)
        Me.btnPrevSplit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrevSplit.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(55590)), System.Drawing.Image)
        Me.btnPrevSplit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrevSplit.Name = ResourceLookup.StringTable.GetString(55630)
        Me.btnPrevSplit.Size = New System.Drawing.Size(23, 22)
        Me.btnPrevSplit.Text = ResourceLookup.StringTable.GetString(55658)
        Me.txtPageStatusSplit.Font = New System.Drawing.Font(ResourceLookup.StringTable.GetString(42950), 9.0!)
        Me.txtPageStatusSplit.Name = ResourceLookup.StringTable.GetString(55688)
        Me.txtPageStatusSplit.ReadOnly = True
        Me.txtPageStatusSplit.Size = New System.Drawing.Size(100, 25)
        Me.txtPageStatusSplit.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.btnNextSplit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNextSplit.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(55728)), System.Drawing.Image)
        Me.btnNextSplit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNextSplit.Name = ResourceLookup.StringTable.GetString(55768)
        Me.btnNextSplit.Size = New System.Drawing.Size(23, 22)
        Me.btnNextSplit.Text = ResourceLookup.StringTable.GetString(55796)
        Me.btnLastSplit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLastSplit.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(55818)), System.Drawing.Image)
        Me.btnLastSplit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLastSplit.Name = ResourceLookup.StringTable.GetString(55858)
        Me.btnLastSplit.Size = New System.Drawing.Size(23, 22)
        Me.btnLastSplit.Text = ResourceLookup.StringTable.GetString(55886)
        Me.ToolStripSeparator4.Name = ResourceLookup.StringTable.GetString(55908)
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.btnSplitFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSplitFrom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSplitFrom.Name = ResourceLookup.StringTable.GetString(55950)
        Me.btnSplitFrom.Size = New System.Drawing.Size(77, 22)
        Me.btnSplitFrom.Text = ResourceLookup.StringTable.GetString(55978)
        Me.btnSplitTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSplitTo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSplitTo.Name = ResourceLookup.StringTable.GetString(56010)
        Me.btnSplitTo.Size = New System.Drawing.Size(60, 22)
        Me.btnSplitTo.Text = ResourceLookup.StringTable.GetString(56034)
        Me.ucSplitList.Location = New System.Drawing.Point(10, 69)
        Me.ucSplitList.MinimumSize = New System.Drawing.Size(295, 0)
        Me.ucSplitList.Name = ResourceLookup.StringTable.GetString(56062)
        Me.ucSplitList.ShowCheck = False
        Me.ucSplitList.ShowSettings = True
        Me.ucSplitList.ShowState = True
        Me.ucSplitList.Size = New System.Drawing.Size(308, 115)
        Me.ucSplitList.TabIndex = 25
        Me.chkNotSet.Location = New System.Drawing.Point(12, 223)
        Me.chkNotSet.MenuManager = Me.BarManager1
        Me.chkNotSet.Name = ResourceLookup.StringTable.GetString(56088)
        Me.chkNotSet.Properties.AllowFocused = False
        Me.chkNotSet.Properties.Caption = ResourceLookup.StringTable.GetString(56110)
        Me.chkNotSet.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkNotSet.Properties.RadioGroupIndex = 1
        Me.chkNotSet.Size = New System.Drawing.Size(304, 20)
        Me.chkNotSet.StyleController = Me.LayoutControl1
        Me.chkNotSet.TabIndex = 9
        Me.chkNotSet.TabStop = False
        Me.txtFormat.EditValue = ResourceLookup.StringTable.GetString(56128)
        Me.txtFormat.Location = New System.Drawing.Point(165, 504)
        Me.txtFormat.MenuManager = Me.BarManager1
        Me.txtFormat.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtFormat.Name = ResourceLookup.StringTable.GetString(56166)
        Me.txtFormat.Properties.AllowFocused = False
        TextEditImageOptions1.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        TextEditImageOptions1.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(33654)), System.Drawing.Image)
        Me.txtFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, TextEditImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtFormat.Properties.Items.AddRange(New Object() {ResourceLookup.StringTable.GetString(56128), ResourceLookup.StringTable.GetString(47774)})
        Me.txtFormat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtFormat.Size = New System.Drawing.Size(151, 24)
        Me.txtFormat.StyleController = Me.LayoutControl1
        Me.txtFormat.TabIndex = 24
        Me.txtName.Location = New System.Drawing.Point(12, 504)
        Me.txtName.MenuManager = Me.BarManager1
        Me.txtName.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtName.Name = ResourceLookup.StringTable.GetString(56188)
        EditorButtonImageOptions2.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(56206)), System.Drawing.Image)
        ToolTipTitleItem2.Text = ResourceLookup.StringTable.GetString(56272)
        ToolTipItem2.LeftIndent = 6
        ToolTipItem2.Text = ResourceLookup.StringTable.GetString(56286)
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.txtName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtName.Size = New System.Drawing.Size(149, 24)
        Me.txtName.StyleController = Me.LayoutControl1
        Me.txtName.TabIndex = 23
        Me.lstPagesSplit.Enabled = False
        Me.lstPagesSplit.ItemHeight = 24
        Me.lstPagesSplit.Location = New System.Drawing.Point(12, 368)
        Me.lstPagesSplit.Name = ResourceLookup.StringTable.GetString(56360)
        Me.lstPagesSplit.Size = New System.Drawing.Size(268, 81)
        Me.lstPagesSplit.StyleController = Me.LayoutControl1
        Me.lstPagesSplit.TabIndex = 19
        Me.txtRange.Enabled = False
        Me.txtRange.Location = New System.Drawing.Point(107, 305)
        Me.txtRange.MenuManager = Me.BarManager1
        Me.txtRange.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtRange.Name = ResourceLookup.StringTable.GetString(56390)
        TextEditImageOptions3.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        TextEditImageOptions3.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(56410)), System.Drawing.Image)
        ToolTipTitleItem4.Text = ResourceLookup.StringTable.GetString(56476)
        ToolTipItem4.LeftIndent = 6
        ToolTipItem4.Text = ResourceLookup.StringTable.GetString(56492)
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        SuperToolTip4.Items.Add(ToolTipItem4)
        EditorButtonImageOptions4.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(56604)), System.Drawing.Image)
        Me.txtRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, TextEditImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, SuperToolTip4, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtRange.Size = New System.Drawing.Size(209, 24)
        Me.txtRange.StyleController = Me.LayoutControl1
        Me.txtRange.TabIndex = 18
        Me.txtFiles.EditValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtFiles.Enabled = False
        Me.txtFiles.Location = New System.Drawing.Point(107, 277)
        Me.txtFiles.MenuManager = Me.BarManager1
        Me.txtFiles.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtFiles.Name = ResourceLookup.StringTable.GetString(56670)
        Me.txtFiles.Properties.AutoHeight = False
        Me.txtFiles.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFiles.Properties.Mask.EditMask = ResourceLookup.StringTable.GetString(56690)
        Me.txtFiles.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtFiles.Properties.MaxValue = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.txtFiles.Properties.MinValue = New Decimal(New Integer() {2, 0, 0, 0})
        Me.txtFiles.Size = New System.Drawing.Size(159, 24)
        Me.txtFiles.StyleController = Me.LayoutControl1
        Me.txtFiles.TabIndex = 15
        Me.txtPages.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPages.Enabled = False
        Me.txtPages.Location = New System.Drawing.Point(107, 249)
        Me.txtPages.MenuManager = Me.BarManager1
        Me.txtPages.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtPages.Name = ResourceLookup.StringTable.GetString(56698)
        Me.txtPages.Properties.AutoHeight = False
        Me.txtPages.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPages.Properties.Mask.EditMask = ResourceLookup.StringTable.GetString(56690)
        Me.txtPages.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPages.Properties.MaxValue = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.txtPages.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtPages.Size = New System.Drawing.Size(159, 24)
        Me.txtPages.StyleController = Me.LayoutControl1
        Me.txtPages.TabIndex = 14
        Me.ProgressBarControl1.Location = New System.Drawing.Point(7, 537)
        Me.ProgressBarControl1.MaximumSize = New System.Drawing.Size(0, 10)
        Me.ProgressBarControl1.MenuManager = Me.BarManager1
        Me.ProgressBarControl1.Name = ResourceLookup.StringTable.GetString(56718)
        Me.ProgressBarControl1.Size = New System.Drawing.Size(314, 10)
        Me.ProgressBarControl1.StyleController = Me.LayoutControl1
        Me.ProgressBarControl1.TabIndex = 13
        Me.btnSplit.Location = New System.Drawing.Point(167, 551)
        Me.btnSplit.MinimumSize = New System.Drawing.Size(75, 24)
        Me.btnSplit.Name = ResourceLookup.StringTable.GetString(56760)
        Me.btnSplit.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnSplit.Size = New System.Drawing.Size(75, 24)
        Me.btnSplit.StyleController = Me.LayoutControl1
        Me.btnSplit.TabIndex = 12
        Me.btnSplit.Text = ResourceLookup.StringTable.GetString(56780)
        Me.btnClose.Location = New System.Drawing.Point(246, 551)
        Me.btnClose.MinimumSize = New System.Drawing.Size(75, 24)
        Me.btnClose.Name = ResourceLookup.StringTable.GetString(1266)
        Me.btnClose.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = ResourceLookup.StringTable.GetString(1286)
        Me.pdfSplitView.Location = New System.Drawing.Point(328, 98)
        Me.pdfSplitView.MenuManager = Me.BarManager1
        Me.pdfSplitView.Name = ResourceLookup.StringTable.GetString(56794)
        Me.pdfSplitView.Size = New System.Drawing.Size(612, 474)
        Me.pdfSplitView.TabIndex = 10
        Me.chkCustom.Location = New System.Drawing.Point(12, 306)
        Me.chkCustom.MenuManager = Me.BarManager1
        Me.chkCustom.Name = ResourceLookup.StringTable.GetString(56822)
        Me.chkCustom.Properties.AllowFocused = False
        Me.chkCustom.Properties.AutoHeight = False
        Me.chkCustom.Properties.Caption = ResourceLookup.StringTable.GetString(56844)
        Me.chkCustom.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkCustom.Properties.RadioGroupIndex = 1
        Me.chkCustom.Size = New System.Drawing.Size(91, 22)
        Me.chkCustom.StyleController = Me.LayoutControl1
        Me.chkCustom.TabIndex = 9
        Me.chkCustom.TabStop = False
        Me.chkNoFiles.Location = New System.Drawing.Point(12, 279)
        Me.chkNoFiles.MenuManager = Me.BarManager1
        Me.chkNoFiles.Name = ResourceLookup.StringTable.GetString(56872)
        Me.chkNoFiles.Properties.AllowFocused = False
        Me.chkNoFiles.Properties.Caption = ResourceLookup.StringTable.GetString(56896)
        Me.chkNoFiles.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkNoFiles.Properties.RadioGroupIndex = 1
        Me.chkNoFiles.Size = New System.Drawing.Size(91, 20)
        Me.chkNoFiles.StyleController = Me.LayoutControl1
        Me.chkNoFiles.TabIndex = 8
        Me.chkNoFiles.TabStop = False
        Me.chkEveyPage.Location = New System.Drawing.Point(12, 251)
        Me.chkEveyPage.MenuManager = Me.BarManager1
        Me.chkEveyPage.Name = ResourceLookup.StringTable.GetString(56920)
        Me.chkEveyPage.Properties.AllowFocused = False
        Me.chkEveyPage.Properties.Caption = ResourceLookup.StringTable.GetString(55178)
        Me.chkEveyPage.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkEveyPage.Properties.RadioGroupIndex = 1
        Me.chkEveyPage.Size = New System.Drawing.Size(91, 20)
        Me.chkEveyPage.StyleController = Me.LayoutControl1
        Me.chkEveyPage.TabIndex = 7
        Me.chkEveyPage.TabStop = False
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font(ResourceLookup.StringTable.GetString(8570), 10.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl1.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(56946)), System.Drawing.Image)
        Me.LabelControl1.IndentBetweenImageAndText = 10
        Me.LabelControl1.LineVisible = True
        Me.LabelControl1.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl1.Name = ResourceLookup.StringTable.GetString(31972)
        Me.LabelControl1.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl1.Size = New System.Drawing.Size(936, 30)
        Me.LabelControl1.StyleController = Me.LayoutControl1
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = ResourceLookup.StringTable.GetString(57014)
        Me.LayoutControlItem3.Control = Me.chkSinglePagePDF
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem3.Name = ResourceLookup.StringTable.GetString(8868)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(284, 23)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        Me.LayoutControlGroup1.AppearanceGroup.Font = New System.Drawing.Font(ResourceLookup.StringTable.GetString(8570), 8.75!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup9, Me.LayoutControlItem2, Me.LayoutControlItem9, Me.LayoutControlItem8, Me.LayoutControlGroup2, Me.LayoutControlGroup6, Me.LayoutControlGroup7, Me.LayoutControlGroup8, Me.LayoutControlItem10, Me.LayoutControlItem18})
        Me.LayoutControlGroup1.Name = ResourceLookup.StringTable.GetString(8742)
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControlGroup1.TextVisible = False
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem41})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(318, 34)
        Me.LayoutControlGroup9.Name = ResourceLookup.StringTable.GetString(57036)
        Me.LayoutControlGroup9.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(622, 538)
        Me.LayoutControlGroup9.Text = ResourceLookup.StringTable.GetString(50566)
        Me.LayoutControlItem7.Control = Me.pdfSplitView
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 29)
        Me.LayoutControlItem7.Name = ResourceLookup.StringTable.GetString(9412)
        Me.LayoutControlItem7.Size = New System.Drawing.Size(616, 478)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        Me.LayoutControlItem41.Control = Me.ToolStrip2
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem41.MaxSize = New System.Drawing.Size(0, 29)
        Me.LayoutControlItem41.MinSize = New System.Drawing.Size(154, 29)
        Me.LayoutControlItem41.Name = ResourceLookup.StringTable.GetString(57078)
        Me.LayoutControlItem41.Size = New System.Drawing.Size(616, 29)
        Me.LayoutControlItem41.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem41.TextVisible = False
        Me.LayoutControlItem2.Control = Me.LabelControl1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = ResourceLookup.StringTable.GetString(8828)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(940, 34)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        Me.LayoutControlItem9.Control = Me.btnSplit
        Me.LayoutControlItem9.Location = New System.Drawing.Point(160, 544)
        Me.LayoutControlItem9.Name = ResourceLookup.StringTable.GetString(9520)
        Me.LayoutControlItem9.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        Me.LayoutControlItem8.Control = Me.btnClose
        Me.LayoutControlItem8.Location = New System.Drawing.Point(239, 544)
        Me.LayoutControlItem8.Name = ResourceLookup.StringTable.GetString(9480)
        Me.LayoutControlItem8.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem38})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlGroup2.Name = ResourceLookup.StringTable.GetString(9132)
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(318, 150)
        Me.LayoutControlGroup2.Text = ResourceLookup.StringTable.GetString(57120)
        Me.LayoutControlItem38.Control = Me.ucSplitList
        Me.LayoutControlItem38.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem38.MaxSize = New System.Drawing.Size(312, 0)
        Me.LayoutControlItem38.MinSize = New System.Drawing.Size(312, 28)
        Me.LayoutControlItem38.Name = ResourceLookup.StringTable.GetString(57142)
        Me.LayoutControlItem38.Size = New System.Drawing.Size(312, 119)
        Me.LayoutControlItem38.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem38.TextVisible = False
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlItem32})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 184)
        Me.LayoutControlGroup6.Name = ResourceLookup.StringTable.GetString(2954)
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(318, 147)
        Me.LayoutControlGroup6.Text = ResourceLookup.StringTable.GetString(57184)
        Me.LayoutControlItem15.Control = Me.txtRange
        Me.LayoutControlItem15.Location = New System.Drawing.Point(95, 84)
        Me.LayoutControlItem15.Name = ResourceLookup.StringTable.GetString(9820)
        Me.LayoutControlItem15.Size = New System.Drawing.Size(213, 28)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        Me.LayoutControlItem6.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem6.Control = Me.chkCustom
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 84)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(95, 26)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(95, 26)
        Me.LayoutControlItem6.Name = ResourceLookup.StringTable.GetString(9344)
        Me.LayoutControlItem6.Size = New System.Drawing.Size(95, 28)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        Me.LayoutControlItem5.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem5.Control = Me.chkNoFiles
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 56)
    End Sub

End Class
End Namespace
