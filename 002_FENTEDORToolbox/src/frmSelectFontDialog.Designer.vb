<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectFontDialog
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.lblPreview = New System.Windows.Forms.Label()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.chkStrikeout = New DevExpress.XtraEditors.CheckEdit()
        Me.chkunderLine = New DevExpress.XtraEditors.CheckEdit()
        Me.chkItalic = New DevExpress.XtraEditors.CheckEdit()
        Me.chkBold = New DevExpress.XtraEditors.CheckEdit()
        Me.lstSizes = New System.Windows.Forms.ComboBox()
        Me.lstFonts = New System.Windows.Forms.ComboBox()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.gbPreview = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.gbSettings = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblStyle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblSize = New DevExpress.XtraLayout.LayoutControlItem()
        Me.lblFont = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.chkStrikeout.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkunderLine.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkItalic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBold.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFont, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.lblPreview)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.btnOK)
        Me.LayoutControl1.Controls.Add(Me.chkStrikeout)
        Me.LayoutControl1.Controls.Add(Me.chkunderLine)
        Me.LayoutControl1.Controls.Add(Me.chkItalic)
        Me.LayoutControl1.Controls.Add(Me.chkBold)
        Me.LayoutControl1.Controls.Add(Me.lstSizes)
        Me.LayoutControl1.Controls.Add(Me.lstFonts)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(423, 443)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'lblPreview
        '
        Me.lblPreview.AutoEllipsis = True
        Me.lblPreview.Location = New System.Drawing.Point(22, 273)
        Me.lblPreview.Name = "lblPreview"
        Me.lblPreview.Size = New System.Drawing.Size(379, 114)
        Me.lblPreview.TabIndex = 8
        Me.lblPreview.Text = "AaBbCcDd"
        Me.lblPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(322, 399)
        Me.btnCancel.MinimumSize = New System.Drawing.Size(85, 24)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(85, 28)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(231, 399)
        Me.btnOK.MinimumSize = New System.Drawing.Size(85, 24)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 28)
        Me.btnOK.StyleController = Me.LayoutControl1
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'chkStrikeout
        '
        Me.chkStrikeout.Location = New System.Drawing.Point(319, 157)
        Me.chkStrikeout.MinimumSize = New System.Drawing.Size(82, 22)
        Me.chkStrikeout.Name = "chkStrikeout"
        Me.chkStrikeout.Properties.Caption = "Strikeout"
        Me.chkStrikeout.Size = New System.Drawing.Size(82, 22)
        Me.chkStrikeout.StyleController = Me.LayoutControl1
        Me.chkStrikeout.TabIndex = 7
        '
        'chkunderLine
        '
        Me.chkunderLine.Location = New System.Drawing.Point(319, 129)
        Me.chkunderLine.MinimumSize = New System.Drawing.Size(82, 22)
        Me.chkunderLine.Name = "chkunderLine"
        Me.chkunderLine.Properties.Caption = "Underline"
        Me.chkunderLine.Size = New System.Drawing.Size(82, 22)
        Me.chkunderLine.StyleController = Me.LayoutControl1
        Me.chkunderLine.TabIndex = 6
        '
        'chkItalic
        '
        Me.chkItalic.Location = New System.Drawing.Point(319, 101)
        Me.chkItalic.MinimumSize = New System.Drawing.Size(82, 22)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Properties.Caption = "Italic"
        Me.chkItalic.Size = New System.Drawing.Size(82, 22)
        Me.chkItalic.StyleController = Me.LayoutControl1
        Me.chkItalic.TabIndex = 5
        '
        'chkBold
        '
        Me.chkBold.Location = New System.Drawing.Point(319, 73)
        Me.chkBold.MinimumSize = New System.Drawing.Size(82, 22)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Properties.Caption = "Bold"
        Me.chkBold.Size = New System.Drawing.Size(82, 22)
        Me.chkBold.StyleController = Me.LayoutControl1
        Me.chkBold.TabIndex = 4
        '
        'lstSizes
        '
        Me.lstSizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.lstSizes.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lstSizes.FormattingEnabled = True
        Me.lstSizes.IntegralHeight = False
        Me.lstSizes.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28", "36", "48", "72", "80", "96", "128"})
        Me.lstSizes.Location = New System.Drawing.Point(255, 73)
        Me.lstSizes.Name = "lstSizes"
        Me.lstSizes.Size = New System.Drawing.Size(58, 150)
        Me.lstSizes.TabIndex = 3
        '
        'lstFonts
        '
        Me.lstFonts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.lstFonts.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lstFonts.FormattingEnabled = True
        Me.lstFonts.IntegralHeight = False
        Me.lstFonts.Location = New System.Drawing.Point(22, 73)
        Me.lstFonts.Name = "lstFonts"
        Me.lstFonts.Size = New System.Drawing.Size(227, 150)
        Me.lstFonts.TabIndex = 2
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem2, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.gbPreview, Me.gbSettings})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(423, 443)
        Me.Root.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 383)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(215, 34)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnOK
        Me.LayoutControlItem7.Location = New System.Drawing.Point(215, 383)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(91, 34)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(91, 34)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(91, 34)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnCancel
        Me.LayoutControlItem8.Location = New System.Drawing.Point(306, 383)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(91, 34)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(91, 34)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(91, 34)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'gbPreview
        '
        Me.gbPreview.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.gbPreview.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9})
        Me.gbPreview.Location = New System.Drawing.Point(0, 219)
        Me.gbPreview.Name = "gbPreview"
        Me.gbPreview.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.gbPreview.Size = New System.Drawing.Size(397, 164)
        Me.gbPreview.Text = "Sample"
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.lblPreview
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(385, 120)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'gbSettings
        '
        Me.gbSettings.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.gbSettings.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.lblStyle, Me.lblSize, Me.lblFont})
        Me.gbSettings.Location = New System.Drawing.Point(0, 0)
        Me.gbSettings.Name = "gbSettings"
        Me.gbSettings.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.gbSettings.Size = New System.Drawing.Size(397, 219)
        Me.gbSettings.Text = "Font Settings"
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(297, 131)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(88, 44)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.chkStrikeout
        Me.LayoutControlItem6.Location = New System.Drawing.Point(297, 103)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(88, 28)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.chkunderLine
        Me.LayoutControlItem5.Location = New System.Drawing.Point(297, 75)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(88, 28)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkItalic
        Me.LayoutControlItem4.Location = New System.Drawing.Point(297, 47)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(88, 28)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'lblStyle
        '
        Me.lblStyle.Control = Me.chkBold
        Me.lblStyle.Location = New System.Drawing.Point(297, 0)
        Me.lblStyle.MaxSize = New System.Drawing.Size(88, 47)
        Me.lblStyle.MinSize = New System.Drawing.Size(88, 47)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(88, 47)
        Me.lblStyle.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblStyle.Text = "Style:"
        Me.lblStyle.TextLocation = DevExpress.Utils.Locations.Top
        Me.lblStyle.TextSize = New System.Drawing.Size(28, 13)
        '
        'lblSize
        '
        Me.lblSize.Control = Me.lstSizes
        Me.lblSize.Location = New System.Drawing.Point(233, 0)
        Me.lblSize.MaxSize = New System.Drawing.Size(64, 175)
        Me.lblSize.MinSize = New System.Drawing.Size(64, 175)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(64, 175)
        Me.lblSize.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblSize.Text = "Size:"
        Me.lblSize.TextLocation = DevExpress.Utils.Locations.Top
        Me.lblSize.TextSize = New System.Drawing.Size(28, 13)
        '
        'lblFont
        '
        Me.lblFont.Control = Me.lstFonts
        Me.lblFont.Location = New System.Drawing.Point(0, 0)
        Me.lblFont.MinSize = New System.Drawing.Size(30, 41)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(233, 175)
        Me.lblFont.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.lblFont.Text = "Font:"
        Me.lblFont.TextLocation = DevExpress.Utils.Locations.Top
        Me.lblFont.TextSize = New System.Drawing.Size(28, 13)
        '
        'frmSelectFontDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(423, 443)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectFontDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Font"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.chkStrikeout.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkunderLine.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkItalic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBold.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFont, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents lstFonts As System.Windows.Forms.ComboBox
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents lblFont As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkStrikeout As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkunderLine As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkItalic As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBold As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lstSizes As System.Windows.Forms.ComboBox
    Friend WithEvents lblSize As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblStyle As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPreview As System.Windows.Forms.Label
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gbPreview As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents gbSettings As DevExpress.XtraLayout.LayoutControlGroup
End Class
