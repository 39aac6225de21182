' Lets the user pick a FontStyle with four check boxes and a Regular button, keeping the choice in
' the FontStyle property. Ticking a box rebuilds the property from every checked box and raises
' StyleChanged. The Regular button clears the boxes, resets the style to Regular and raises OK.
' Setting the property does not update the boxes, so callers call SetFontStyle afterwards to show
' the value.
Imports System.Drawing

Public Class FontStyleSelector

    ''' <summary>
    ''' Starts as Regular, so a new selector reports no flags until a box is ticked or the property
    ''' is set.
    ''' </summary>
    Private _FontStyle As FontStyle = FontStyle.Regular
    Public Property FontStyle() As FontStyle
        Get
            Return _FontStyle
        End Get
        Set(ByVal value As FontStyle)
            _FontStyle = value
        End Set
    End Property

    Public Event OK(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Public Event StyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Private Sub btnRegular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegular.Click
        ' Clearing the boxes here raises no StyleChanged, because the button holds focus and the
        ' handler skips unfocused changes.
        chkBold.Checked = False
        chkItalic.Checked = False
        chkStrikeout.Checked = False
        chkUnderline.Checked = False
        FontStyle = FontStyle.Regular
        RaiseEvent OK(sender, e)
    End Sub

    Private Sub chkItalic_CheckedChanged(sender As Object, e As EventArgs) Handles chkItalic.CheckedChanged, chkUnderline.CheckedChanged, chkBold.CheckedChanged, chkStrikeout.CheckedChanged
        ' The focus test makes the handler ignore changes made in code, such as those from
        ' SetFontStyle or btnRegular, so only user clicks raise StyleChanged.
        If (chkBold.Focused OrElse chkItalic.Focused Or chkStrikeout.Focused OrElse chkUnderline.Focused) Then
            Dim fontStyles As New List(Of FontStyle)(0)

            If chkBold.Checked Then
                fontStyles.Add(FontStyle.Bold)
            End If
            If chkItalic.Checked Then
                fontStyles.Add(FontStyle.Italic)
            End If
            If chkUnderline.Checked Then
                fontStyles.Add(FontStyle.Underline)
            End If
            If chkStrikeout.Checked Then
                fontStyles.Add(FontStyle.Strikeout)
            End If

            If fontStyles.Count > 0 Then
                If fontStyles.Count = 1 Then
                    FontStyle = fontStyles(0)
                    RaiseEvent StyleChanged(sender, e)
                Else
                    ' Flags are ORed together, so with Bold and Underline checked the result is
                    ' Bold Or Underline.
                    Dim defaultStyle As FontStyle = fontStyles(0)

                    For i = 1 To fontStyles.Count - 1
                        defaultStyle = defaultStyle Or fontStyles(i)
                    Next
                    FontStyle = defaultStyle
                    RaiseEvent StyleChanged(sender, e)
                End If
            Else
                ' With no box checked, the style falls back to Regular.
                FontStyle = FontStyle.Regular
                RaiseEvent StyleChanged(sender, e)
            End If
        Else

        End If
    End Sub

    ''' <summary>
    ''' Copies each flag of the property onto its box, since the property setter alone leaves the
    ''' boxes unchanged.
    ''' </summary>
    Public Sub SetFontStyle()
        chkBold.Checked = Me.FontStyle.HasFlag(FontStyle.Bold)
        chkItalic.Checked = Me.FontStyle.HasFlag(FontStyle.Italic)
        chkUnderline.Checked = Me.FontStyle.HasFlag(FontStyle.Underline)
        chkStrikeout.Checked = Me.FontStyle.HasFlag(FontStyle.Strikeout)
    End Sub
End Class
