Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design
<ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.ToolStrip Or ToolStripItemDesignerAvailability.StatusStrip)>
<DefaultEvent("ValueChanged")>
Public Class ToolStripTrackBar

    Inherits ToolStripControlHost

    ''' <summary>
    ''' Assigned once in the constructor from the hosted control.
    ''' </summary>
    Friend WithEvents _Object As TrackBar

    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Constructor
    ''' </summary>

    Public Sub New()

        MyBase.New(New TrackBar())

        _Object = CType(Control, TrackBar)
        BackColor = Color.FromKnownColor(KnownColor.Control)
        ' With AutoSize off, the item keeps the 100 x 26 size set next.
        AutoSize = False

        Size = New Size(100, 26)

    End Sub

    Dim _Value As Integer = 0
    ''' <summary>
    ''' Get or set the Value
    ''' </summary>

    Public Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            ' Clamps into MinValue..MaxValue first; with a range of 0 to 10, setting 15 stores 10
            ' and setting -3 stores 0.
            value = Math.Min(Math.Max(value, MinValue), MaxValue)
            _Value = value
            If _Object IsNot Nothing Then
                ' Only a value that differs from the slider is written; its handler reports it.
                If _Object.Value <> _Value Then
                    _Object.Value = _Value
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get or set the MinValue
    ''' </summary>

    Public Property MinValue() As Integer
        Get
            ' The range is not cached here; it is read from and written to the TrackBar itself.
            Return _Object.Minimum
        End Get
        Set(ByVal value As Integer)
            _Object.Minimum = value
        End Set
    End Property

    ''' <summary>
    ''' Get or set the MaxValue
    ''' </summary>

    Public Property MaxValue() As Integer
        Get
            Return _Object.Maximum
        End Get
        Set(ByVal value As Integer)
            _Object.Maximum = value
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
        ' Keeps the cached value in step when the user drags the slider.
        _Value = _Object.Value
        RaiseEvent ValueChanged(sender, e)
    End Sub

End Class
