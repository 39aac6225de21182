Namespace FENTEDOR.PDF.SplitMerge
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.chkSimpleMerge.TabIndex = 6
        Me.chkSimpleMerge.TabStop = False
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 10.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl2.ImageOptions.Image = CType(resources.GetObject("LabelControl2.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl2.IndentBetweenImageAndText = 10
        Me.LabelControl2.LineVisible = True
        Me.LabelControl2.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl2.Size = New System.Drawing.Size(936, 30)
        Me.LabelControl2.StyleController = Me.LayoutControl2
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "SPLIT or SELECT PAGES from a PDF"
        Me.LayoutControlGroup3.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup3.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup4, Me.LayoutControlItem19, Me.LayoutControlItem30, Me.EmptySpaceItem6, Me.LayoutControlItem28, Me.LayoutControlItem29, Me.LayoutControlGroup10, Me.LayoutControlGroup11, Me.LayoutControlItem39})
        Me.LayoutControlGroup3.Name = "Root"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControlGroup3.TextVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(318, 187)
        Me.LayoutControlGroup4.Text = "File List"
        Me.LayoutControlItem13.Control = Me.ucMergeList
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(312, 156)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        Me.LayoutControlItem19.Control = Me.LabelControl2
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem1"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(940, 34)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        Me.LayoutControlItem30.Control = Me.ProgressBarControl2
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 528)
        Me.LayoutControlItem30.MaxSize = New System.Drawing.Size(318, 16)
        Me.LayoutControlItem30.MinSize = New System.Drawing.Size(318, 16)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(318, 16)
        Me.LayoutControlItem30.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextVisible = False
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(137, 544)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(23, 28)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.Control = Me.btnCloseMerge
        Me.LayoutControlItem28.Location = New System.Drawing.Point(239, 544)
        Me.LayoutControlItem28.MaxSize = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem28.MinSize = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem28.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextVisible = False
        Me.LayoutControlItem29.Control = Me.btnMerge
        Me.LayoutControlItem29.Location = New System.Drawing.Point(160, 544)
        Me.LayoutControlItem29.MaxSize = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem29.MinSize = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem29.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem29.TextVisible = False
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24, Me.LayoutControlItem26, Me.LayoutControlItem33, Me.LayoutControlItem14, Me.LayoutControlItem34, Me.LayoutControlItem37, Me.LayoutControlItem17})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(0, 221)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(318, 307)
        Me.LayoutControlGroup10.Text = "Split"
        Me.LayoutControlItem24.Control = Me.chkSimpleMerge
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem24.MaxSize = New System.Drawing.Size(0, 24)
        Me.LayoutControlItem24.MinSize = New System.Drawing.Size(113, 24)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(308, 24)
        Me.LayoutControlItem24.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        Me.LayoutControlItem26.Control = Me.chkCustomMerge
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem26.MaxSize = New System.Drawing.Size(102, 28)
        Me.LayoutControlItem26.MinSize = New System.Drawing.Size(102, 28)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(102, 28)
        Me.LayoutControlItem26.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        Me.LayoutControlItem33.Control = Me.txtMergeRange
        Me.LayoutControlItem33.Location = New System.Drawing.Point(102, 72)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Size = New System.Drawing.Size(206, 28)
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem33.TextVisible = False
        Me.LayoutControlItem14.Control = Me.tlSplit
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 100)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(272, 172)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        Me.LayoutControlItem34.Control = Me.chkNone
        Me.LayoutControlItem34.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem34.MaxSize = New System.Drawing.Size(0, 24)
        Me.LayoutControlItem34.MinSize = New System.Drawing.Size(68, 24)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(308, 24)
        Me.LayoutControlItem34.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem34.TextVisible = False
        Me.LayoutControlItem37.Control = Me.chkSelectedList
        Me.LayoutControlItem37.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem37.MaxSize = New System.Drawing.Size(0, 24)
        Me.LayoutControlItem37.MinSize = New System.Drawing.Size(143, 24)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(308, 24)
        Me.LayoutControlItem37.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem37.TextVisible = False
        Me.LayoutControlItem17.Control = Me.TableLayoutPanel2
        Me.LayoutControlItem17.Location = New System.Drawing.Point(272, 100)
        Me.LayoutControlItem17.MaxSize = New System.Drawing.Size(36, 0)
        Me.LayoutControlItem17.MinSize = New System.Drawing.Size(36, 24)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(36, 172)
        Me.LayoutControlItem17.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        Me.LayoutControlGroup11.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem23, Me.LayoutControlItem40})
        Me.LayoutControlGroup11.Location = New System.Drawing.Point(318, 34)
        Me.LayoutControlGroup11.Name = "LayoutControlGroup11"
        Me.LayoutControlGroup11.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup11.Size = New System.Drawing.Size(622, 538)
        Me.LayoutControlGroup11.Text = "Viewer"
        Me.LayoutControlItem23.Control = Me.pdfMergeView
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 29)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(616, 478)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        Me.LayoutControlItem40.Control = Me.ToolStrip1
        Me.LayoutControlItem40.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem40.MaxSize = New System.Drawing.Size(0, 29)
        Me.LayoutControlItem40.MinSize = New System.Drawing.Size(154, 29)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Size = New System.Drawing.Size(616, 29)
        Me.LayoutControlItem40.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem40.TextVisible = False
        Me.LayoutControlItem39.Control = Me.chkClear
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 544)
        Me.LayoutControlItem39.MaxSize = New System.Drawing.Size(137, 28)
        Me.LayoutControlItem39.MinSize = New System.Drawing.Size(137, 28)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(137, 28)
        Me.LayoutControlItem39.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem39.TextVisible = False
        Me.NavigationPage1.Controls.Add(Me.LayoutControl3)
        Me.NavigationPage1.Name = "NavigationPage1"
        Me.NavigationPage1.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl3.AllowCustomization = False
        Me.LayoutControl3.Controls.Add(Me.pdfRemover)
        Me.LayoutControl3.Controls.Add(Me.txtPageRemoveSaveTo)
        Me.LayoutControl3.Controls.Add(Me.dgv00)
        Me.LayoutControl3.Controls.Add(Me.CheckEdit2)
        Me.LayoutControl3.Controls.Add(Me.ucPdfListPageRemover)
        Me.LayoutControl3.Controls.Add(Me.txtRemoveFormat)
        Me.LayoutControl3.Controls.Add(Me.ProgressBarControl3)
        Me.LayoutControl3.Controls.Add(Me.btnRemove)
        Me.LayoutControl3.Controls.Add(Me.SimpleButton5)
        Me.LayoutControl3.Controls.Add(Me.LabelControl3)
        Me.LayoutControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl3.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem20})
        Me.LayoutControl3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl3.Name = "LayoutControl3"
        Me.LayoutControl3.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(606, 373, 250, 350))
        Me.LayoutControl3.Root = Me.LayoutControlGroup5
        Me.LayoutControl3.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl3.TabIndex = 1
        Me.LayoutControl3.Text = "LayoutControl3"
        Me.pdfRemover.Location = New System.Drawing.Point(328, 492)
        Me.pdfRemover.MenuManager = Me.BarManager1
        Me.pdfRemover.Name = "pdfRemover"
        Me.pdfRemover.Size = New System.Drawing.Size(612, 80)
        Me.pdfRemover.TabIndex = 9
        Me.txtPageRemoveSaveTo.Location = New System.Drawing.Point(12, 464)
        Me.txtPageRemoveSaveTo.MenuManager = Me.BarManager1
        Me.txtPageRemoveSaveTo.Name = "txtPageRemoveSaveTo"
        Me.txtPageRemoveSaveTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPageRemoveSaveTo.Size = New System.Drawing.Size(304, 20)
        Me.txtPageRemoveSaveTo.StyleController = Me.LayoutControl3
        Me.txtPageRemoveSaveTo.TabIndex = 33
        Me.dgv00.DataMember = "Pages"
        Me.dgv00.DataSource = Me.dsTable
        Me.dgv00.Location = New System.Drawing.Point(328, 69)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.MenuManager = Me.BarManager1
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(612, 419)
        Me.dgv00.TabIndex = 32
        Me.dgv00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv01})
        Me.dsTable.DataSetName = "dsTable"
        Me.dsTable.Tables.AddRange(New System.Data.DataTable() {Me.tblPages})
        Me.tblPages.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.tblPages.TableName = "Pages"
        Me.DataColumn1.ColumnName = "Rownum"
        Me.DataColumn1.DataType = GetType(Integer)
        Me.DataColumn2.ColumnName = "Image"
        Me.DataColumn2.DataType = GetType(Object)
        Me.DataColumn3.ColumnName = "Selected"
        Me.DataColumn3.DataType = GetType(Boolean)
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPage, Me.colImage, Me.colSelect})
        Me.dgv01.ColumnSet.CheckBoxColumn = Me.colSelect
        Me.dgv01.ColumnSet.LargeImageColumn = Me.colImage
        Me.dgv01.ColumnSet.TextColumn = Me.colPage
        Me.dgv01.GridControl = Me.dgv00
        Me.dgv01.Name = "dgv01"
        Me.dgv01.OptionsView.ShowCheckBoxes = True
        Me.dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.ExtraLarge
        Me.colPage.FieldName = "Rownum"
        Me.colPage.Name = "colPage"
        Me.colPage.Visible = True
        Me.colPage.VisibleIndex = 0
        Me.colImage.FieldName = "Image"
        Me.colImage.Name = "colImage"
        Me.colImage.Visible = True
        Me.colImage.VisibleIndex = 1
        Me.colSelect.FieldName = "Selected"
        Me.colSelect.Name = "colSelect"
        Me.colSelect.Visible = True
        Me.colSelect.VisibleIndex = 1
        Me.CheckEdit2.Location = New System.Drawing.Point(7, 245)
        Me.CheckEdit2.MenuManager = Me.BarManager1
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Caption = " Single Page"
        Me.CheckEdit2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.CheckEdit2.Properties.RadioGroupIndex = 1
        Me.CheckEdit2.Size = New System.Drawing.Size(280, 20)
        Me.CheckEdit2.StyleController = Me.LayoutControl3
        Me.CheckEdit2.TabIndex = 9
        Me.CheckEdit2.TabStop = False
        Me.ucPdfListPageRemover.Location = New System.Drawing.Point(10, 69)
        Me.ucPdfListPageRemover.MinimumSize = New System.Drawing.Size(295, 0)
        Me.ucPdfListPageRemover.Name = "ucPdfListPageRemover"
        Me.ucPdfListPageRemover.ShowCheck = False
        Me.ucPdfListPageRemover.ShowSettings = False
        Me.ucPdfListPageRemover.ShowState = True
        Me.ucPdfListPageRemover.Size = New System.Drawing.Size(308, 342)
        Me.ucPdfListPageRemover.TabIndex = 25
        Me.txtRemoveFormat.EditValue = "--- PDF ---"
        Me.txtRemoveFormat.Location = New System.Drawing.Point(12, 504)
        Me.txtRemoveFormat.MenuManager = Me.BarManager1
        Me.txtRemoveFormat.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtRemoveFormat.Name = "txtRemoveFormat"
        Me.txtRemoveFormat.Properties.AllowFocused = False
        EditorButtonImageOptions3.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        Me.txtRemoveFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtRemoveFormat.Properties.Items.AddRange(New Object() {"--- PDF ---", "--- JPG ---"})
        Me.txtRemoveFormat.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtRemoveFormat.Size = New System.Drawing.Size(304, 24)
        Me.txtRemoveFormat.StyleController = Me.LayoutControl3
        Me.txtRemoveFormat.TabIndex = 24
        Me.ProgressBarControl3.Location = New System.Drawing.Point(7, 537)
        Me.ProgressBarControl3.MaximumSize = New System.Drawing.Size(0, 10)
        Me.ProgressBarControl3.MenuManager = Me.BarManager1
        Me.ProgressBarControl3.Name = "ProgressBarControl3"
        Me.ProgressBarControl3.Size = New System.Drawing.Size(314, 10)
        Me.ProgressBarControl3.StyleController = Me.LayoutControl3
        Me.ProgressBarControl3.TabIndex = 13
        Me.btnRemove.Location = New System.Drawing.Point(167, 551)
        Me.btnRemove.MinimumSize = New System.Drawing.Size(75, 24)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnRemove.Size = New System.Drawing.Size(75, 24)
        Me.btnRemove.StyleController = Me.LayoutControl3
        Me.btnRemove.TabIndex = 12
        Me.btnRemove.Text = "Remove"
        Me.SimpleButton5.Location = New System.Drawing.Point(246, 551)
        Me.SimpleButton5.MinimumSize = New System.Drawing.Size(75, 24)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.SimpleButton5.Size = New System.Drawing.Size(75, 24)
        Me.SimpleButton5.StyleController = Me.LayoutControl3
        Me.SimpleButton5.TabIndex = 11
        Me.SimpleButton5.Text = "Close"
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 10.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.LabelControl3.ImageOptions.Image = CType(resources.GetObject("LabelControl3.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl3.IndentBetweenImageAndText = 10
        Me.LabelControl3.LineVisible = True
        Me.LabelControl3.Location = New System.Drawing.Point(7, 7)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelControl3.Size = New System.Drawing.Size(936, 30)
        Me.LabelControl3.StyleController = Me.LayoutControl3
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "REMOVE PAGES from a PDF"
        Me.LayoutControlItem20.Control = Me.CheckEdit2
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 23)
        Me.LayoutControlItem20.Name = "LayoutControlItem24"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(284, 23)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        Me.LayoutControlGroup5.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.75!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup5.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup5.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup5.GroupBordersVisible = False
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup12, Me.LayoutControlItem25, Me.LayoutControlItem35, Me.LayoutControlItem36, Me.LayoutControlGroup13, Me.LayoutControlGroup16, Me.LayoutControlItem57, Me.EmptySpaceItem11})
        Me.LayoutControlGroup5.Name = "Root"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControlGroup5.TextVisible = False
        Me.LayoutControlGroup12.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem51, Me.LayoutControlItem55})
        Me.LayoutControlGroup12.Location = New System.Drawing.Point(318, 34)
        Me.LayoutControlGroup12.Name = "LayoutControlGroup12"
        Me.LayoutControlGroup12.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup12.Size = New System.Drawing.Size(622, 538)
        Me.LayoutControlGroup12.Text = "Viewer"
        Me.LayoutControlItem51.Control = Me.dgv00
        Me.LayoutControlItem51.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem51.Name = "LayoutControlItem25"
        Me.LayoutControlItem51.Size = New System.Drawing.Size(616, 423)
        Me.LayoutControlItem51.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem51.TextVisible = False
        Me.LayoutControlItem55.Control = Me.pdfRemover
        Me.LayoutControlItem55.Location = New System.Drawing.Point(0, 423)
        Me.LayoutControlItem55.Name = "LayoutControlItem26"
        Me.LayoutControlItem55.Size = New System.Drawing.Size(616, 84)
        Me.LayoutControlItem55.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem55.TextVisible = False
        Me.LayoutControlItem55.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Me.LayoutControlItem25.Control = Me.LabelControl3
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem25.Name = "LayoutControlItem1"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(940, 34)
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        Me.LayoutControlItem35.Control = Me.btnRemove
        Me.LayoutControlItem35.Location = New System.Drawing.Point(160, 544)
        Me.LayoutControlItem35.Name = "LayoutControlItem29"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextVisible = False
        Me.LayoutControlItem36.Control = Me.SimpleButton5
        Me.LayoutControlItem36.Location = New System.Drawing.Point(239, 544)
        Me.LayoutControlItem36.Name = "LayoutControlItem28"
        Me.LayoutControlItem36.Size = New System.Drawing.Size(79, 28)
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem36.TextVisible = False
        Me.LayoutControlGroup13.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem45})
        Me.LayoutControlGroup13.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlGroup13.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup13.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup13.Size = New System.Drawing.Size(318, 377)
        Me.LayoutControlGroup13.Text = "File List"
        Me.LayoutControlItem45.Control = Me.ucPdfListPageRemover
        Me.LayoutControlItem45.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem45.MaxSize = New System.Drawing.Size(312, 0)
        Me.LayoutControlItem45.MinSize = New System.Drawing.Size(312, 28)
        Me.LayoutControlItem45.Name = "LayoutControlItem27"
        Me.LayoutControlItem45.Size = New System.Drawing.Size(312, 346)
        Me.LayoutControlItem45.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem45.TextVisible = False
        Me.LayoutControlGroup16.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem56, Me.LayoutControlItem48})
        Me.LayoutControlGroup16.Location = New System.Drawing.Point(0, 411)
        Me.LayoutControlGroup16.Name = "LayoutControlGroup16"
        Me.LayoutControlGroup16.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup16.Size = New System.Drawing.Size(318, 119)
        Me.LayoutControlGroup16.Text = "Convert"
        Me.LayoutControlItem56.Control = Me.txtRemoveFormat
        Me.LayoutControlItem56.Location = New System.Drawing.Point(0, 40)
        Me.LayoutControlItem56.Name = "LayoutControlItem2"
        Me.LayoutControlItem56.Size = New System.Drawing.Size(308, 44)
        Me.LayoutControlItem56.Text = "Output :"
        Me.LayoutControlItem56.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem56.TextSize = New System.Drawing.Size(41, 13)
        Me.LayoutControlItem48.Control = Me.txtPageRemoveSaveTo
        Me.LayoutControlItem48.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem48.Name = "LayoutControlItem3"
        Me.LayoutControlItem48.Size = New System.Drawing.Size(308, 40)
        Me.LayoutControlItem48.Text = "Save to: "
        Me.LayoutControlItem48.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem48.TextSize = New System.Drawing.Size(41, 13)
        Me.LayoutControlItem57.Control = Me.ProgressBarControl3
        Me.LayoutControlItem57.Location = New System.Drawing.Point(0, 530)
        Me.LayoutControlItem57.MaxSize = New System.Drawing.Size(0, 14)
        Me.LayoutControlItem57.MinSize = New System.Drawing.Size(54, 14)
        Me.LayoutControlItem57.Name = "LayoutControlItem30"
        Me.LayoutControlItem57.Size = New System.Drawing.Size(318, 14)
        Me.LayoutControlItem57.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem57.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem57.TextVisible = False
        Me.EmptySpaceItem11.AllowHotTrack = False
        Me.EmptySpaceItem11.Location = New System.Drawing.Point(0, 544)
        Me.EmptySpaceItem11.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem11.Size = New System.Drawing.Size(160, 28)
        Me.EmptySpaceItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.NavigationPage2.Controls.Add(Me.LayoutControl4)
        Me.NavigationPage2.Name = "NavigationPage2"
        Me.NavigationPage2.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl4.AllowCustomization = False
        Me.LayoutControl4.Controls.Add(Me.txtCompressSaveTo)
        Me.LayoutControl4.Controls.Add(Me.chkRemoveMetaData)
        Me.LayoutControl4.Controls.Add(Me.chkOptimizeContents)
        Me.LayoutControl4.Controls.Add(Me.chkOptimizeFonts)
        Me.LayoutControl4.Controls.Add(Me.txtImageQuality)
        Me.LayoutControl4.Controls.Add(Me.chkCompressImage)
        Me.LayoutControl4.Controls.Add(Me.CheckEdit4)
        Me.LayoutControl4.Controls.Add(Me.ucPdfComp)
        Me.LayoutControl4.Controls.Add(Me.txtCompressFormat)
        Me.LayoutControl4.Controls.Add(Me.ProgressBarControl4)
        Me.LayoutControl4.Controls.Add(Me.btnCompress)
        Me.LayoutControl4.Controls.Add(Me.SimpleButton2)
        Me.LayoutControl4.Controls.Add(Me.LabelControl4)
        Me.LayoutControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl4.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem21})
        Me.LayoutControl4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl4.Name = "LayoutControl4"
        Me.LayoutControl4.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(606, 373, 250, 350))
        Me.LayoutControl4.Root = Me.LayoutControlGroup14
        Me.LayoutControl4.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl4.TabIndex = 2
        Me.LayoutControl4.Text = "LayoutControl4"
        Me.txtCompressSaveTo.Location = New System.Drawing.Point(12, 464)
        Me.txtCompressSaveTo.MenuManager = Me.BarManager1
        Me.txtCompressSaveTo.Name = "txtCompressSaveTo"
        Me.txtCompressSaveTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtCompressSaveTo.Size = New System.Drawing.Size(304, 20)
        Me.txtCompressSaveTo.StyleController = Me.LayoutControl4
        Me.txtCompressSaveTo.TabIndex = 37
        Me.chkRemoveMetaData.EditValue = True
        Me.chkRemoveMetaData.Location = New System.Drawing.Point(328, 165)
        Me.chkRemoveMetaData.MenuManager = Me.BarManager1
        Me.chkRemoveMetaData.Name = "chkRemoveMetaData"
        Me.chkRemoveMetaData.Properties.Caption = "Remove Metadata"
        Me.chkRemoveMetaData.Size = New System.Drawing.Size(180, 20)
        Me.chkRemoveMetaData.StyleController = Me.LayoutControl4
        Me.chkRemoveMetaData.TabIndex = 36
        Me.chkOptimizeContents.EditValue = True
        Me.chkOptimizeContents.Location = New System.Drawing.Point(328, 141)
        Me.chkOptimizeContents.MenuManager = Me.BarManager1
        Me.chkOptimizeContents.Name = "chkOptimizeContents"
        Me.chkOptimizeContents.Properties.Caption = "Optimize Contents"
        Me.chkOptimizeContents.Size = New System.Drawing.Size(180, 20)
        Me.chkOptimizeContents.StyleController = Me.LayoutControl4
        Me.chkOptimizeContents.TabIndex = 35
        Me.chkOptimizeFonts.EditValue = True
        Me.chkOptimizeFonts.Location = New System.Drawing.Point(328, 117)
        Me.chkOptimizeFonts.MenuManager = Me.BarManager1
        Me.chkOptimizeFonts.Name = "chkOptimizeFonts"
        Me.chkOptimizeFonts.Properties.Caption = "Optimize Fonts"
        Me.chkOptimizeFonts.Size = New System.Drawing.Size(180, 20)
        Me.chkOptimizeFonts.StyleController = Me.LayoutControl4
        Me.chkOptimizeFonts.TabIndex = 34
        Me.txtImageQuality.EditValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtImageQuality.Location = New System.Drawing.Point(411, 93)
        Me.txtImageQuality.MenuManager = Me.BarManager1
        Me.txtImageQuality.Name = "txtImageQuality"
        Me.txtImageQuality.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtImageQuality.Properties.IsFloatValue = False
        Me.txtImageQuality.Properties.MaskSettings.Set("mask", "[0-9]+")
        Me.txtImageQuality.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtImageQuality.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.txtImageQuality.Size = New System.Drawing.Size(97, 20)
        Me.txtImageQuality.StyleController = Me.LayoutControl4
        Me.txtImageQuality.TabIndex = 33
        Me.chkCompressImage.EditValue = True
        Me.chkCompressImage.Location = New System.Drawing.Point(328, 69)
        Me.chkCompressImage.MenuManager = Me.BarManager1
        Me.chkCompressImage.Name = "chkCompressImage"
        Me.chkCompressImage.Properties.Caption = "Compress Image Quality To "
        Me.chkCompressImage.Size = New System.Drawing.Size(180, 20)
        Me.chkCompressImage.StyleController = Me.LayoutControl4
        Me.chkCompressImage.TabIndex = 32
        Me.CheckEdit4.Location = New System.Drawing.Point(7, 245)
        Me.CheckEdit4.MenuManager = Me.BarManager1
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Caption = " Single Page"
        Me.CheckEdit4.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.CheckEdit4.Properties.RadioGroupIndex = 1
    End Sub

End Class
End Namespace
