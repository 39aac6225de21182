' Stands in for IntelliLock.Licensing (IntelliLock licensing SDK). It holds the licence state, which
' starts as not licensed, and refuses every licence it is given: nothing here can make a licence valid.
Namespace IntelliLock.Licensing

    Public Enum LicenseStatus
        LicenseFileNotFound
        Licensed
        EvaluationExpired
        FullVersionExpired
        InvalidSignature
        Deactivated
    End Enum

    Public Enum LicenseLocation
        None
        HDD
        ExternalAssembly
    End Enum

    ''' <summary>The licence state the program reads and the checks update.</summary>
    Public Class LicenseInfo
        Public Property LicenseStatus As LicenseStatus = LicenseStatus.LicenseFileNotFound
        Public Property LicenseStatus_HDD As LicenseStatus = LicenseStatus.LicenseFileNotFound
        Public Property LicenseStatus_ExternalAssembly As LicenseStatus = LicenseStatus.LicenseFileNotFound
        Public Property LicenseLocation As LicenseLocation = LicenseLocation.None
        Public Property ExpirationDays_Current As Integer
        Public Property GlobalTime_Current As Integer
    End Class

    Public NotInheritable Class LicenseMonitor
        Private Sub New()
        End Sub

        Public Shared ReadOnly Property CurrentLicense As New LicenseInfo

        ''' <summary>Raised by LicenseExpiredCall when a check finds the licence expired.</summary>
        Public Shared Event LicenseExpired As EventHandler

        Public Shared Sub LicenseExpiredCall()
            RaiseEvent LicenseExpired(Nothing, EventArgs.Empty)
        End Sub
    End Class

    Public NotInheritable Class EvaluationMonitor
        Private Sub New()
        End Sub

        ''' <summary>Refuses the licence file: the stand-in accepts none.</summary>
        Public Shared Sub StoreLicenseAsResource(path As String)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("License file not found.", path)
            StoreLicenseAsResource(IO.File.ReadAllBytes(path))
        End Sub

        ''' <summary>Refuses the licence bytes: the stand-in accepts none.</summary>
        Public Shared Sub StoreLicenseAsResource(license As Byte())
            LicenseMonitor.CurrentLicense.LicenseStatus = LicenseStatus.InvalidSignature
            Throw New ComponentModel.LicenseException(GetType(LicenseMonitor), Nothing, "The license is not valid.")
        End Sub
    End Class

End Namespace
