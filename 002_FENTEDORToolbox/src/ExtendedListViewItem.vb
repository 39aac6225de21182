' Shows a file-system path as a list view row, with the name as text, the full path as the first
' sub-item and, for existing files only, a formatted size as the second. Each constructor stores
' the path in _Path and Tag. It then checks whether the path exists and whether it is a directory,
' and caches a DirectoryInfo or FileInfo. The cached FileInfo decides whether a size is shown and
' whether GetExtension returns anything. The helper functions catch every exception and return
' False or an empty string instead.
Imports System.IO

Public Class ExtendedListViewItem
    Inherits ListViewItem
    Private File As FileInfo
    Private Directory As DirectoryInfo
    ''' <summary>
    ''' Starts empty so Path is never Nothing for an item made with the parameterless constructor.
    ''' </summary>
    Private _Path As String = ""
    Public Sub New()

    End Sub
    Public Sub New(path As String)

        ' _Path must be set before ItemExists, IsDirectory and GetName run, because all of them
        ' read it through Path.
        _Path = path
        If ItemExists() Then
            If IsDirectory() Then
                Directory = New DirectoryInfo(path)
            Else
                File = New FileInfo(path)
            End If
        End If
        Tag = path

        Text = GetName()
        SubItems.Add(path)
        If File IsNot Nothing Then
            SubItems.Add(Converters.SizeToString(File.Length))

        Else
            ' Directories and paths that do not exist get a blank size cell, so every row still
            ' has two sub-items.
            SubItems.Add("")

        End If
    End Sub

    ''' <summary>
    ''' Takes the size from the caller instead of File.Length, but shows it only when the path
    ''' exists as a file.
    ''' </summary>
    Public Sub New(Path As String, Size As Long)

        Tag = Path
        _Path = Path
        If ItemExists() Then
            If IsDirectory() Then
                Directory = New DirectoryInfo(Path)
            Else
                File = New FileInfo(Path)
            End If
        End If
        Text = GetName()
        SubItems.Add(Path)
        If File IsNot Nothing Then
            SubItems.Add(Converters.SizeToString(Size))

        Else
            SubItems.Add("")

        End If
    End Sub

    Public ReadOnly Property Path As String
        Get
            Return _Path
        End Get
    End Property

    Public Function ItemExists() As Boolean
        Try
            If FileIO.FileSystem.FileExists(Path) Then Return True
            If FileIO.FileSystem.DirectoryExists(Path) Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Function GetName() As String
        Try
            ' A three-character path such as C:\ is returned whole as the name.
            If Path.Length = 3 Then
                Return Path
            Else
                Return FileIO.FileSystem.GetName(Path)

            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Public Function GetExtension() As String
        If File IsNot Nothing Then
            ' Lower-cased with its leading dot, so ".TXT" gives ".txt"; directories give "".
            Return File.Extension.ToLower
        End If
        Return ""
    End Function

    Public Function GetParentPath() As String
        Try
            Return FileIO.FileSystem.GetParentPath(Path)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function IsDirectory() As Boolean
        Try
            ' GetAttributes throws for a missing path, and the Catch turns that into False.
            Dim attr As FileAttributes = IO.File.GetAttributes(Path)
            If (attr.HasFlag(FileAttributes.Directory)) Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
