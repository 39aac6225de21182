Namespace My

    ' The program starts with frmMain as its main form and ends when it closes.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ServerInstaller.frmMain
        End Sub

    End Class

End Namespace
