' Collects the family name of every font installed on the system into a new collection, disposing
' the font enumeration once the names are copied.
Imports System.Collections.ObjectModel
Imports System.Drawing.Text

Public Module Fonts
    Public Function GetInstalledFonts() As Collection(Of String)
        Dim fontNames As New Collection(Of String)

        Using installedFontsCollection As New InstalledFontCollection()
            For Each family As FontFamily In installedFontsCollection.Families
                fontNames.Add(family.Name)
            Next
        End Using

        Return fontNames
    End Function
End Module
