' Stands in for DevExpress WinForms (DevExpress.LookAndFeel), which no registry serves. Skins are
' designer-only settings: frmMain imports the namespace and uses none of it.
Namespace DevExpress.LookAndFeel
    Friend Module LookAndFeelNamespace
    End Module
End Namespace
