Namespace FENTEDOR.PDF.SplitMerge
Partial Class frmActivate
      Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivate))
        Dim SimpleButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SimpleButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SimpleButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPaste = New DevExpress.XtraEditors.SimpleButton()
        Me.lstOffers = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me._components)
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.NavigationFrame1 = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.NavigationPage1 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.prgProgress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NavigationPage2 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.LayoutControl3 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnCreateRequest = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.btnAgreement = New DevExpress.XtraEditors.SimpleButton()
        Me.chkAgreement = New DevExpress.XtraEditors.CheckEdit()
        Me.txt_5_Email = New DevExpress.XtraEditors.TextEdit()
        Me.txt_4_Country = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txt_3_LastName = New DevExpress.XtraEditors.TextEdit()
        Me.txt_2_FirstName = New DevExpress.XtraEditors.TextEdit()
        Me.txt_1_title = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txt_0_Serial = New DevExpress.XtraEditors.ButtonEdit()
        Me.rbOffline = New DevExpress.XtraEditors.CheckEdit()
        Me.rbOnline = New DevExpress.XtraEditors.CheckEdit()
        Me.lblVersion = New DevExpress.XtraEditors.LabelControl()
        Me.lblSoftware = New DevExpress.XtraEditors.LabelControl()
        Me.pbLogo = New System.Windows.Forms.PictureBox()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tmrCheck = New System.Windows.Forms.Timer(Me._components)
        Me.tmrAuto = New System.Windows.Forms.Timer(Me._components)
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.lstOffers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NavigationFrame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigationFrame1.SuspendLayout()
        Me.NavigationPage1.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.prgProgress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigationPage2.SuspendLayout()
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl3.SuspendLayout()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAgreement.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_5_Email.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_4_Country.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_3_LastName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_2_FirstName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_1_title.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_0_Serial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbOffline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbOnline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnHelp)
        Me.LayoutControl1.Controls.Add(Me.btnBrowse)
        Me.LayoutControl1.Controls.Add(Me.btnPaste)
        Me.LayoutControl1.Controls.Add(Me.lstOffers)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.NavigationFrame1)
        Me.LayoutControl1.Controls.Add(Me.btnAgreement)
        Me.LayoutControl1.Controls.Add(Me.chkAgreement)
        Me.LayoutControl1.Controls.Add(Me.txt_5_Email)
        Me.LayoutControl1.Controls.Add(Me.txt_4_Country)
        Me.LayoutControl1.Controls.Add(Me.txt_3_LastName)
        Me.LayoutControl1.Controls.Add(Me.txt_2_FirstName)
        Me.LayoutControl1.Controls.Add(Me.txt_1_title)
        Me.LayoutControl1.Controls.Add(Me.txt_0_Serial)
        Me.LayoutControl1.Controls.Add(Me.rbOffline)
        Me.LayoutControl1.Controls.Add(Me.rbOnline)
        Me.LayoutControl1.Controls.Add(Me.lblVersion)
        Me.LayoutControl1.Controls.Add(Me.lblSoftware)
        Me.LayoutControl1.Controls.Add(Me.pbLogo)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem27})
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(798, 586)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnHelp
        '
        Me.btnHelp.ImageOptions.SvgImage = CType(resources.GetObject("btnHelp.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnHelp.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnHelp.Location = New System.Drawing.Point(6, 552)
        Me.btnHelp.MinimumSize = New System.Drawing.Size(24, 24)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnHelp.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnHelp.Size = New System.Drawing.Size(69, 28)
        Me.btnHelp.StyleController = Me.LayoutControl1
        Me.btnHelp.TabIndex = 20
        Me.btnHelp.Text = "Hilfe"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(487, 552)
        Me.btnBrowse.MinimumSize = New System.Drawing.Size(0, 24)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnBrowse.Size = New System.Drawing.Size(208, 28)
        Me.btnBrowse.StyleController = Me.LayoutControl1
        Me.btnBrowse.TabIndex = 7
        Me.btnBrowse.Text = "Lizenzdatei laden..."
        '
        'btnPaste
        '
        Me.btnPaste.Location = New System.Drawing.Point(533, 554)
        Me.btnPaste.MinimumSize = New System.Drawing.Size(0, 24)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnPaste.Size = New System.Drawing.Size(126, 24)
        Me.btnPaste.StyleController = Me.LayoutControl1
        Me.btnPaste.TabIndex = 8
        Me.btnPaste.Text = "Zwischenablage"
        '
        'lstOffers
        '
        Me.lstOffers.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lstOffers.ImageList = Me.ImageCollection1
        Me.lstOffers.ItemHeight = 90
        Me.lstOffers.Location = New System.Drawing.Point(401, 108)
        Me.lstOffers.MinimumSize = New System.Drawing.Size(350, 0)
        Me.lstOffers.Name = "lstOffers"
        Me.lstOffers.Size = New System.Drawing.Size(385, 432)
        Me.lstOffers.StyleController = Me.LayoutControl1
        Me.lstOffers.TabIndex = 19
        Me.lstOffers.ToolTip = "Wenn Sie Probleme mit Ihrer Online-Aktivierung haben, können Sie versuchen, Ihr P" & _
            "rodukt offline zu aktivieren."
        Me.lstOffers.ToolTipTitle = "Hinweis:"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageSize = New System.Drawing.Size(345, 90)
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(701, 552)
        Me.btnClose.MinimumSize = New System.Drawing.Size(0, 24)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnClose.Size = New System.Drawing.Size(91, 28)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Abbrechen"
        '
        'NavigationFrame1
        '
        Me.NavigationFrame1.AllowTransitionAnimation = DevExpress.Utils.DefaultBoolean.[False]
        Me.NavigationFrame1.Controls.Add(Me.NavigationPage1)
        Me.NavigationFrame1.Controls.Add(Me.NavigationPage2)
        Me.NavigationFrame1.Location = New System.Drawing.Point(6, 350)
        Me.NavigationFrame1.Name = "NavigationFrame1"
        Me.NavigationFrame1.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.NavigationPage1, Me.NavigationPage2})
        Me.NavigationFrame1.SelectedPage = Me.NavigationPage2
        Me.NavigationFrame1.Size = New System.Drawing.Size(383, 196)
        Me.NavigationFrame1.TabIndex = 17
        Me.NavigationFrame1.Text = "NavigationFrame1"
        '
        'NavigationPage1
        '
        Me.NavigationPage1.Controls.Add(Me.LayoutControl2)
        Me.NavigationPage1.Name = "NavigationPage1"
        Me.NavigationPage1.Size = New System.Drawing.Size(383, 196)
        '
        'LayoutControl2
        '
        Me.LayoutControl2.AllowCustomization = False
        Me.LayoutControl2.Controls.Add(Me.btnActivate)
        Me.LayoutControl2.Controls.Add(Me.prgProgress)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.LayoutControlGroup4
        Me.LayoutControl2.Size = New System.Drawing.Size(383, 196)
        Me.LayoutControl2.TabIndex = 0
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(282, 76)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnActivate.Size = New System.Drawing.Size(92, 28)
        Me.btnActivate.StyleController = Me.LayoutControl2
        Me.btnActivate.TabIndex = 5
        Me.btnActivate.Text = "Aktivieren"
        '
        'prgProgress
        '
        Me.prgProgress.Location = New System.Drawing.Point(9, 60)
        Me.prgProgress.Name = "prgProgress"
        Me.prgProgress.Size = New System.Drawing.Size(365, 10)
        Me.prgProgress.StyleController = Me.LayoutControl2
        Me.prgProgress.TabIndex = 4
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5})
        Me.LayoutControlGroup4.Name = "Root"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(383, 196)
        Me.LayoutControlGroup4.TextVisible = False
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem7, Me.LayoutControlItem16, Me.EmptySpaceItem8, Me.LayoutControlItem17})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(383, 196)
        Me.LayoutControlGroup5.Text = "Ihr Produkt ist noch nicht aktiviert"
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 69)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(371, 83)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.prgProgress
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(371, 35)
        Me.LayoutControlItem16.Text = "Fortschritt:"
        Me.LayoutControlItem16.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(270, 13)
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 35)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(273, 34)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.btnActivate
        Me.LayoutControlItem17.Location = New System.Drawing.Point(273, 35)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(98, 34)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'NavigationPage2
        '
        Me.NavigationPage2.Controls.Add(Me.LayoutControl3)
        Me.NavigationPage2.Name = "NavigationPage2"
        Me.NavigationPage2.Size = New System.Drawing.Size(383, 196)
        '
        'LayoutControl3
        '
        Me.LayoutControl3.AllowCustomization = False
        Me.LayoutControl3.Controls.Add(Me.btnCreateRequest)
        Me.LayoutControl3.Controls.Add(Me.LabelControl8)
        Me.LayoutControl3.Controls.Add(Me.LabelControl7)
        Me.LayoutControl3.Controls.Add(Me.LabelControl6)
        Me.LayoutControl3.Controls.Add(Me.LabelControl5)
        Me.LayoutControl3.Controls.Add(Me.LabelControl4)
        Me.LayoutControl3.Controls.Add(Me.LabelControl3)
        Me.LayoutControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl3.Name = "LayoutControl3"
        Me.LayoutControl3.Root = Me.LayoutControlGroup6
        Me.LayoutControl3.Size = New System.Drawing.Size(383, 196)
        Me.LayoutControl3.TabIndex = 0
        Me.LayoutControl3.Text = "LayoutControl3"
        '
        'btnCreateRequest
        '
        Me.btnCreateRequest.Location = New System.Drawing.Point(257, 62)
        Me.btnCreateRequest.Name = "btnCreateRequest"
        Me.btnCreateRequest.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnCreateRequest.Size = New System.Drawing.Size(117, 28)
        Me.btnCreateRequest.StyleController = Me.LayoutControl3
        Me.btnCreateRequest.TabIndex = 7
        Me.btnCreateRequest.Text = "Anfragedatei erstellen"
        '
        'LabelControl8
        '
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(9, 149)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(365, 26)
        Me.LabelControl8.StyleController = Me.LayoutControl3
        Me.LabelControl8.TabIndex = 6
        Me.LabelControl8.Text = "Bitte senden Sie die Anfragedatei (""mgreq.xml"") an untenstehende Adresse."
        '
        'LabelControl7
        '
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(9, 130)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(365, 13)
        Me.LabelControl7.StyleController = Me.LayoutControl3
        Me.LabelControl7.TabIndex = 6
        Me.LabelControl7.Text = "Um Ihr Produkt offline zu aktivieren:"
        '
        'LabelControl6
        '
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(9, 98)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(365, 26)
        Me.LabelControl6.StyleController = Me.LayoutControl3
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "Klicken Sie unten auf die Schaltfläche zum Erstellen der Anfragedatei."
        '
        'LabelControl5
        '
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(9, 79)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(242, 13)
        Me.LabelControl5.StyleController = Me.LayoutControl3
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "Vielen Dank für Ihr Interesse an ""bottom line""."
        '
        'LabelControl4
        '
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(9, 60)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(242, 13)
        Me.LabelControl4.StyleController = Me.LayoutControl3
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Ihr Produkt ist noch nicht aktiviert."
        '
        'LabelControl3
        '
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(365, 13)
        Me.LabelControl3.StyleController = Me.LayoutControl3
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Um Ihr Produkt zu aktivieren sendet MGReport Informationen an unseren Aktivierungs" & _
            "server."
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup6.GroupBordersVisible = False
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup7})
        Me.LayoutControlGroup6.Name = "Root"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(383, 196)
        Me.LayoutControlGroup6.TextVisible = False
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem23, Me.LayoutControlItem24, Me.LayoutControlItem22, Me.LayoutControlItem26})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(383, 196)
        Me.LayoutControlGroup7.Text = "Offline Aktivierung"
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.LabelControl3
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(371, 19)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.LabelControl4
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 19)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(248, 19)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.LabelControl5
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 38)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(248, 19)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.LabelControl6
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 57)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(371, 32)
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.LabelControl7
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 89)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(371, 19)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem22.Control = Me.btnCreateRequest
        Me.LayoutControlItem22.Location = New System.Drawing.Point(248, 19)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(123, 38)
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.LabelControl8
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 108)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(371, 44)
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'btnAgreement
        '
        Me.btnAgreement.ImageOptions.Image = CType(resources.GetObject("btnAgreement.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAgreement.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnAgreement.Location = New System.Drawing.Point(360, 316)
        Me.btnAgreement.Name = "btnAgreement"
        Me.btnAgreement.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnAgreement.ShowFocusRectangle = DevExpress.Utils.DefaultBoolean.[False]
        Me.btnAgreement.Size = New System.Drawing.Size(23, 22)
        Me.btnAgreement.StyleController = Me.LayoutControl1
        Me.btnAgreement.TabIndex = 16
        '
        'chkAgreement
        '
        Me.chkAgreement.Location = New System.Drawing.Point(87, 316)
        Me.chkAgreement.Name = "chkAgreement"
        Me.chkAgreement.Properties.AllowFocused = False
        Me.chkAgreement.Properties.Caption = "Ich akzeptiere die Lizenzbedingungen"
        Me.chkAgreement.Size = New System.Drawing.Size(267, 22)
        Me.chkAgreement.StyleController = Me.LayoutControl1
        Me.chkAgreement.TabIndex = 15
        '
        'txt_5_Email
        '
        Me.txt_5_Email.Location = New System.Drawing.Point(87, 282)
        Me.txt_5_Email.Name = "txt_5_Email"
        Me.txt_5_Email.Properties.AutoHeight = False
        Me.txt_5_Email.Properties.NullValuePrompt = "E-Mail Adresse"
        Me.txt_5_Email.Size = New System.Drawing.Size(296, 28)
        Me.txt_5_Email.StyleController = Me.LayoutControl1
        Me.txt_5_Email.TabIndex = 14
        '
        'txt_4_Country
        '
        Me.txt_4_Country.Location = New System.Drawing.Point(87, 248)
        Me.txt_4_Country.Name = "txt_4_Country"
        Me.txt_4_Country.Properties.AllowFocused = False
        Me.txt_4_Country.Properties.AutoHeight = False
        SimpleButtonImageOptions5.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        SimpleButtonImageOptions5.SvgImage = CType(resources.GetObject("SimpleButtonImageOptions5.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        SimpleButtonImageOptions5.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.txt_4_Country.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, SimpleButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txt_4_Country.Properties.Items.AddRange(New Object() {"Österreich", "Deutschland", "Schweiz", "Afghanistan", "Ägypten", "Albanien", "Algerien", "American Samoa", "Andorra", "Angola", "Anguilla", "Antigua and Barbuda", "Argentinien", "Armenien", "Aruba", "Australien", "Contoso Ltd", "Bahamas", "Bahrain", "Bangladesch", "Barbados, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "Belarus, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "Belgien", "Belize, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "Benin", "Bermuda", "Bhutan, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "Bolivien", "Bosnien und Herzegowina", "Botswana, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10), "Bouvetinsel", "Brasilien", "Brunei Darussalam", "Bulgarien", "Burkina Faso", "Burundi", "Chile", "China", "Cook Inseln", "Costa Rica", "Dänemark", "Deutschland", "Dominica", "Dominikanische Republik", "Dschibuti", "Ecuador", "El Salvador", "Eritrea", "Estland", "Falklandinseln (Islas Malvinas)", "Färöer Inseln", "Fidschi", "Finnland", "Frankreich", "Französisch-Guyana", "Französisch-Polynesien", "Gambia", "Georgien", "Ghana", "Gibraltar", "Grönland", "Griechenland", "Guadeloupe", "Guam", "Guatemala", "Guinea", "Guinea-Bissau", "Guyana", "Haiti", "Honduras", "Hongkong", "Indien", "Indonesien", "Isle of Man (Insel)", "Island", "Israel", "Italien", "Côte d'Ivoire", "Jamaika", "Japan", "Jordanien", "Kanada", "Kasachstan", "Katar", "Kenia", "Kirgisistan", "Kiribati", "Kroatien", "Kuba", "Laos", "Lesotho", "Lettland", "Libanon", "Liberia", "Libyen", "Liechtenstein", "Litauen", "Luxemburg", "Macao", "Madagaskar", "Malawi", "Malaysia", "Malediven", "Mauretanien", "Mayotte (Insel)", "Mikronesien", "Mexiko", "Monaco", "Mongolei", "Montserrat", "Marokko", "Mozambique", "Myanmar", "Namibia", "Nepal", "Neukaledonien", "Neuseeland", "Neuseeland", "Nicaragua", "Niederlande", "Niger", "Nigeria", "Niue", "Norwegen", "Oman", "Pakistan", "Palästina", "Panama", "Papua Neuguinea", "Paraguay", "Peru", "Philippinen", "Polen", "Portugal", "Puerto Rico", "Ruanda", "Rumänien", "Russland", "San Marino", "São Tomé und Príncipe", "Saudi-Arabien", "Senegal", "Serbien", "Seychellen", "Sierra Leone", "Simbabwe", "Singapur", "Slowakei", "Spanien", "Südafrika", "Sudan", "Schweden", "Schweiz", "Suriname", "Swasiland", "Syrien", "Taiwan", "Tadschikistan", "Thailand", "Togo", "Tonga", "Trinidad und Tobago", "Tschad", "Tschechische Republik", "Türkei", "Turkmenistan", "Uganda", "Ukraine", "Ungarn", "Uruguay", "USA", "Usbekistan", "Vanuatu", "Venezuela", "Vereinigte Arabische Emirate", "Vereinigtes Königreich", "Vietnam", "Weihnachtsinseln", "Zaire", "Zambia"})
        Me.txt_4_Country.Properties.NullValuePrompt = "Land"
        Me.txt_4_Country.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txt_4_Country.Size = New System.Drawing.Size(296, 28)
        Me.txt_4_Country.StyleController = Me.LayoutControl1
        Me.txt_4_Country.TabIndex = 13
        '
        'txt_3_LastName
        '
        Me.txt_3_LastName.Location = New System.Drawing.Point(293, 214)
        Me.txt_3_LastName.Name = "txt_3_LastName"
        Me.txt_3_LastName.Properties.AutoHeight = False
        Me.txt_3_LastName.Properties.NullValuePrompt = "Nachname"
        Me.txt_3_LastName.Size = New System.Drawing.Size(90, 28)
        Me.txt_3_LastName.StyleController = Me.LayoutControl1
        Me.txt_3_LastName.TabIndex = 12
        '
        'txt_2_FirstName
        '
        Me.txt_2_FirstName.Location = New System.Drawing.Point(175, 214)
        Me.txt_2_FirstName.Name = "txt_2_FirstName"
        Me.txt_2_FirstName.Properties.AutoHeight = False
        Me.txt_2_FirstName.Properties.NullValuePrompt = "Vorname"
        Me.txt_2_FirstName.Size = New System.Drawing.Size(112, 28)
        Me.txt_2_FirstName.StyleController = Me.LayoutControl1
        Me.txt_2_FirstName.TabIndex = 11
        '
        'txt_1_title
        '
        Me.txt_1_title.Location = New System.Drawing.Point(87, 214)
        Me.txt_1_title.Name = "txt_1_title"
        Me.txt_1_title.Properties.AllowFocused = False
        Me.txt_1_title.Properties.AutoHeight = False
        SimpleButtonImageOptions6.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        SimpleButtonImageOptions6.SvgImage = CType(resources.GetObject("SimpleButtonImageOptions6.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        SimpleButtonImageOptions6.SvgImageSize = New System.Drawing.Size(12, 12)
        Me.txt_1_title.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, SimpleButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txt_1_title.Properties.Items.AddRange(New Object() {"Herr", "Frau", "Firma", "Universität und Bildungseinrichtungen"})
        Me.txt_1_title.Properties.NullValuePrompt = "Anrede"
        Me.txt_1_title.Size = New System.Drawing.Size(82, 28)
        Me.txt_1_title.StyleController = Me.LayoutControl1
        Me.txt_1_title.TabIndex = 10
        '
        'txt_0_Serial
        '
        Me.txt_0_Serial.Location = New System.Drawing.Point(87, 180)
        Me.txt_0_Serial.Name = "txt_0_Serial"
        Me.txt_0_Serial.Properties.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.txt_0_Serial.Properties.AutoHeight = False
        SimpleButtonImageOptions7.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        SimpleButtonImageOptions7.SvgImage = CType(resources.GetObject("SimpleButtonImageOptions7.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        SimpleButtonImageOptions7.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txt_0_Serial.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, SimpleButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "Inhalt einfügen", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txt_0_Serial.Properties.ContextImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.txt_0_Serial.Properties.NullValuePrompt = "Seriennummer"
        Me.txt_0_Serial.Size = New System.Drawing.Size(296, 28)
        Me.txt_0_Serial.StyleController = Me.LayoutControl1
        Me.txt_0_Serial.TabIndex = 9
        '
        'rbOffline
        '
        Me.rbOffline.Location = New System.Drawing.Point(207, 108)
        Me.rbOffline.Name = "rbOffline"
        Me.rbOffline.Properties.Caption = "keinen Internetzugang"
        Me.rbOffline.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
        Me.rbOffline.Properties.RadioGroupIndex = 1
        Me.rbOffline.Size = New System.Drawing.Size(176, 22)
        Me.rbOffline.StyleController = Me.LayoutControl1
        Me.rbOffline.TabIndex = 8
        Me.rbOffline.TabStop = False
        '
        'rbOnline
        '
        Me.rbOnline.Location = New System.Drawing.Point(12, 108)
        Me.rbOnline.Name = "rbOnline"
        Me.rbOnline.Properties.Caption = "Internetzugang"
        Me.rbOnline.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
        Me.rbOnline.Properties.RadioGroupIndex = 1
        Me.rbOnline.Size = New System.Drawing.Size(189, 22)
        Me.rbOnline.StyleController = Me.LayoutControl1
        Me.rbOnline.TabIndex = 7
        Me.rbOnline.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblVersion.Location = New System.Drawing.Point(70, 43)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(319, 11)
        Me.lblVersion.StyleController = Me.LayoutControl1
        Me.lblVersion.TabIndex = 6
        Me.lblVersion.Text = "Versionsnummer: 0.00.000.000"
        '
        'lblSoftware
        '
        Me.lblSoftware.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblSoftware.Appearance.Options.UseFont = True
        Me.lblSoftware.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblSoftware.Location = New System.Drawing.Point(70, 21)
        Me.lblSoftware.Name = "lblSoftware"
        Me.lblSoftware.Size = New System.Drawing.Size(319, 16)
        Me.lblSoftware.StyleController = Me.LayoutControl1
        Me.lblSoftware.TabIndex = 5
        Me.lblSoftware.Text = "Softwarename: bottom line PdfSplitMerge "
        '
        'pbLogo
        '
        Me.pbLogo.Location = New System.Drawing.Point(6, 6)
        Me.pbLogo.MaximumSize = New System.Drawing.Size(60, 60)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(58, 58)
        Me.pbLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbLogo.TabIndex = 4
        Me.pbLogo.TabStop = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.btnPaste
        Me.LayoutControlItem27.Location = New System.Drawing.Point(528, 549)
        Me.LayoutControlItem27.MaxSize = New System.Drawing.Size(130, 28)
        Me.LayoutControlItem27.MinSize = New System.Drawing.Size(130, 28)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(130, 28)
        Me.LayoutControlItem27.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.EmptySpaceItem4, Me.EmptySpaceItem2, Me.LayoutControlGroup1, Me.LayoutControlGroup2, Me.EmptySpaceItem6, Me.LayoutControlGroup3, Me.LayoutControlItem14, Me.LayoutControlItem15, Me.LayoutControlItem25, Me.LayoutControlItem28})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(798, 586)
        Me.Root.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(389, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(403, 64)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.pbLogo
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(64, 64)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(64, 64)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(64, 64)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.lblSoftware
        Me.LayoutControlItem2.Location = New System.Drawing.Point(64, 15)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(325, 22)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(325, 22)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(325, 22)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.lblVersion
        Me.LayoutControlItem3.Location = New System.Drawing.Point(64, 37)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 17)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(14, 17)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(325, 17)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(64, 54)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(325, 10)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(64, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(325, 15)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem5})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 64)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(389, 72)
        Me.LayoutControlGroup1.Text = "Aktivierungs-Option"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.rbOnline
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(195, 28)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.rbOffline
        Me.LayoutControlItem5.Location = New System.Drawing.Point(195, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(182, 28)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem18})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(389, 64)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(403, 482)
        Me.LayoutControlGroup2.Text = "Verfügbare Produkte"
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.lstOffers
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(391, 438)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(75, 546)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(406, 34)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 136)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(389, 208)
        Me.LayoutControlGroup3.Text = "Ihre Kundendaten"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txt_0_Serial
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 34)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(139, 34)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(377, 34)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.Text = "Seriennummer*:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(59, 13)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.txt_1_title
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(0, 34)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(135, 34)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(163, 34)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.Text = "Anrede*:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(59, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txt_2_FirstName
        Me.LayoutControlItem8.Location = New System.Drawing.Point(163, 34)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(118, 34)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txt_3_LastName
        Me.LayoutControlItem9.Location = New System.Drawing.Point(281, 34)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(96, 34)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txt_4_Country
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 68)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(0, 34)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(135, 34)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(377, 34)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.Text = "Land*:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(59, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txt_5_Email
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(0, 34)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(131, 34)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(377, 34)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.Text = "E-Mail Adresse:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(59, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem12.Control = Me.chkAgreement
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 136)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(348, 28)
        Me.LayoutControlItem12.Text = "Akzeptierung:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(59, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.btnAgreement
        Me.LayoutControlItem13.Location = New System.Drawing.Point(348, 136)
        Me.LayoutControlItem13.MaxSize = New System.Drawing.Size(29, 28)
        Me.LayoutControlItem13.MinSize = New System.Drawing.Size(29, 28)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(29, 28)
        Me.LayoutControlItem13.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.NavigationFrame1
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 344)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(389, 202)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.btnClose
        Me.LayoutControlItem15.Location = New System.Drawing.Point(695, 546)
        Me.LayoutControlItem15.MaxSize = New System.Drawing.Size(97, 34)
        Me.LayoutControlItem15.MinSize = New System.Drawing.Size(97, 34)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(97, 34)
        Me.LayoutControlItem15.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.btnBrowse
        Me.LayoutControlItem25.Location = New System.Drawing.Point(481, 546)
        Me.LayoutControlItem25.MaxSize = New System.Drawing.Size(214, 34)
        Me.LayoutControlItem25.MinSize = New System.Drawing.Size(214, 34)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(214, 34)
        Me.LayoutControlItem25.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.btnHelp
        Me.LayoutControlItem28.Location = New System.Drawing.Point(0, 546)
        Me.LayoutControlItem28.MaxSize = New System.Drawing.Size(75, 34)
        Me.LayoutControlItem28.MinSize = New System.Drawing.Size(75, 34)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(75, 34)
        Me.LayoutControlItem28.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextVisible = False
        '
        'tmrCheck
        '
        Me.tmrCheck.Enabled = True
        '
        'tmrAuto
        '
        Me.tmrAuto.Interval = 1000
        '
        'frmActivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 586)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(50, 50)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Aktivierung"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.lstOffers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NavigationFrame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationFrame1.ResumeLayout(False)
        Me.NavigationPage1.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.prgProgress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationPage2.ResumeLayout(False)
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl3.ResumeLayout(False)
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAgreement.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_5_Email.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_4_Country.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_3_LastName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_2_FirstName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_1_title.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_0_Serial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbOffline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbOnline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
