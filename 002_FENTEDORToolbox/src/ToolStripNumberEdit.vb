Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design
<ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.ToolStrip Or ToolStripItemDesignerAvailability.StatusStrip)>
<DefaultEvent("ValueChanged")>
Public Class ToolStripNumberEdit
    Inherits ToolStripControlHost

    ''' <summary>
    ''' Get the events of the internal NumericUpDown control
    ''' </summary>

    Friend WithEvents _Object As NumericUpDown

    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event LostEditorFocus(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Constructor
    ''' </summary>

    Public Sub New()

        MyBase.New(New NumericUpDown())

        _Object = CType(Control, NumericUpDown)

        AutoSize = False

        Size = New Size(100, 26)

    End Sub

    ''' <summary>
    ''' Cached copy of the editor value, held as Double while the control itself works in Decimal.
    ''' </summary>
    Dim _Value As Double = 0.0
    ''' <summary>
    ''' Get or set the MaxValue
    ''' </summary>

    Public Property MaxValue() As Double
        Get
            Return _Object.Maximum
        End Get
        Set(ByVal value As Double)
            ' CDec throws OverflowException for a Double beyond the Decimal range.
            _Object.Maximum = CDec(value)
        End Set
    End Property

    ''' <summary>
    ''' Get or set the MinValue
    ''' </summary>

    Public Property MinValue() As Double
        Get
            Return _Object.Minimum
        End Get
        Set(ByVal value As Double)
            _Object.Minimum = CDec(value)
        End Set
    End Property
    Public Property Value() As Double
        Get
            Return _Value
        End Get
        Set(ByVal value As Double)
            ' No clamping happens here. NumericUpDown throws ArgumentOutOfRangeException if the
            ' value lies outside MinValue..MaxValue.
            _Value = value
            If _Object IsNot Nothing Then
                ' Only a value that differs from the editor is written; its handler reports it.
                If _Object.Value <> _Value Then
                    _Object.Value = CDec(_Value)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns true if the edit control has focus
    ''' </summary>

    Public ReadOnly Property IsEditorActive() As Boolean
        Get
            Return _Object.Focused
        End Get
    End Property

    Private Sub _Object_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Object.ValueChanged
        _Value = _Object.Value
        RaiseEvent ValueChanged(sender, e)
    End Sub
    Private Sub _Object_Leave(sender As Object, e As EventArgs) Handles _Object.Leave
        ' Refreshes the cache before LostEditorFocus, so handlers read the control's current
        ' number through Value.
        _Value = CType(_Object.Value, Double)
        RaiseEvent LostEditorFocus(sender, e)
    End Sub

    Private Sub _Object_GotFocus(sender As Object, e As EventArgs) Handles _Object.GotFocus
        Try
            ' Selecting all text on focus lets typing replace the whole number. Any failure is
            ' only written to debug output.
            _Object.[Select](0, _Object.Text.Length)
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

End Class
