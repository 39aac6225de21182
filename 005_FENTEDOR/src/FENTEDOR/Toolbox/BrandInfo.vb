Namespace FENTEDOR.Toolbox

    ''' <summary>The links and contacts of a brand's activation server; the link is the setting ActivationServer.</summary>
    Public Class BrandInfo

        Public Property Brand As LicenseCodes.Brands

        ''' <summary>Base link of the activation requests.</summary>
        Public Function GetLink() As String
            Return Global.My.Settings.ActivationServer
        End Function

        Public Function GetOffersLink() As String
            Return GetLink() & "offers"
        End Function

        ''' <summary>The offers shown when the server gives none: the program's own edition.</summary>
        Public Function BaseOffers() As String
            Return "Course ID|Product|Edition" & vbLf & "1|" & Global.My.Application.Info.Title & "|" & LicenseCodes.CurrentSoftwareEdition
        End Function

        Public Function GetSaleEmail() As String
            Return New App.Licensing.KeyLicenseProvider.LicenseSettings().SalesEmail
        End Function

    End Class

End Namespace
