Imports System.ComponentModel
Imports FENTEDOR.PDF.SplitMerge

Namespace FENTEDOR.Toolbox

    ''' <summary>
    ''' The licence component of the main form: what the activation window shows of the program, and deactivation.
    ''' </summary>
    Public Class Licenser
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public Property Brand As LicenseCodes.Brands
            Get
                Return LicenseCodes.Brand.Brand
            End Get
            Set(value As LicenseCodes.Brands)
                LicenseCodes.Brand = New BrandInfo With {.Brand = value}
            End Set
        End Property
        Public Property CopyRightFrom As Integer
        Public Property CopyRightTo As Integer
        Public Property EndApp As Boolean
        Public Property ExecutableName As String
        Public Property Icon As Icon
        Public Property IconSource As LicenseCodes.IconCollection
        Public Property LicenseExtension As String
        Public Property MainForm As Form
        Public Property ShowActivate As Boolean
        Public Property SoftwareLogo As Image

        ''' <summary>True once LicenseChecker has reported the licence as valid.</summary>
        Public ReadOnly Property IsLicensed As Boolean

        ''' <summary>Handles LicenseChecker.OnCheckedOK.</summary>
        Public Sub Checked(sender As Object, e As EventArgs)
            _IsLicensed = True
        End Sub

        ''' <summary>
        ''' Asks, removes the stored licence and returns Abort, on which the caller ends the program;
        ''' Cancel when the user declines.
        ''' </summary>
        Public Function Deactivate() As DialogResult
            If MessageHelper.ShowMessage(MainForm, "Deactivate", "Remove the licence from this computer? The program will end.", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Return DialogResult.Cancel
            LicenseChecker.RemoveLicense()
            _IsLicensed = False
            Return DialogResult.Abort
        End Function

    End Class

End Namespace
