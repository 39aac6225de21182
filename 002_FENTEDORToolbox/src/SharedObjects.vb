Imports System.Globalization

''' <summary>
''' What the library's dialogs share with the program that uses them: the program's icon and the
''' reading direction of the user's language.
''' </summary>
Public NotInheritable Class SharedObjects

    ''' <summary>
    ''' The program's icon, shown by the library's dialogs. The program sets it once at start.
    ''' </summary>
    Public Shared Property SoftwareIcon As Icon

    ''' <summary>
    ''' Lays a form out right to left when the user interface language is written that way.
    ''' </summary>
    Public Shared Sub CheckFormDirection(form As Form)
        If CultureInfo.CurrentUICulture.TextInfo.IsRightToLeft Then
            form.RightToLeft = RightToLeft.Yes
            form.RightToLeftLayout = True
        End If
    End Sub

End Class
