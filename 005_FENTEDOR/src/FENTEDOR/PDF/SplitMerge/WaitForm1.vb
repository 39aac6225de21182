Namespace FENTEDOR.PDF.SplitMerge

    ''' <summary>The wait form SplashScreenManager1 shows while files are processed.</summary>
    Public Class WaitForm1
        Inherits Form

        ''' <summary>
        ''' Builds the window in code. It is a fixed 240×64 form with a label and a marquee bar, and
        ''' the marquee moves on its own, so nothing has to update the form while the work runs.
        ''' </summary>
        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedSingle
            ' With no control box the user cannot close the form; it goes away only when whoever
            ' showed it closes it.
            ControlBox = False
            ClientSize = New Size(240, 64)
            Text = Application.ProductName
            Controls.Add(New Label With {.Text = "Please wait...", .Bounds = New Rectangle(12, 8, 216, 20)})
            Controls.Add(New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Bounds = New Rectangle(12, 32, 216, 16)})
        End Sub
    End Class

End Namespace
