Partial Class AlignmentEditor
    Inherits DevExpress.XtraEditors.PopupContainerEdit

    Friend WithEvents SvgImageCollection1 As DevExpress.Utils.SvgImageCollection
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Private components As System.ComponentModel.IContainer
    Friend WithEvents fProperties As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents hkSelector As AlignmentSelector

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlignmentEditor))
        Me.fProperties = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.SvgImageCollection1 = New DevExpress.Utils.SvgImageCollection(Me.components)
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.hkSelector = New FENTEDOR.Toolbox.AlignmentSelector()
        CType(Me.fProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SvgImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'fProperties
        '
        Me.fProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.fProperties.Name = "fProperties"
        '
        'SvgImageCollection1
        '
        Me.SvgImageCollection1.Add("angle-down-small", CType(resources.GetObject("SvgImageCollection1.angle-down-small"), DevExpress.Utils.Svg.SvgImage))
        '
        'PopupContainerControl1
        '
        Me.PopupContainerControl1.Controls.Add(Me.hkSelector)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(8, 52)
        Me.PopupContainerControl1.MaximumSize = New System.Drawing.Size(200, 160)
        Me.PopupContainerControl1.MinimumSize = New System.Drawing.Size(200, 160)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(200, 160)
        Me.PopupContainerControl1.TabIndex = 2
        '
        'hkSelector
        '
        Me.hkSelector.Alignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.hkSelector.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.hkSelector.Appearance.Options.UseFont = True
        Me.hkSelector.AutoSize = True
        Me.hkSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.hkSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hkSelector.Location = New System.Drawing.Point(0, 0)
        Me.hkSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.hkSelector.Modified = False
        Me.hkSelector.Name = "hkSelector"
        Me.hkSelector.Size = New System.Drawing.Size(200, 160)
        Me.hkSelector.TabIndex = 1
        '
        'AlignmentEditor
        '
        CType(Me.fProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SvgImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        Me.PopupContainerControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
