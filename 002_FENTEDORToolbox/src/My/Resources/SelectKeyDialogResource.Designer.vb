Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class SelectKeyDialogResource

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FENTEDOR.Toolbox.SelectKeyDialogResource", GetType(SelectKeyDialogResource).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property BtnCancel() As String
            Get
                Return ResourceManager.GetString("BtnCancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BtnOK() As String
            Get
                Return ResourceManager.GetString("BtnOK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LblKeys() As String
            Get
                Return ResourceManager.GetString("LblKeys", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LblModifiers() As String
            Get
                Return ResourceManager.GetString("LblModifiers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LblSelectKey() As String
            Get
                Return ResourceManager.GetString("LblSelectKey", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MsgNoKeyMessage() As String
            Get
                Return ResourceManager.GetString("MsgNoKeyMessage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MsgNoModifierMsg() As String
            Get
                Return ResourceManager.GetString("MsgNoModifierMsg", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MsgOnlyShiftMessage() As String
            Get
                Return ResourceManager.GetString("MsgOnlyShiftMessage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MsgOnlyShiftTitle() As String
            Get
                Return ResourceManager.GetString("MsgOnlyShiftTitle", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
