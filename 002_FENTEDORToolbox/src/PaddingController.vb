''' <summary>
''' Edits a WinForms Padding through four per-side controls and keeps the result in ObjectPadding.
''' When any control's text changes, its handler rebuilds the whole Padding from all four controls
''' and raises EditValueChanged so the host can read ObjectPadding. SetPadding goes the other way,
''' loading an existing Padding into the controls.
''' </summary>
Public Class PaddingController
    Public Event EditValueChanged(sender As Object, e As EventArgs)
    Private _ObjectPadding As New System.Windows.Forms.Padding(0)
    Public Property ObjectPadding As Windows.Forms.Padding
        Get
            Return _ObjectPadding
        End Get
        Set(value As Windows.Forms.Padding)
            _ObjectPadding = value
        End Set
    End Property

    Private Sub txtRight_EditValueChanged(sender As Object, e As EventArgs) Handles txtRight.TextChanged

        ' Val reads the leading number of the right box's text, so "12px" gives 12 and an empty
        ' box gives 0.
        ObjectPadding = New System.Windows.Forms.Padding(txtLeft.Value, txtTop.Value, Val(txtRight.Text), txtBotton.Value)
        RaiseEvent EditValueChanged(Me, New EventArgs)
    End Sub

    Private Sub txtTop_EditValueChanged(sender As Object, e As EventArgs) Handles txtTop.TextChanged

        ObjectPadding = New System.Windows.Forms.Padding(txtLeft.Value, Val(txtTop.Value), txtRight.Value, txtBotton.Value)

        RaiseEvent EditValueChanged(Me, New EventArgs)
    End Sub

    Private Sub txtLeft_EditValueChanged(sender As Object, e As EventArgs) Handles txtLeft.TextChanged

        ObjectPadding = New System.Windows.Forms.Padding(Val(txtLeft.Value), txtTop.Value, txtRight.Value, txtBotton.Value)

        RaiseEvent EditValueChanged(Me, New EventArgs)
    End Sub

    Private Sub txtBotton_EditValueChanged(sender As Object, e As EventArgs) Handles txtBotton.TextChanged

        ObjectPadding = New System.Windows.Forms.Padding(txtLeft.Value, txtTop.Value, txtRight.Value, Val(txtBotton.Value))

        RaiseEvent EditValueChanged(Me, New EventArgs)
    End Sub

    Public Sub SetPadding(pad As Padding)
        ' The stored padding is set directly before each side is pushed into its control, so the
        ' editors show the same values.
        ObjectPadding = pad
        txtBotton.Value = pad.Bottom
        txtLeft.Value = pad.Left
        txtRight.Value = pad.Right
        txtTop.Value = pad.Top
    End Sub

End Class
