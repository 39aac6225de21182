''' <summary>
''' Represents a HotKey
''' </summary>
<Serializable()> _
Public Class HotKey
    ''' <summary>
    ''' Together these defaults mean "no hotkey": KeyCode None and no modifiers. The parameterless
    ''' constructor, SelectHotKey when the dialog is not confirmed, and the editor's remove button
    ''' all produce this value.
    ''' </summary>
    Private _KeyCode As Keys = System.Windows.Forms.Keys.None
    Private _Alt As Boolean = False
    Private _Shift As Boolean = False
    Private _Ctrl As Boolean = False
    Private _Win As Boolean = False

    ''' <summary>
    ''' HotKey Object constructor.
    ''' </summary>
    Public Sub New()
        'Keep empty
    End Sub

    ''' <summary>
    ''' The parameters come in the order Win, Shift, Ctrl, Alt, Key, which differs from the field
    ''' order and the ToString order, so positional callers must match it exactly.
    ''' </summary>
    Public Sub New(ByVal Win As Boolean, ByVal Shift As Boolean, ByVal Ctrl As Boolean, ByVal Alt As Boolean, ByVal Key As Keys)
        _Win = Win
        _Ctrl = Ctrl
        _Alt = Alt
        _Shift = Shift
        _KeyCode = Key
    End Sub


    ''' <summary>
    ''' The System.Windows.Forms.Keys code for this key.
    ''' </summary>
    Public Property KeyCode As Windows.Forms.Keys
        Get
            Return _KeyCode
        End Get
        Set(ByVal value As Windows.Forms.Keys)
            _KeyCode = value
        End Set
    End Property

    Public Property Alt As Boolean
        Get
            Return _Alt
        End Get
        Set(ByVal value As Boolean)
            _Alt = value
        End Set
    End Property


    Public Property Shift As Boolean
        Get
            Return _Shift
        End Get
        Set(ByVal value As Boolean)
            _Shift = value
        End Set
    End Property

    Public Property Ctrl As Boolean
        Get
            Return _Ctrl
        End Get
        Set(ByVal value As Boolean)
            _Ctrl = value
        End Set
    End Property

    Public Property Win As Boolean
        Get
            Return _Win
        End Get
        Set(ByVal value As Boolean)
            _Win = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the String value of this Hotkey
    ''' </summary>
    Overrides Function ToString() As String
        ' Builds the text from the set modifiers in the fixed order Win, Alt, Ctrl, Shift, then
        ' adds the key name and joins them with " + ". For example, Ctrl and Shift with Keys.A
        ' give "Ctrl + Shift + A", and the empty key gives "None".
        Try
            Dim hotKey As New List(Of String)
            With hotKey
                .Capacity = 0

                If Win Then hotKey.Add("Win")
                If Alt Then hotKey.Add("Alt")
                If Ctrl Then hotKey.Add("Ctrl")
                If Shift Then hotKey.Add("Shift")

                hotKey.Add(_KeyCode.ToString)

                Return Join(hotKey.ToArray, " + ")
            End With
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Check if this key has a modifier.
    ''' </summary>
    ''' <returns>Boolean</returns>
    Public Function HasModifier()
        ' The result is True when at least one of the four flags is set, and this check includes
        ' Win.
        Dim modifiers = New List(Of String)
        With modifiers
            .Capacity = 0
            If Win Then modifiers.Add("Win")
            If Alt Then modifiers.Add("Alt")
            If Ctrl Then modifiers.Add("Ctrl")
            If Shift Then modifiers.Add("Shift")

            If .Count > 0 Then
                Return True
            Else
                Return False
            End If
        End With
    End Function

    ''' <summary>
    ''' Unlike HasModifier, only Alt, Ctrl and Shift are counted. Win is left out, so a key with
    ''' only Win set gives 0.
    ''' </summary>
    Public Function NumberOfModifiers() As Integer
        Dim modifiers = New List(Of String)
        With modifiers
            .Capacity = 0
            If Alt Then modifiers.Add("Alt")
            If Ctrl Then modifiers.Add("Ctrl")
            If Shift Then modifiers.Add("Shift")
            Return .Count
        End With
    End Function

    ''' <summary>
    ''' Joins Alt, Ctrl and Shift with "+" and no spaces, for example "Alt+Shift". Win is not
    ''' included, and no modifiers give an empty string. The equality operators compare this string.
    ''' </summary>
    Public Function Modifiers() As String
        Dim modifierList = New List(Of String)
        With modifierList
            .Capacity = 0
            If Alt Then modifierList.Add("Alt")
            If Ctrl Then modifierList.Add("Ctrl")
            If Shift Then modifierList.Add("Shift")
            Return Join(.ToArray, "+")
        End With
    End Function

    ''' <summary>
    ''' Opens the frmSelectKeys form to select a Hotkey
    ''' </summary>
    ''' <param name="owner">Owner of the form</param>
    ''' <returns>HotKey object</returns>
    Shared Function SelectHotKey(ByVal owner As Windows.Forms.IWin32Window) As HotKey
        ' The form is disposed when the Using block ends, including on the early Return. If the
        ' dialog is not confirmed with OK, an empty HotKey is returned instead of Nothing.
        Using frm As New frmSelectKeys()
            If frm.ShowDialog(owner) = Windows.Forms.DialogResult.OK Then
                Return frm.Hotkey
            End If
        End Using

        Return New HotKey()
    End Function


    ''' <summary>
    ''' Used to edit a provided HotKey.
    ''' </summary>
    ''' <param name="owner">Owner of the form.</param>
    ''' <param name="key">Key you want selected.</param>
    ''' <returns>Newly selected HotKey object.</returns>
    Shared Function EditHotkey(ByVal owner As Windows.Forms.IWin32Window, ByVal key As HotKey) As HotKey
        ' The given key is handed to the form as its starting value. On any result other than OK,
        ' the same key object that came in is returned.
        Using frm As New frmSelectKeys()

            frm.Hotkey = key

            If frm.ShowDialog(owner) = Windows.Forms.DialogResult.OK Then
                Return frm.Hotkey
            End If
        End Using

        Return key
    End Function

    Overloads Shared Operator = (source As HotKey, target As HotKey) As Boolean

        ' A Nothing operand gives False, even when both operands are Nothing, so use Is Nothing to
        ' test a HotKey for null.
        If source Is Nothing OrElse target Is Nothing Then Return False

        ' Keys are equal when KeyCode and the Modifiers string both match. Because Modifiers
        ' ignores Win, Ctrl+A with Win and Ctrl+A without Win compare equal.
        If source.KeyCode = target.KeyCode AndAlso source.Modifiers = target.Modifiers Then
            Return True
        Else
            Return False

        End If

    End Operator


    Overloads Shared Operator <> (source As HotKey, target As HotKey) As Boolean

        ' Mirrors the = operator: a Nothing operand gives True, including two Nothing values, and
        ' otherwise the result is the negation of the KeyCode and Modifiers comparison.
        If source Is Nothing OrElse target Is Nothing Then Return True

        If source.KeyCode = target.KeyCode AndAlso source.Modifiers = target.Modifiers Then
            Return False
        Else
            Return True

        End If

    End Operator

End Class
