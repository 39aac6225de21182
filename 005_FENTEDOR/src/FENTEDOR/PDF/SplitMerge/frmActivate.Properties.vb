' Exposes the form's activation outcome and its licenser as plain read/write properties over
' private fields, with no checks, so callers may set or read either in any order.
#Region "Imports"

Imports FENTEDOR.Toolbox
Imports FENTEDOR.Toolbox.License
#End Region

Namespace FENTEDOR.PDF.SplitMerge
Partial Public Class frmActivate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Properties"

    Public Property ActivationResult As LicenseCodes.ActivationResults
        Get
            Return _activationResult
        End Get
        Set(value As LicenseCodes.ActivationResults)
            _activationResult = value
        End Set
    End Property

    ''' <summary>
    ''' Returns exactly the Licenser last assigned, including Nothing.
    ''' </summary>
    Public Property LicenseControl As Licenser
        Get
            Return _licenser
        End Get
        Set(value As Licenser)
            _licenser = value
        End Set
    End Property

#End Region

End Class
End Namespace
