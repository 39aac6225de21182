Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>Base link of the activation server (the stand-in in stubs/ActivationServer listens there).</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8765/")>
        Public Property ActivationServer() As String
            Get
                Return CType(Me("ActivationServer"), String)
            End Get
            Set(value As String)
                Me("ActivationServer") = value
            End Set
        End Property

    End Class

End Namespace
