Namespace FENTEDOR.PDF.SplitMerge
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

End Class
End Namespace
