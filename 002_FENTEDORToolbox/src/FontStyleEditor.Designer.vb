<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FontStyleEditor
    Inherits DevExpress.XtraEditors.PopupContainerEdit

    Friend WithEvents SvgImageCollection1 As DevExpress.Utils.SvgImageCollection
    Friend WithEvents PopupContainerControl1 As DevExpress.XtraEditors.PopupContainerControl
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fProperties As DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit
    Friend WithEvents hkSelector As FontStyleSelector

    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FontStyleEditor))
        fProperties = New DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit()
        SvgImageCollection1 = New DevExpress.Utils.SvgImageCollection(components)
        PopupContainerControl1 = New DevExpress.XtraEditors.PopupContainerControl()
        hkSelector = New FontStyleSelector()
        CType(fProperties, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SvgImageCollection1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PopupContainerControl1, Global.System.ComponentModel.ISupportInitialize).BeginInit()
        PopupContainerControl1.SuspendLayout()
        SuspendLayout()
        ' 
        ' fProperties
        ' 
        fProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        fProperties.Name = "fProperties"
        ' 
        ' SvgImageCollection1
        ' 
        SvgImageCollection1.Add("angle-down-small", CType(resources.GetObject("SvgImageCollection1.angle-down-small"), DevExpress.Utils.Svg.SvgImage))
        ' 
        ' PopupContainerControl1
        ' 
        PopupContainerControl1.AutoSize = True
        PopupContainerControl1.AutoSizeMode = AutoSizeMode.GrowAndShrink
        PopupContainerControl1.Controls.Add(hkSelector)
        PopupContainerControl1.Location = New Point(8, 52)
        PopupContainerControl1.Name = "PopupContainerControl1"
        PopupContainerControl1.Size = New Size(200, 100)
        PopupContainerControl1.TabIndex = 2
        ' 
        ' hkSelector
        ' 
        hkSelector.Appearance.Font = New Font("Tahoma", 9.75F)
        hkSelector.Appearance.Options.UseFont = True
        hkSelector.AutoSizeMode = AutoSizeMode.GrowAndShrink
        hkSelector.FontStyle = FontStyle.Regular
        hkSelector.Location = New Point(0, 0)
        hkSelector.Margin = New Padding(0)
        hkSelector.Name = "hkSelector"
        hkSelector.Padding = New Padding(3)
        hkSelector.Size = New Size(114, 121)
        hkSelector.TabIndex = 1
        CType(fProperties, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(SvgImageCollection1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        CType(PopupContainerControl1, Global.System.ComponentModel.ISupportInitialize).EndInit()
        PopupContainerControl1.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

End Class
