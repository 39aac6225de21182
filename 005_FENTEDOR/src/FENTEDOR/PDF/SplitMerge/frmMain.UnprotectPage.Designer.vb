Namespace FENTEDOR.PDF.SplitMerge
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim ImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControlItem72.Control = Me.txtProtectedFormat
        Me.LayoutControlItem72.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem72.Name = ResourceLookup.StringTable.GetString(8700)
        Me.LayoutControlItem72.Size = New System.Drawing.Size(308, 44)
        Me.LayoutControlItem72.Text = ResourceLookup.StringTable.GetString(57444)
        Me.LayoutControlItem72.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem72.TextSize = New System.Drawing.Size(85, 13)
        Me.LayoutControlItem71.Control = Me.txtProtectSaveTo
        Me.LayoutControlItem71.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem71.Name = ResourceLookup.StringTable.GetString(63766)
        Me.LayoutControlItem71.Size = New System.Drawing.Size(308, 40)
        Me.LayoutControlItem71.Text = ResourceLookup.StringTable.GetString(45090)
        Me.LayoutControlItem71.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem71.TextSize = New System.Drawing.Size(85, 13)
        Me.LayoutControlItem73.Control = Me.ProgressBarControl5
        Me.LayoutControlItem73.Location = New System.Drawing.Point(0, 530)
        Me.LayoutControlItem73.MaxSize = New System.Drawing.Size(0, 14)
        Me.LayoutControlItem73.MinSize = New System.Drawing.Size(54, 14)
        Me.LayoutControlItem73.Name = ResourceLookup.StringTable.GetString(9560)
        Me.LayoutControlItem73.Size = New System.Drawing.Size(318, 14)
        Me.LayoutControlItem73.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem73.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem73.TextVisible = False
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 544)
        Me.EmptySpaceItem7.Name = ResourceLookup.StringTable.GetString(38154)
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(160, 28)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.NavigationPage4.Controls.Add(Me.LayoutControl6)
        Me.NavigationPage4.Name = ResourceLookup.StringTable.GetString(63808)
        Me.NavigationPage4.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl6.AllowCustomization = False
        Me.LayoutControl6.Controls.Add(Me.txtUprotectSaveTo)
        Me.LayoutControl6.Controls.Add(Me.CheckEdit13)
        Me.LayoutControl6.Controls.Add(Me.ucPdfUnprotect)
        Me.LayoutControl6.Controls.Add(Me.txtUprotectFormat)
        Me.LayoutControl6.Controls.Add(Me.ProgressBarControl6)
        Me.LayoutControl6.Controls.Add(Me.btnUnprotect)
        Me.LayoutControl6.Controls.Add(Me.SimpleButton8)
        Me.LayoutControl6.Controls.Add(Me.LabelControl6)
        Me.LayoutControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl6.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem74})
        Me.LayoutControl6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl6.Name = ResourceLookup.StringTable.GetString(63842)
        Me.LayoutControl6.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(606, 373, 250, 350)
        Me.LayoutControl6.Root = Me.LayoutControlGroup23
        Me.LayoutControl6.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl6.TabIndex = 3
        Me.LayoutControl6.Text = ResourceLookup.StringTable.GetString(63842)
        Me.txtUprotectSaveTo.Location = New System.Drawing.Point(12, 464)
        Me.txtUprotectSaveTo.MenuManager = Me.BarManager1
        Me.txtUprotectSaveTo.Name = ResourceLookup.StringTable.GetString(63874)
        Me.txtUprotectSaveTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtUprotectSaveTo.Size = New System.Drawing.Size(304, 20)
        Me.txtUprotectSaveTo.StyleController = Me.LayoutControl6
        Me.txtUprotectSaveTo.TabIndex = 39
        Me.CheckEdit13.Location = New System.Drawing.Point(7, 245)
        Me.CheckEdit13.MenuManager = Me.BarManager1
        Me.CheckEdit13.Name = ResourceLookup.StringTable.GetString(63912)
        Me.CheckEdit13.Properties.Caption = ResourceLookup.StringTable.GetString(55178)
        Me.CheckEdit13.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.CheckEdit13.Properties.RadioGroupIndex = 1
        Me.CheckEdit13.Size = New System.Drawing.Size(280, 20)
        Me.CheckEdit13.StyleController = Me.LayoutControl6
        Me.CheckEdit13.TabIndex = 9
        Me.CheckEdit13.TabStop = False
        '
        'ucPdfUnprotect
        '
        Me.ucPdfUnprotect.Location = New System.Drawing.Point(10, 69)
        Me.ucPdfUnprotect.MinimumSize = New System.Drawing.Size(295, 0)
        Me.ucPdfUnprotect.Name = ResourceLookup.StringTable.GetString(63938)
        Me.ucPdfUnprotect.ShowCheck = False
        Me.ucPdfUnprotect.ShowSettings = False
        Me.ucPdfUnprotect.ShowState = True
        Me.ucPdfUnprotect.Size = New System.Drawing.Size(308, 342)
        Me.ucPdfUnprotect.TabIndex = 25
        '
        'txtUprotectFormat
        '
        Me.txtUprotectFormat.EditValue = ResourceLookup.StringTable.GetString(61018)
        Me.txtUprotectFormat.Location = New System.Drawing.Point(12, 504)
        Me.txtUprotectFormat.MenuManager = Me.BarManager1
        Me.txtUprotectFormat.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtUprotectFormat.Name = ResourceLookup.StringTable.GetString(63970)
        Me.txtUprotectFormat.Properties.AllowFocused = False
        ImageOptions4.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        ImageOptions4.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(64008)), System.Drawing.Image)
        Me.txtUprotectFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, ImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtUprotectFormat.Properties.Items.AddRange(New Object() {ResourceLookup.StringTable.GetString(64076), ResourceLookup.StringTable.GetString(64124)})
        Me.txtUprotectFormat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtUprotectFormat.Size = New System.Drawing.Size(304, 24)
        Me.txtUprotectFormat.StyleController = Me.LayoutControl6
        Me.txtUprotectFormat.TabIndex = 24
        '
        'ProgressBarControl6
        '
        Me.ProgressBarControl6.Location = New System.Drawing.Point(7, 537)
        Me.ProgressBarControl6.MaximumSize = New System.Drawing.Size(0, 10)
        Me.ProgressBarControl6.MenuManager = Me.BarManager1
        Me.ProgressBarControl6.Name = ResourceLookup.StringTable.GetString(64172)
        Me.ProgressBarControl6.Size = New System.Drawing.Size(314, 10)
        Me.ProgressBarControl6.StyleController = Me.LayoutControl6
        Me.ProgressBarControl6.TabIndex = 13
        '
        'btnUnprotect
        '
        Me.btnUnprotect.Location = New System.Drawing.Point(167, 551)
        Me.btnUnprotect.MinimumSize = New System.Drawing.Size(75, 24)
        Me.btnUnprotect.Name = ResourceLookup.StringTable.GetString(64214)
        Me.btnUnprotect.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnUnprotect.Size = New System.Drawing.Size(75, 24)
        Me.btnUnprotect.StyleController = Me.LayoutControl6
        Me.btnUnprotect.TabIndex = 12
        Me.btnUnprotect.Text = ResourceLookup.StringTable.GetString(64242)
        '
        'SimpleButton8
        '
        Me.SimpleButton8.Location = New System.Drawing.Point(246, 551)
        Me.SimpleButton8.MinimumSize = New System.Drawing.Size(75, 24)
        Me.SimpleButton8.Name = ResourceLookup.StringTable.GetString(64268)
        Me.SimpleButton8.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.SimpleButton8.Size = New System.Drawing.Size(75, 24)
        Me.SimpleButton8.StyleController = Me.LayoutControl6
        Me.SimpleButton8.TabIndex = 11
        Me.SimpleButton8.Text = ResourceLookup.StringTable.GetString(1286)
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font(ResourceLookup.StringTable.GetString(8570), 10.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LabelControl6.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl6.ImageOptions.Image = CType(resources.GetObject(ResourceLookup.StringTable.GetString(64298)), System.Drawing.Image)
        Me.LabelControl6.IndentBetweenImageAndText = 10
        Me.LabelControl6.LineVisible = True
        Me.LabelControl6.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl6.Name = ResourceLookup.StringTable.GetString(2430)
        Me.LabelControl6.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl6.Size = New System.Drawing.Size(936, 30)
        Me.LabelControl6.StyleController = Me.LayoutControl6
        Me.LabelControl6.TabIndex = 5
        Me.LabelControl6.Text = ResourceLookup.StringTable.GetString(53410)
        '
        'LayoutControlItem74
        '
        Me.LayoutControlItem74.Control = Me.CheckEdit13
        Me.LayoutControlItem74.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem74.Name = ResourceLookup.StringTable.GetString(8868)
        Me.LayoutControlItem74.Size = New System.Drawing.Size(284, 23)
        Me.LayoutControlItem74.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem74.TextVisible = False
        '
        'LayoutControlGroup23
        '
        Me.LayoutControlGroup23.AppearanceGroup.Font = New System.Drawing.Font(ResourceLookup.StringTable.GetString(8570), 8.75!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup23.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup23.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup23.GroupBordersVisible = False
        Me.LayoutControlGroup23.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup24, Me.LayoutControlItem80, Me.LayoutControlItem81, Me.LayoutControlItem82, Me.LayoutControlGroup25, Me.LayoutControlGroup26, Me.LayoutControlItem86, Me.EmptySpaceItem10})
        Me.LayoutControlGroup23.Name = ResourceLookup.StringTable.GetString(8742)
        Me.LayoutControlGroup23.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup23.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControlGroup23.TextVisible = False
        '
        'LayoutControlGroup24
        '
        Me.LayoutControlGroup24.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem8, Me.EmptySpaceItem9})
        Me.LayoutControlGroup24.Location = New System.Drawing.Point(318, 34)
        Me.LayoutControlGroup24.Name = ResourceLookup.StringTable.GetString(57036)
        Me.LayoutControlGroup24.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup24.Size = New System.Drawing.Size(622, 538)
        Me.LayoutControlGroup24.Text = ResourceLookup.StringTable.GetString(57184)
        Me.LayoutControlGroup24.TextVisible = False
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 25)
        Me.EmptySpaceItem8.Name = ResourceLookup.StringTable.GetString(8754)
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(616, 507)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem9.Name = ResourceLookup.StringTable.GetString(8942)
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(616, 25)
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem80
        '
        Me.LayoutControlItem80.Control = Me.LabelControl6
        Me.LayoutControlItem80.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem80.Name = ResourceLookup.StringTable.GetString(8828)
        Me.LayoutControlItem80.Size = New System.Drawing.Size(940, 34)
        Me.LayoutControlItem80.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem80.TextVisible = False
        '
        'LayoutControlItem81
        '
        Me.LayoutControlItem81.Control = Me.btnUnprotect
        Me.LayoutControlItem81.Location = New System.Drawing.Point(160, 544)
        Me.LayoutControlItem81.Name = ResourceLookup.StringTable.GetString(9520)
        Me.LayoutControlItem81.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem81.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem81.TextVisible = False
        '
        'LayoutControlItem82
        '
        Me.LayoutControlItem82.Control = Me.SimpleButton8
        Me.LayoutControlItem82.Location = New System.Drawing.Point(239, 544)
        Me.LayoutControlItem82.Name = ResourceLookup.StringTable.GetString(9480)
        Me.LayoutControlItem82.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem82.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem82.TextVisible = False
        '
        'LayoutControlGroup25
        '
        Me.LayoutControlGroup25.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem83})
        Me.LayoutControlGroup25.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlGroup25.Name = ResourceLookup.StringTable.GetString(9132)
        Me.LayoutControlGroup25.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup25.Size = New System.Drawing.Size(318, 377)
        Me.LayoutControlGroup25.Text = ResourceLookup.StringTable.GetString(57120)
        '
        'LayoutControlItem83
        '
        Me.LayoutControlItem83.Control = Me.ucPdfUnprotect
        Me.LayoutControlItem83.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem83.MaxSize = New System.Drawing.Size(312, 0)
        Me.LayoutControlItem83.MinSize = New System.Drawing.Size(312, 28)
        Me.LayoutControlItem83.Name = ResourceLookup.StringTable.GetString(57142)
        Me.LayoutControlItem83.Size = New System.Drawing.Size(312, 346)
        Me.LayoutControlItem83.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem83.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem83.TextVisible = False
        '
        'LayoutControlGroup26
        '
        Me.LayoutControlGroup26.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem85, Me.LayoutControlItem89})
        Me.LayoutControlGroup26.Location = New System.Drawing.Point(0, 411)
        Me.LayoutControlGroup26.Name = ResourceLookup.StringTable.GetString(57372)
        Me.LayoutControlGroup26.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup26.Size = New System.Drawing.Size(318, 119)
        Me.LayoutControlGroup26.Text = ResourceLookup.StringTable.GetString(57414)
        '
        'LayoutControlItem85
        '
        Me.LayoutControlItem85.Control = Me.txtUprotectFormat
        Me.LayoutControlItem85.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem85.Name = ResourceLookup.StringTable.GetString(8700)
        Me.LayoutControlItem85.Size = New System.Drawing.Size(308, 44)
        Me.LayoutControlItem85.Text = ResourceLookup.StringTable.GetString(57444)
        Me.LayoutControlItem85.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem85.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem89
        '
        Me.LayoutControlItem89.Control = Me.txtUprotectSaveTo
        Me.LayoutControlItem89.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem89.Name = ResourceLookup.StringTable.GetString(64366)
        Me.LayoutControlItem89.Size = New System.Drawing.Size(308, 40)
        Me.LayoutControlItem89.Text = ResourceLookup.StringTable.GetString(45090)
        Me.LayoutControlItem89.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem89.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem86
        '
        Me.LayoutControlItem86.Control = Me.ProgressBarControl6
        Me.LayoutControlItem86.Location = New System.Drawing.Point(0, 530)
        Me.LayoutControlItem86.MaxSize = New System.Drawing.Size(0, 14)
        Me.LayoutControlItem86.MinSize = New System.Drawing.Size(54, 14)
        Me.LayoutControlItem86.Name = ResourceLookup.StringTable.GetString(9560)
        Me.LayoutControlItem86.Size = New System.Drawing.Size(318, 14)
        Me.LayoutControlItem86.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem86.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem86.TextVisible = False
        '
        'EmptySpaceItem10
        '
        Me.EmptySpaceItem10.AllowHotTrack = False
        Me.EmptySpaceItem10.Location = New System.Drawing.Point(0, 544)
        Me.EmptySpaceItem10.Name = ResourceLookup.StringTable.GetString(38154)
        Me.EmptySpaceItem10.Size = New System.Drawing.Size(160, 28)
        Me.EmptySpaceItem10.TextSize = New System.Drawing.Size(0, 0)
        '
        'icImagesList
        '
        Me.icImagesList.ImageStream = CType(resources.GetObject(ResourceLookup.StringTable.GetString(46638)), DevExpress.Utils.ImageCollectionStreamer)
        Me.icImagesList.Images.SetKeyName(0, ResourceLookup.StringTable.GetString(46690))
        Me.icImagesList.Images.SetKeyName(1, ResourceLookup.StringTable.GetString(46732))
        Me.icImagesList.Images.SetKeyName(2, ResourceLookup.StringTable.GetString(46758))
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'mstLicense
        '
        Me.mstLicense.Brand = LicenseCodes.Brands.TALDANEX
        Me.mstLicense.CopyRightFrom = 2014
        Me.mstLicense.CopyRightTo = 2024
        Me.mstLicense.EndApp = False
        Me.mstLicense.ExecutableName = ResourceLookup.StringTable.GetString(64408)
        Me.mstLicense.Icon = CType(resources.GetObject(ResourceLookup.StringTable.GetString(64434)), System.Drawing.Icon)
        Me.mstLicense.IconSource = LicenseCodes.IconCollection.Axialis
        Me.mstLicense.LicenseExtension = ResourceLookup.StringTable.GetString(64468)
        Me.mstLicense.MainForm = Me
        Me.mstLicense.ShowActivate = False
        Me.mstLicense.SoftwareLogo = My.Resources.LogoResources.PDFLogo
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 610)
        Me.Controls.Add(Me.nfMain)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject(ResourceLookup.StringTable.GetString(64498)), System.Drawing.Icon)
        Me.Name = ResourceLookup.StringTable.GetString(64550)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = ResourceLookup.StringTable.GetString(64568)
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nfMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.nfMain.ResumeLayout(False)
        Me.npSplit.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkReset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.chkSinglePagePDF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        CType(Me.chkNotSet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPagesSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFiles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPages.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCustom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoFiles.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEveyPage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.npMerge.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.chkClear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSelectedList.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNone.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlSplit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rriFileState, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.rriSettingsState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMergeRange.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCustomMerge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSimpleMerge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationPage1.ResumeLayout(False)
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl3.ResumeLayout(False)
        CType(Me.txtPageRemoveSaveTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemoveFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationPage2.ResumeLayout(False)
        CType(Me.LayoutControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl4.ResumeLayout(False)
        CType(Me.txtCompressSaveTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemoveMetaData.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOptimizeContents.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOptimizeFonts.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImageQuality.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCompressImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompressFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationPage3.ResumeLayout(False)
        CType(Me.LayoutControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl5.ResumeLayout(False)
        CType(Me.chkAssemble.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFillFields.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProtectSaveTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditContent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEditAnn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCopy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProtectedFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationPage4.ResumeLayout(False)
        CType(Me.LayoutControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl6.ResumeLayout(False)
        CType(Me.txtUprotectSaveTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUprotectFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icImagesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
