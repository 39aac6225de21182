Namespace FENTEDOR.PDF.SplitMerge

    ''' <summary>Asks for a folder.</summary>
    Public Class OpenFolderDialog
        Implements IDisposable
        ''' <summary>
        ''' The wrapped FolderBrowserDialog holds all state; SelectedPath reads and writes it
        ''' directly, so a path set before ShowDialog is the starting folder, and the path chosen on
        ''' OK replaces it.
        ''' </summary>
        Private ReadOnly mDialog As New FolderBrowserDialog

        Public Property SelectedPath As String
            Get
                Return mDialog.SelectedPath
            End Get
            Set(value As String)
                mDialog.SelectedPath = value
            End Set
        End Property

        Public Function ShowDialog(owner As IWin32Window) As DialogResult
            Return mDialog.ShowDialog(owner)
        End Function

        ''' <summary>
        ''' Releases the wrapped dialog, so read SelectedPath before disposing, for example inside a
        ''' Using block.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            mDialog.Dispose()
        End Sub
    End Class

End Namespace
