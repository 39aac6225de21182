Namespace FENTEDOR.Toolbox

    ''' <summary>
    ''' Shared licensing state of the program: its edition, icon, brand and the codes of the activation server.
    ''' </summary>
    Public NotInheritable Class LicenseCodes

        Public Enum Brands
            TALDANEX
        End Enum

        Public Enum IconCollection
            Axialis
        End Enum

        Public Enum ActivationResults
            None
            Activated
        End Enum

        Public Shared Property CurrentSoftwareEdition As Integer

        ''' <summary>The one software icon, kept in 002's SharedObjects so both parts show the same.</summary>
        Public Shared Property SoftwareIcon As Icon
            Get
                Return SharedObjects.SoftwareIcon
            End Get
            Set(value As Icon)
                SharedObjects.SoftwareIcon = value
            End Set
        End Property

        Public Shared Property IsActivationWindowOpen As Boolean

        Public Shared Property Brand As New BrandInfo

        ' Paths under the brand's link and the server's reply codes.
        Public Const AddClientIDLink As String = "add_client_id"
        Public Const AddMultiLink As String = "add_multi"
        Public Const AddMultiLimitOver As String = "LIMIT_OVER"
        Public Const AddMultiLimitOver2 As String = "LIMIT_OVER_2"
        Public Const AddMultiSuccess_1 As String = "SUCCESS_1"

        Private Sub New()
        End Sub

    End Class

End Namespace
