Namespace FENTEDOR.PDF.SplitMerge

    Public Module Program

        ''' <summary>Starts the program with its main window.</summary>
        <STAThread>
        Public Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            Dim main As New frmMain()
            ' The licence check runs before the main window; not licensed, the activation window
            ' opens, and unless it leaves a valid licence behind the program ends.
            If Not LicenseChecker.Check() Then
                Using activation As New frmActivate With {.LicenseControl = main.mstLicense}
                    activation.ShowDialog()
                End Using
                If Not LicenseChecker.Check() Then Return
            End If
            Application.Run(main)
        End Sub

    End Module

End Namespace
