<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlignmentSelector
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlignmentSelector))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnTR = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBR = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBC = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBL = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMR = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMC = New DevExpress.XtraEditors.SimpleButton()
        Me.btnML = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTC = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTL = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnTR)
        Me.LayoutControl1.Controls.Add(Me.btnBR)
        Me.LayoutControl1.Controls.Add(Me.btnBC)
        Me.LayoutControl1.Controls.Add(Me.btnBL)
        Me.LayoutControl1.Controls.Add(Me.btnMR)
        Me.LayoutControl1.Controls.Add(Me.btnMC)
        Me.LayoutControl1.Controls.Add(Me.btnML)
        Me.LayoutControl1.Controls.Add(Me.btnTC)
        Me.LayoutControl1.Controls.Add(Me.btnTL)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(148, 130)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnTR
        '
        Me.btnTR.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTR.ImageOptions.SvgImage = CType(resources.GetObject("btnTR.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnTR.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnTR.Location = New System.Drawing.Point(101, 3)
        Me.btnTR.Name = "btnTR"
        Me.btnTR.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnTR.Size = New System.Drawing.Size(44, 37)
        Me.btnTR.StyleController = Me.LayoutControl1
        Me.btnTR.TabIndex = 4
        '
        'btnBR
        '
        Me.btnBR.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnBR.ImageOptions.SvgImage = CType(resources.GetObject("btnBR.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBR.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnBR.Location = New System.Drawing.Point(101, 89)
        Me.btnBR.Name = "btnBR"
        Me.btnBR.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnBR.Size = New System.Drawing.Size(44, 38)
        Me.btnBR.StyleController = Me.LayoutControl1
        Me.btnBR.TabIndex = 4
        '
        'btnBC
        '
        Me.btnBC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnBC.ImageOptions.SvgImage = CType(resources.GetObject("btnBC.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBC.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnBC.Location = New System.Drawing.Point(52, 89)
        Me.btnBC.Name = "btnBC"
        Me.btnBC.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnBC.Size = New System.Drawing.Size(43, 38)
        Me.btnBC.StyleController = Me.LayoutControl1
        Me.btnBC.TabIndex = 4
        '
        'btnBL
        '
        Me.btnBL.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnBL.ImageOptions.SvgImage = CType(resources.GetObject("btnBL.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBL.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnBL.Location = New System.Drawing.Point(3, 89)
        Me.btnBL.Name = "btnBL"
        Me.btnBL.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnBL.Size = New System.Drawing.Size(43, 38)
        Me.btnBL.StyleController = Me.LayoutControl1
        Me.btnBL.TabIndex = 4
        '
        'btnMR
        '
        Me.btnMR.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnMR.ImageOptions.SvgImage = CType(resources.GetObject("btnMR.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnMR.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnMR.Location = New System.Drawing.Point(101, 46)
        Me.btnMR.Name = "btnMR"
        Me.btnMR.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnMR.Size = New System.Drawing.Size(44, 37)
        Me.btnMR.StyleController = Me.LayoutControl1
        Me.btnMR.TabIndex = 4
        '
        'btnMC
        '
        Me.btnMC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnMC.ImageOptions.SvgImage = CType(resources.GetObject("btnMC.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnMC.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnMC.Location = New System.Drawing.Point(52, 46)
        Me.btnMC.Name = "btnMC"
        Me.btnMC.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnMC.Size = New System.Drawing.Size(43, 37)
        Me.btnMC.StyleController = Me.LayoutControl1
        Me.btnMC.TabIndex = 4
        '
        'btnML
        '
        Me.btnML.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnML.ImageOptions.SvgImage = CType(resources.GetObject("btnML.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnML.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnML.Location = New System.Drawing.Point(3, 46)
        Me.btnML.Name = "btnML"
        Me.btnML.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnML.Size = New System.Drawing.Size(43, 37)
        Me.btnML.StyleController = Me.LayoutControl1
        Me.btnML.TabIndex = 4
        '
        'btnTC
        '
        Me.btnTC.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTC.ImageOptions.SvgImage = CType(resources.GetObject("btnTC.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnTC.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnTC.Location = New System.Drawing.Point(52, 3)
        Me.btnTC.Name = "btnTC"
        Me.btnTC.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnTC.Size = New System.Drawing.Size(43, 37)
        Me.btnTC.StyleController = Me.LayoutControl1
        Me.btnTC.TabIndex = 4
        '
        'btnTL
        '
        Me.btnTL.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnTL.ImageOptions.SvgImage = CType(resources.GetObject("btnTL.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnTL.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.btnTL.Location = New System.Drawing.Point(3, 3)
        Me.btnTL.Name = "btnTL"
        Me.btnTL.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.btnTL.Size = New System.Drawing.Size(43, 37)
        Me.btnTL.StyleController = Me.LayoutControl1
        Me.btnTL.TabIndex = 4
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(148, 130)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.btnTL
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(0, 43)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(32, 43)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(49, 43)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnML
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 43)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 43)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(32, 43)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(49, 43)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnBL
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 86)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 44)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(32, 44)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(49, 44)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnTR
        Me.LayoutControlItem4.Location = New System.Drawing.Point(98, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 43)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(32, 43)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(50, 43)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnMR
        Me.LayoutControlItem5.Location = New System.Drawing.Point(98, 43)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(0, 43)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(32, 43)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(50, 43)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnBR
        Me.LayoutControlItem6.Location = New System.Drawing.Point(98, 86)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(0, 44)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(32, 44)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(50, 44)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnTC
        Me.LayoutControlItem7.Location = New System.Drawing.Point(49, 0)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(0, 43)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(32, 43)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(49, 43)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnMC
        Me.LayoutControlItem8.Location = New System.Drawing.Point(49, 43)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(0, 43)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(32, 43)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(49, 43)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.btnBC
        Me.LayoutControlItem9.Location = New System.Drawing.Point(49, 86)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(0, 44)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(32, 44)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(49, 44)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'AlignmentSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AlignmentSelector"
        Me.Size = New System.Drawing.Size(148, 130)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnTL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnTR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBL As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnML As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTC As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
End Class
