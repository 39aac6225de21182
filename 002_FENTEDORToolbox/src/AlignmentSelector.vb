' Nine click handlers each store one of the nine ContentAlignment values (Top, Middle or Bottom by
' Left, Center or Right) and mark the choice as modified. Each then raises OK, so a listener can
' read Alignment and Modified.
Imports System.Linq.Expressions
Public Class AlignmentSelector


    ''' <summary>
    ''' Raised only from the button handlers, never by the property setters, so setting Alignment in
    ''' code does not fire it.
    ''' </summary>
    Public Event OK(sender As Object, e As EventArgs)

    ''' <summary>
    ''' Starts at MiddleCenter, so reading Alignment before any click returns that value.
    ''' </summary>
    Dim _Alignment As ContentAlignment = ContentAlignment.MiddleCenter
    ''' <summary>
    ''' Only the click handlers set this to True; nothing here clears it, so a caller reusing the
    ''' selector must reset it through Modified.
    ''' </summary>
    Dim _Modified As Boolean = False

    ''' <summary>
    ''' Setting Alignment from outside leaves Modified unchanged, so a value loaded before display
    ''' still reads as unmodified.
    ''' </summary>
    Public Property Alignment As ContentAlignment
        Get
            Return _Alignment
        End Get
        Set(value As ContentAlignment)
            _Alignment = value
        End Set
    End Property

    Public Property Modified As Boolean
        Get
            Return _Modified
        End Get
        Set(value As Boolean)
            _Modified = value
        End Set
    End Property

    ''' <summary>
    ''' Alignment and Modified are updated before OK is raised, so OK handlers already see the new
    ''' values; the sender passed on is the clicked button, not this control.
    ''' </summary>
    Private Sub btnTL_Click(sender As Object, e As EventArgs) Handles btnTL.Click
        _Alignment = ContentAlignment.TopLeft
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnTC_Click(sender As Object, e As EventArgs) Handles btnTC.Click
        _Alignment = ContentAlignment.TopCenter
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnTR_Click(sender As Object, e As EventArgs) Handles btnTR.Click
        _Alignment = ContentAlignment.TopRight
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnML_Click(sender As Object, e As EventArgs) Handles btnML.Click
        _Alignment = ContentAlignment.MiddleLeft
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnMC_Click(sender As Object, e As EventArgs) Handles btnMC.Click
        _Alignment = ContentAlignment.MiddleCenter
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnMR_Click(sender As Object, e As EventArgs) Handles btnMR.Click
        _Alignment = ContentAlignment.MiddleRight
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnBL_Click(sender As Object, e As EventArgs) Handles btnBL.Click
        _Alignment = ContentAlignment.BottomLeft
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnBC_Click(sender As Object, e As EventArgs) Handles btnBC.Click
        _Alignment = ContentAlignment.BottomCenter
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub btnBR_Click(sender As Object, e As EventArgs) Handles btnBR.Click
        _Alignment = ContentAlignment.BottomRight
        _Modified = True
        RaiseEvent OK(sender, e)
    End Sub

End Class
