Namespace FENTEDOR.PDF.SplitMerge

    Public Class MessageHelper

        ''' <summary>Shows the suite's message dialog over owner and returns the button chosen.</summary>
        Public Shared Function ShowMessage(owner As IWin32Window, title As String, text As String, buttons As MessageBoxButtons) As DialogResult
            Return FENTEDOR.Toolbox.MessageBox.Show(owner, title, text, buttons)
        End Function

        ''' <summary>
        ''' Posts key and data to the activation server's url and returns its reply; "" when the
        ''' request fails.
        ''' </summary>
        Public Shared Async Function PHP_Async(url As String, key As String, data As String) As Task(Of String)
            Try
                Using client As New Net.WebClient()
                    client.Encoding = Text.Encoding.UTF8
                    client.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                    Return Await client.UploadStringTaskAsync(url, "key=" & Uri.EscapeDataString(key) & "&data=" & Uri.EscapeDataString(data))
                End Using
            Catch
                Return ""
            End Try
        End Function

    End Class

End Namespace
