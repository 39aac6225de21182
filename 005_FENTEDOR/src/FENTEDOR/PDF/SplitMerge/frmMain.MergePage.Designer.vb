Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.XtraEditors.Repository

Namespace FENTEDOR.PDF.SplitMerge
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(95, 28)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem4.Control = Me.chkEveyPage
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 28)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(95, 28)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtPages
        Me.LayoutControlItem11.Location = New System.Drawing.Point(95, 28)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(213, 28)
        Me.LayoutControlItem11.Text = "From"
        Me.LayoutControlItem11.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(38, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtFiles
        Me.LayoutControlItem12.Location = New System.Drawing.Point(95, 56)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(213, 28)
        Me.LayoutControlItem12.Text = "To"
        Me.LayoutControlItem12.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(38, 13)
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem32.Control = Me.chkNotSet
        Me.LayoutControlItem32.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem32.MaxSize = New System.Drawing.Size(0, 28)
        Me.LayoutControlItem32.MinSize = New System.Drawing.Size(68, 28)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(308, 28)
        Me.LayoutControlItem32.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.LayoutControlItem31})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 331)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(318, 120)
        Me.LayoutControlGroup7.Text = "Split Pages"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.lstPagesSplit
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(272, 85)
        Me.LayoutControlItem16.Text = "Split Pages"
        Me.LayoutControlItem16.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.TableLayoutPanel1
        Me.LayoutControlItem31.Location = New System.Drawing.Point(272, 0)
        Me.LayoutControlItem31.MaxSize = New System.Drawing.Size(36, 0)
        Me.LayoutControlItem31.MinSize = New System.Drawing.Size(36, 24)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(36, 85)
        Me.LayoutControlItem31.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem27})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(0, 451)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(318, 79)
        Me.LayoutControlGroup8.Text = "Save as"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtName
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(153, 44)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(153, 44)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(153, 44)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "File Name"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(38, 13)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.txtFormat
        Me.LayoutControlItem27.Location = New System.Drawing.Point(153, 0)
        Me.LayoutControlItem27.MaxSize = New System.Drawing.Size(155, 44)
        Me.LayoutControlItem27.MinSize = New System.Drawing.Size(155, 44)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(155, 44)
        Me.LayoutControlItem27.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem27.Text = "Save Format"
        Me.LayoutControlItem27.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(38, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.ProgressBarControl1
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 530)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(0, 14)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(54, 14)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(318, 14)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.chkReset
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 544)
        Me.LayoutControlItem18.MaxSize = New System.Drawing.Size(160, 28)
        Me.LayoutControlItem18.MinSize = New System.Drawing.Size(160, 28)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(160, 28)
        Me.LayoutControlItem18.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'npMerge
        '
        Me.npMerge.Controls.Add(Me.LayoutControl2)
        Me.npMerge.Name = "npMerge"
        Me.npMerge.Size = New System.Drawing.Size(950, 582)
        '
        'LayoutControl2
        '
        Me.LayoutControl2.AllowCustomization = False
        Me.LayoutControl2.Controls.Add(Me.TableLayoutPanel2)
        Me.LayoutControl2.Controls.Add(Me.ToolStrip1)
        Me.LayoutControl2.Controls.Add(Me.chkClear)
        Me.LayoutControl2.Controls.Add(Me.chkSelectedList)
        Me.LayoutControl2.Controls.Add(Me.chkNone)
        Me.LayoutControl2.Controls.Add(Me.tlSplit)
        Me.LayoutControl2.Controls.Add(Me.ucMergeList)
        Me.LayoutControl2.Controls.Add(Me.txtMergeRange)
        Me.LayoutControl2.Controls.Add(Me.ProgressBarControl2)
        Me.LayoutControl2.Controls.Add(Me.btnMerge)
        Me.LayoutControl2.Controls.Add(Me.btnCloseMerge)
        Me.LayoutControl2.Controls.Add(Me.pdfMergeView)
        Me.LayoutControl2.Controls.Add(Me.chkCustomMerge)
        Me.LayoutControl2.Controls.Add(Me.chkSimpleMerge)
        Me.LayoutControl2.Controls.Add(Me.LabelControl2)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.LayoutControlGroup3
        Me.LayoutControl2.Size = New System.Drawing.Size(950, 582)
        Me.LayoutControl2.TabIndex = 1
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnClearItems, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.btnRemoveItem, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnTop, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.btnUp, 0, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.btnDown, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.btnBottom, 0, 6)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(284, 358)
        Me.TableLayoutPanel2.MinimumSize = New System.Drawing.Size(32, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 8
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(32, 168)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'btnClearItems
        '
        Me.btnClearItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnClearItems.ImageOptions.Image = CType(resources.GetObject("btnClearItems.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearItems.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClearItems.Location = New System.Drawing.Point(1, 85)
        Me.btnClearItems.Margin = New System.Windows.Forms.Padding(1)
        Me.btnClearItems.Name = "btnClearItems"
        Me.btnClearItems.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnClearItems.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnClearItems.Size = New System.Drawing.Size(30, 22)
        Me.btnClearItems.TabIndex = 20
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRemoveItem.ImageOptions.Image = CType(resources.GetObject("btnRemoveItem.ImageOptions.Image"), System.Drawing.Image)
        Me.btnRemoveItem.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnRemoveItem.Location = New System.Drawing.Point(1, 61)
        Me.btnRemoveItem.Margin = New System.Windows.Forms.Padding(1)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnRemoveItem.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnRemoveItem.Size = New System.Drawing.Size(30, 22)
        Me.btnRemoveItem.TabIndex = 21
        '
        'btnTop
        '
        Me.btnTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTop.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.btnTop.ImageOptions.Image = CType(resources.GetObject("btnTop.ImageOptions.Image"), System.Drawing.Image)
        Me.btnTop.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTop.Location = New System.Drawing.Point(1, 13)
        Me.btnTop.Margin = New System.Windows.Forms.Padding(1)
        Me.btnTop.Name = "btnTop"
        Me.btnTop.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnTop.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnTop.Size = New System.Drawing.Size(30, 22)
        Me.btnTop.TabIndex = 24
        '
        'btnUp
        '
        Me.btnUp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnUp.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.btnUp.ImageOptions.Image = CType(resources.GetObject("btnUp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnUp.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnUp.Location = New System.Drawing.Point(1, 109)
        Me.btnUp.Margin = New System.Windows.Forms.Padding(1)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnUp.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnUp.Size = New System.Drawing.Size(30, 22)
        Me.btnUp.TabIndex = 23
        '
        'btnDown
        '
        Me.btnDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDown.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.btnDown.ImageOptions.Image = CType(resources.GetObject("btnDown.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDown.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDown.Location = New System.Drawing.Point(1, 37)
        Me.btnDown.Margin = New System.Windows.Forms.Padding(1)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnDown.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnDown.Size = New System.Drawing.Size(30, 22)
        Me.btnDown.TabIndex = 22
        '
        'btnBottom
        '
        Me.btnBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnBottom.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.btnBottom.ImageOptions.Image = CType(resources.GetObject("btnBottom.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBottom.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnBottom.Location = New System.Drawing.Point(1, 133)
        Me.btnBottom.Margin = New System.Windows.Forms.Padding(1)
        Me.btnBottom.Name = "btnBottom"
        Me.btnBottom.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnBottom.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnBottom.Size = New System.Drawing.Size(30, 22)
        Me.btnBottom.TabIndex = 21
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton8, Me.btnCloseMergePdf, Me.ToolStripSeparator1, Me.btnFirstMerge, Me.btnPrevMerge, Me.txtPageStateMerge, Me.btnNextMerge, Me.btnLastMerge, Me.ToolStripSeparator2, Me.btnMergeFrom, Me.btnMergeTo})
        Me.ToolStrip1.Location = New System.Drawing.Point(328, 69)
        Me.ToolStrip1.MaximumSize = New System.Drawing.Size(0, 30)
        Me.ToolStrip1.MinimumSize = New System.Drawing.Size(150, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(612, 25)
        Me.ToolStrip1.TabIndex = 28
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "Open"
        '
        'btnCloseMergePdf
        '
        Me.btnCloseMergePdf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCloseMergePdf.Image = CType(resources.GetObject("btnCloseMergePdf.Image"), System.Drawing.Image)
        Me.btnCloseMergePdf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCloseMergePdf.Name = "btnCloseMergePdf"
        Me.btnCloseMergePdf.Size = New System.Drawing.Size(23, 22)
        Me.btnCloseMergePdf.Text = "Close PDF"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnFirstMerge
        '
        Me.btnFirstMerge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnFirstMerge.Image = CType(resources.GetObject("btnFirstMerge.Image"), System.Drawing.Image)
        Me.btnFirstMerge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFirstMerge.Name = "btnFirstMerge"
        Me.btnFirstMerge.Size = New System.Drawing.Size(23, 22)
        Me.btnFirstMerge.Text = "First Page"
        '
        'btnPrevMerge
        '
        Me.btnPrevMerge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnPrevMerge.Image = CType(resources.GetObject("btnPrevMerge.Image"), System.Drawing.Image)
        Me.btnPrevMerge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrevMerge.Name = "btnPrevMerge"
        Me.btnPrevMerge.Size = New System.Drawing.Size(23, 22)
        Me.btnPrevMerge.Text = "Previous Page"
        '
        'txtPageStateMerge
        '
        Me.txtPageStateMerge.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.txtPageStateMerge.Name = "txtPageStateMerge"
        Me.txtPageStateMerge.ReadOnly = True
        Me.txtPageStateMerge.Size = New System.Drawing.Size(100, 25)
        Me.txtPageStateMerge.TextBoxTextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnNextMerge
        '
        Me.btnNextMerge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnNextMerge.Image = CType(resources.GetObject("btnNextMerge.Image"), System.Drawing.Image)
        Me.btnNextMerge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNextMerge.Name = "btnNextMerge"
        Me.btnNextMerge.Size = New System.Drawing.Size(23, 22)
        Me.btnNextMerge.Text = "Next Page"
        '
        'btnLastMerge
        '
        Me.btnLastMerge.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnLastMerge.Image = CType(resources.GetObject("btnLastMerge.Image"), System.Drawing.Image)
        Me.btnLastMerge.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnLastMerge.Name = "btnLastMerge"
        Me.btnLastMerge.Size = New System.Drawing.Size(23, 22)
        Me.btnLastMerge.Text = "Last Page"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnMergeFrom
        '
        Me.btnMergeFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMergeFrom.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMergeFrom.Name = "btnMergeFrom"
        Me.btnMergeFrom.Size = New System.Drawing.Size(83, 22)
        Me.btnMergeFrom.Text = "Merge From"
        '
        'btnMergeTo
        '
        Me.btnMergeTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMergeTo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnMergeTo.Name = "btnMergeTo"
        Me.btnMergeTo.Size = New System.Drawing.Size(68, 22)
        Me.btnMergeTo.Text = "Merge To"
        '
        'chkClear
        '
        Me.chkClear.Location = New System.Drawing.Point(7, 551)
        Me.chkClear.MenuManager = Me.BarManager1
        Me.chkClear.Name = "chkClear"
        Me.chkClear.Properties.AllowFocused = False
        Me.chkClear.Properties.AutoHeight = False
        Me.chkClear.Properties.Caption = "Clear List After Saved"
        Me.chkClear.Size = New System.Drawing.Size(133, 24)
        Me.chkClear.StyleController = Me.LayoutControl2
        Me.chkClear.TabIndex = 9
        Me.chkClear.TabStop = False
        '
        'chkSelectedList
        '
        Me.chkSelectedList.Location = New System.Drawing.Point(12, 306)
        Me.chkSelectedList.MenuManager = Me.BarManager1
        Me.chkSelectedList.Name = "chkSelectedList"
        Me.chkSelectedList.Properties.AllowFocused = False
        Me.chkSelectedList.Properties.Caption = "Split Pages from Selected List"
        Me.chkSelectedList.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.chkSelectedList.Properties.RadioGroupIndex = 2
        Me.chkSelectedList.Size = New System.Drawing.Size(304, 20)
        Me.chkSelectedList.StyleController = Me.LayoutControl2
        Me.chkSelectedList.TabIndex = 9
        Me.chkSelectedList.TabStop = False
        '
        'chkNone
        '
        Me.chkNone.EditValue = True
        Me.chkNone.Location = New System.Drawing.Point(12, 258)
        Me.chkNone.MenuManager = Me.BarManager1
        Me.chkNone.Name = "chkNone"
        Me.chkNone.Properties.AllowFocused = False
        Me.chkNone.Properties.Caption = "None"
        Me.chkNone.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.chkNone.Properties.RadioGroupIndex = 2
        Me.chkNone.Size = New System.Drawing.Size(304, 20)
        Me.chkNone.StyleController = Me.LayoutControl2
        Me.chkNone.TabIndex = 9
        '
        'tlSplit
        '
        Me.tlSplit.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1, Me.TreeListColumn2, Me.TreeListColumn3, Me.TreeListColumn4, Me.TreeListColumn5, Me.TreeListColumn11, Me.TreeListColumn12, Me.TreeListColumn13})
        Me.tlSplit.ContextMenuStrip = Me.ContextMenuStrip1
        Me.tlSplit.Cursor = System.Windows.Forms.Cursors.Default
        Me.tlSplit.Location = New System.Drawing.Point(12, 358)
        Me.tlSplit.Name = "TreeList2"
        Me.tlSplit.OptionsView.ShowIndicator = False
        Me.tlSplit.OptionsView.ShowRoot = False
        Me.tlSplit.OptionsView.ShowVertLines = False
        Me.tlSplit.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.rriSettingsState, Me.rriFileState})
        Me.tlSplit.Size = New System.Drawing.Size(268, 168)
        Me.tlSplit.TabIndex = 27
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.Caption = "File Name"
        Me.TreeListColumn1.FieldName = "File Name"
        Me.TreeListColumn1.Name = "TreeListColumn1"
        Me.TreeListColumn1.OptionsColumn.AllowEdit = False
        Me.TreeListColumn1.OptionsColumn.AllowFocus = False
        Me.TreeListColumn1.OptionsColumn.AllowSort = False
        Me.TreeListColumn1.OptionsFilter.AllowAutoFilter = False
        Me.TreeListColumn1.OptionsFilter.AllowFilter = False
        Me.TreeListColumn1.Visible = True
        Me.TreeListColumn1.VisibleIndex = 0
        Me.TreeListColumn1.Width = 154
        '
        'TreeListColumn2
        '
        Me.TreeListColumn2.Caption = "Pages"
        Me.TreeListColumn2.FieldName = "Pages"
        Me.TreeListColumn2.Name = "TreeListColumn2"
        Me.TreeListColumn2.OptionsColumn.AllowEdit = False
        Me.TreeListColumn2.OptionsColumn.AllowFocus = False
        Me.TreeListColumn2.OptionsColumn.AllowSort = False
        Me.TreeListColumn2.OptionsFilter.AllowAutoFilter = False
        Me.TreeListColumn2.OptionsFilter.AllowFilter = False
        Me.TreeListColumn2.Visible = True
        Me.TreeListColumn2.VisibleIndex = 1
        Me.TreeListColumn2.Width = 49
        '
        'TreeListColumn3
        '
        Me.TreeListColumn3.Caption = "File State"
        Me.TreeListColumn3.ColumnEdit = Me.rriFileState
        Me.TreeListColumn3.FieldName = "File State"
        Me.TreeListColumn3.Name = "TreeListColumn3"
        Me.TreeListColumn3.OptionsColumn.AllowEdit = False
        Me.TreeListColumn3.OptionsColumn.AllowFocus = False
        Me.TreeListColumn3.OptionsColumn.AllowSort = False
        Me.TreeListColumn3.OptionsFilter.AllowAutoFilter = False
        Me.TreeListColumn3.OptionsFilter.AllowFilter = False
        Me.TreeListColumn3.Visible = True
        Me.TreeListColumn3.VisibleIndex = 2
        Me.TreeListColumn3.Width = 47
        '
        'rriFileState
        '
        Me.rriFileState.AutoHeight = False
        Me.rriFileState.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rriFileState.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.rriFileState.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("None", 0, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Done", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Removed", 2, 2)})
        Me.rriFileState.Name = "rriFileState"
        '
        'TreeListColumn4
        '
        Me.TreeListColumn4.Caption = "IsFullPath"
        Me.TreeListColumn4.FieldName = "IsFullPath"
        Me.TreeListColumn4.Name = "TreeListColumn4"
        '
        'TreeListColumn5
        '
        Me.TreeListColumn5.Caption = "FullPath"
        Me.TreeListColumn5.FieldName = "FullPath"
        Me.TreeListColumn5.Name = "TreeListColumn5"
        '
        'TreeListColumn11
        '
        Me.TreeListColumn11.Caption = "Page"
        Me.TreeListColumn11.FieldName = "Page"
        Me.TreeListColumn11.Name = "TreeListColumn11"
        '
        'TreeListColumn12
        '
        Me.TreeListColumn12.Caption = "Selected"
        Me.TreeListColumn12.FieldName = "Selected"
        Me.TreeListColumn12.Name = "TreeListColumn12"
        '
        'TreeListColumn13
        '
        Me.TreeListColumn13.Caption = "Scale"
        Me.TreeListColumn13.FieldName = "Scale"
        Me.TreeListColumn13.Name = "TreeListColumn13"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToTopToolStripMenuItem, Me.SendUpToolStripMenuItem, Me.MoveDownToolStripMenuItem, Me.MoveLastToolStripMenuItem, Me.ToolStripMenuItem1, Me.RemoveToolStripMenuItem, Me.ClearListToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(174, 142)
        '
        'SendToTopToolStripMenuItem
        '
        Me.SendToTopToolStripMenuItem.Image = CType(resources.GetObject("SendToTopToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SendToTopToolStripMenuItem.Name = "SendToTopToolStripMenuItem"
        Me.SendToTopToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SendToTopToolStripMenuItem.Text = "Send To Top"
        '
        'SendUpToolStripMenuItem
        '
        Me.SendUpToolStripMenuItem.Image = CType(resources.GetObject("SendUpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SendUpToolStripMenuItem.Name = "SendUpToolStripMenuItem"
        Me.SendUpToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.SendUpToolStripMenuItem.Text = "Send Up (CTRL+UP)"
        '
        'MoveDownToolStripMenuItem
        '
        Me.MoveDownToolStripMenuItem.Image = CType(resources.GetObject("MoveDownToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoveDownToolStripMenuItem.Name = "MoveDownToolStripMenuItem"
        Me.MoveDownToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MoveDownToolStripMenuItem.Text = "Move Down (CTRL+DOWN)"
        '
        'MoveLastToolStripMenuItem
        '
        Me.MoveLastToolStripMenuItem.Image = CType(resources.GetObject("MoveLastToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MoveLastToolStripMenuItem.Name = "MoveLastToolStripMenuItem"
        Me.MoveLastToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.MoveLastToolStripMenuItem.Text = "Send To Last"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 6)
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Image = CType(resources.GetObject("RemoveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove"
        '
        'ClearListToolStripMenuItem
        '
        Me.ClearListToolStripMenuItem.Image = CType(resources.GetObject("ClearListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClearListToolStripMenuItem.Name = "ClearListToolStripMenuItem"
        Me.ClearListToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.ClearListToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ClearListToolStripMenuItem.Text = "Clear List"
        '
        'rriSettingsState
        '
        Me.rriSettingsState.AutoHeight = False
        Me.rriSettingsState.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.rriSettingsState.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.rriSettingsState.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("None", False, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Done", True, 1)})
        Me.rriSettingsState.Name = "rriSettingsState"
        '
        'ucMergeList
        '
        Me.ucMergeList.Location = New System.Drawing.Point(10, 69)
        Me.ucMergeList.Name = "ucMergeList"
        Me.ucMergeList.ShowCheck = True
        Me.ucMergeList.ShowSettings = False
        Me.ucMergeList.ShowState = False
        Me.ucMergeList.Size = New System.Drawing.Size(308, 152)
        Me.ucMergeList.TabIndex = 22
        '
        'txtMergeRange
        '
        Me.txtMergeRange.Enabled = False
        Me.txtMergeRange.Location = New System.Drawing.Point(114, 330)
        Me.txtMergeRange.MenuManager = Me.BarManager1
        Me.txtMergeRange.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtMergeRange.Name = "txtMergeRange"
        Me.txtMergeRange.Properties.AutoHeight = False
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        EditorButtonImageOptions2.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        EditorButtonImageOptions4.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions4.Image"), System.Drawing.Image)
        EditorButtonImageOptions5.Image = CType(resources.GetObject("EditorButtonImageOptions5.Image"), System.Drawing.Image)
        Me.txtMergeRange.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "First Page", 14, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "First Page", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Previous Page", 14, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "Previous Page", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Next Page", 14, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Next Page", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtMergeRange.Size = New System.Drawing.Size(202, 24)
        Me.txtMergeRange.StyleController = Me.LayoutControl2
        Me.txtMergeRange.TabIndex = 18
        '
        'ProgressBarControl2
        '
        Me.ProgressBarControl2.Location = New System.Drawing.Point(7, 535)
        Me.ProgressBarControl2.MaximumSize = New System.Drawing.Size(0, 12)
        Me.ProgressBarControl2.MenuManager = Me.BarManager1
        Me.ProgressBarControl2.Name = "ProgressBarControl2"
        Me.ProgressBarControl2.Size = New System.Drawing.Size(314, 12)
        Me.ProgressBarControl2.StyleController = Me.LayoutControl2
        Me.ProgressBarControl2.TabIndex = 13
        '
        'btnMerge
        '
        Me.btnMerge.Location = New System.Drawing.Point(167, 551)
        Me.btnMerge.MinimumSize = New System.Drawing.Size(75, 24)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnMerge.Size = New System.Drawing.Size(75, 24)
        Me.btnMerge.StyleController = Me.LayoutControl2
        Me.btnMerge.TabIndex = 12
        Me.btnMerge.Text = "Merge..."
        '
        'btnCloseMerge
        '
        Me.btnCloseMerge.Location = New System.Drawing.Point(246, 551)
        Me.btnCloseMerge.MinimumSize = New System.Drawing.Size(75, 24)
        Me.btnCloseMerge.Name = "btnCloseMerge"
        Me.btnCloseMerge.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnCloseMerge.Size = New System.Drawing.Size(75, 24)
        Me.btnCloseMerge.StyleController = Me.LayoutControl2
        Me.btnCloseMerge.TabIndex = 11
        Me.btnCloseMerge.Text = "Close"
        '
        'pdfMergeView
        '
        Me.pdfMergeView.Location = New System.Drawing.Point(328, 98)
        Me.pdfMergeView.MenuManager = Me.BarManager1
        Me.pdfMergeView.Name = "pdfMergeView"
        Me.pdfMergeView.Size = New System.Drawing.Size(612, 474)
        Me.pdfMergeView.TabIndex = 10
        '
        'chkCustomMerge
        '
        Me.chkCustomMerge.Location = New System.Drawing.Point(12, 330)
        Me.chkCustomMerge.MenuManager = Me.BarManager1
        Me.chkCustomMerge.Name = "chkCustomMerge"
        Me.chkCustomMerge.Properties.AllowFocused = False
        Me.chkCustomMerge.Properties.AutoHeight = False
        Me.chkCustomMerge.Properties.Caption = "Custom Range"
        Me.chkCustomMerge.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.chkCustomMerge.Properties.RadioGroupIndex = 2
        Me.chkCustomMerge.Size = New System.Drawing.Size(98, 24)
        Me.chkCustomMerge.StyleController = Me.LayoutControl2
        Me.chkCustomMerge.TabIndex = 9
        Me.chkCustomMerge.TabStop = False
        '
        'chkSimpleMerge
        '
        Me.chkSimpleMerge.Location = New System.Drawing.Point(12, 282)
        Me.chkSimpleMerge.MenuManager = Me.BarManager1
        Me.chkSimpleMerge.Name = "chkSimpleMerge"
        Me.chkSimpleMerge.Properties.AllowFocused = False
        Me.chkSimpleMerge.Properties.Caption = "Merge Pdfs from Selected List"
        Me.chkSimpleMerge.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.chkSimpleMerge.Properties.RadioGroupIndex = 2
        Me.chkSimpleMerge.Size = New System.Drawing.Size(304, 20)
        Me.chkSimpleMerge.StyleController = Me.LayoutControl2
    End Sub
End Class
End Namespace
