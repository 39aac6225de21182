Imports System.ComponentModel
Imports App.Licensing

Namespace FENTEDOR.Toolbox

    ''' <summary>Runs the licence check and raises OnCheckedOK when the program is licensed.</summary>
    Public NotInheritable Class LicenseChecker

        Public Shared Event OnCheckedOK As EventHandler

        ''' <summary>True, after raising OnCheckedOK, when the stored licence is valid.</summary>
        Public Shared Function Check() As Boolean
            If New KeyLicenseProvider().GetLicense(LicenseManager.CurrentContext, GetType(Licenser), Nothing, False) Is Nothing Then Return False

            RaiseEvent OnCheckedOK(Nothing, EventArgs.Empty)
            Return True
        End Function

        ''' <summary>Deletes the stored licence and marks the licence state as deactivated.</summary>
        Public Shared Sub RemoveLicense()
            If IO.File.Exists(KeyLicenseProvider.LicenseFilePath()) Then IO.File.Delete(KeyLicenseProvider.LicenseFilePath())
            IntelliLock.Licensing.LicenseMonitor.CurrentLicense.LicenseStatus = IntelliLock.Licensing.LicenseStatus.Deactivated
        End Sub

        Private Sub New()
        End Sub

    End Class

End Namespace
