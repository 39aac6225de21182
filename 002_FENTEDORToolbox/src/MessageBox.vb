''' <summary>
''' Shows a custom modal message dialog through shared Show overloads, each building a frmMessage,
''' filling its Title, Message and Buttons, and showing it, optionally over an owner window.
''' Overloads without a title fall back to Application.ProductName. The Sub overloads always use the
''' OK button set and return nothing. A Using block disposes each form after the dialog closes.
''' Exceptions go to the debug output instead of reaching the caller, and the DialogResult overloads
''' then report Cancel.
''' </summary>
Public Class MessageBox

#Region "Overloads"

#Region "OK"

    Public Overloads Shared Sub Show(Message As String)
        Try
            ' The properties are set in the initializer before ShowDialog, because frmMessage
            ' reads them in its Load handler when the dialog opens.
            Dim frm = New frmMessage() With {.Title = Application.ProductName, .Message = Message, .Buttons = MessageBoxButtons.OK}
            Using frm
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            ' A failure to build or show the form is swallowed here, so the caller cannot tell
            ' that the message never appeared.
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

    Public Overloads Shared Sub Show(owner As IWin32Window, Message As String)
        Try
            Dim frm = New frmMessage() With {.Title = Application.ProductName, .Message = Message, .Buttons = MessageBoxButtons.OK}
            Using frm
                ' ShowDialog(owner) makes the dialog modal to the given window rather than to the
                ' application's active window.
                frm.ShowDialog(owner)
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

    Public Overloads Shared Sub Show(Title As String, Message As String)
        Try
            Dim frm = New frmMessage() With {.Title = Title, .Message = Message, .Buttons = MessageBoxButtons.OK}
            Using frm
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

    Public Overloads Shared Sub Show(owner As IWin32Window, Title As String, Message As String)
        Try
            Dim frm = New frmMessage() With {.Title = Title, .Message = Message, .Buttons = MessageBoxButtons.OK}
            Using frm
                frm.ShowDialog(owner)
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try
    End Sub

#End Region

#Region "Buttons"

    Public Overloads Shared Function Show(Message As String, Buttons As MessageBoxButtons) As DialogResult
        Try
            Dim frm = New frmMessage() With {.Title = Application.ProductName, .Message = Message, .Buttons = Buttons}
            Using frm
                ' Returning inside Using still disposes the form, but only after ShowDialog has
                ' handed back the DialogResult of the clicked button.
                Return frm.ShowDialog()
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
            ' Cancel is the fallback on failure, so a YesNo caller that checks only for Yes will
            ' treat an error as a No.
            Return DialogResult.Cancel
        End Try
    End Function

    Public Overloads Shared Function Show(Owner As IWin32Window, Message As String, Buttons As MessageBoxButtons) As DialogResult
        Try
            Dim frm = New frmMessage() With {.Title = Application.ProductName, .Message = Message, .Buttons = Buttons}
            Using frm
                Return frm.ShowDialog(Owner)
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
            Return DialogResult.Cancel
        End Try
    End Function

    Public Overloads Shared Function Show(Title As String, Message As String, Buttons As MessageBoxButtons) As DialogResult
        Try
            Dim frm = New frmMessage() With {.Title = Title, .Message = Message, .Buttons = Buttons}
            Using frm
                Return frm.ShowDialog()
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
            Return DialogResult.Cancel
        End Try
    End Function

    Public Overloads Shared Function Show(Owner As IWin32Window, Title As String, Message As String, Buttons As MessageBoxButtons) As DialogResult
        Try
            Dim frm = New frmMessage() With {.Title = Title, .Message = Message, .Buttons = Buttons}
            Using frm
                ' Same flow as the other overloads: the explicit title and owner are used, and the
                ' form is disposed after the result is read.
                Return frm.ShowDialog(Owner)
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
            Return DialogResult.Cancel
        End Try
    End Function

#End Region

#End Region

End Class
