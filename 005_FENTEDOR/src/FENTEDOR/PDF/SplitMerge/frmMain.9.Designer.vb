Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

Namespace FENTEDOR.PDF.SplitMerge
Partial Public Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

End Class
End Namespace
