<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaddingEditor
    Inherits DevExpress.XtraEditors.PopupContainerEdit

    Friend WithEvents SvgImageCollection1 As DevExpress.Utils.SvgImageCollection
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Private components As System.ComponentModel.IContainer
    Friend WithEvents fProperties As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents hkSelector As PaddingController

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PaddingEditor))
        Me.fProperties = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        Me.SvgImageCollection1 = New DevExpress.Utils.SvgImageCollection(Me.components)
        Me.PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        Me.hkSelector = New PaddingController()
        CType(Me.fProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SvgImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopupContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        Me.fProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.fProperties.Name = "fProperties"
        Me.SvgImageCollection1.Add("angle-down-small", CType(resources.GetObject("SvgImageCollection1.angle-down-small"), DevExpress.Utils.Svg.SvgImage))
        Me.PopupContainerControl1.AutoSize = True
        Me.PopupContainerControl1.Controls.Add(Me.hkSelector)
        Me.PopupContainerControl1.Location = New System.Drawing.Point(8, 52)
        Me.PopupContainerControl1.Name = "PopupContainerControl1"
        Me.PopupContainerControl1.Size = New System.Drawing.Size(200, 100)
        Me.PopupContainerControl1.TabIndex = 2
        Me.hkSelector.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.hkSelector.Appearance.Options.UseFont = True
        Me.hkSelector.AutoSize = True
        Me.hkSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.hkSelector.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hkSelector.Location = New System.Drawing.Point(0, 0)
        Me.hkSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.hkSelector.Name = "hkSelector"
        Me.hkSelector.ObjectPadding = New System.Windows.Forms.Padding(3)
        Me.hkSelector.Size = New System.Drawing.Size(200, 100)
        Me.hkSelector.TabIndex = 1
        CType(Me.fProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SvgImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopupContainerControl1.ResumeLayout(False)
        Me.PopupContainerControl1.PerformLayout()
        Me.ResumeLayout(False)
    End Sub
End Class
