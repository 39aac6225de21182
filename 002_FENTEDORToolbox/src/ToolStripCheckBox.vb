' Hosts a CheckBox as an item on a tool strip or status strip, and keeps its state in _Checked.
' Setting Checked writes to the box only when the value differs. The box's CheckedChanged handler
' then copies the state back and raises CheckChanged, so the same event reports changes made in
' code and by the user.
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design

<ToolStripItemDesignerAvailability(ToolStripItemDesignerAvailability.ToolStrip Or ToolStripItemDesignerAvailability.StatusStrip)>
Public Class ToolStripCheckBox
    Inherits ToolStripControlHost

    Friend WithEvents _Object As CheckBox

    Public Event CheckChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()

        MyBase.New(New CheckBox())

        _Object = CType(Control, CheckBox)

        ' AutoSize is turned off so the fixed 100 by 26 size set next holds.
        AutoSize = False

        Size = New Size(100, 26)

    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        ' Copies the item's text to the hosted box, whose caption is what the strip shows.
        _Object.Text = Text
    End Sub

    Dim _Checked As Boolean = False
    ''' <summary>
    ''' Get or set the Value
    ''' </summary>
    Public Property Checked() As Boolean
        Get
            Return _Checked
        End Get
        Set(ByVal value As Boolean)
            _Checked = value
            If _Object IsNot Nothing Then
                ' Only a real change is pushed to the box, whose handler reports it.
                If _Object.Checked <> _Checked Then
                    _Object.Checked = _Checked
                End If
            End If
        End Set
    End Property

    Private Sub _Object_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _Object.CheckedChanged
        ' Keeps _Checked in step when the user clicks the box directly.
        _Checked = _Object.Checked
        RaiseEvent CheckChanged(sender, e)
    End Sub
End Class
