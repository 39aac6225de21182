' Stands in for the activation server of the program's licensing service, which can't be had. It
' answers every request with a refusal (BLOCKED, which the activation window reads as "this serial
' number can not be activated"), so no activation can succeed through it.
Imports System.Net

Namespace ActivationServer

    Public Class RefusingServer
        Implements IDisposable

        Public Const Refusal As String = "BLOCKED"

        Private ReadOnly _listener As New HttpListener()

        ''' <summary>Each request received: its path, a space, and the posted body.</summary>
        Public ReadOnly Property Requests As New Concurrent.ConcurrentQueue(Of String)

        ''' <summary>Listens at prefix, for example http://127.0.0.1:8765/ (the program's setting).</summary>
        Public Sub New(prefix As String)
            _listener.Prefixes.Add(prefix)
            _listener.Start()
            _listener.BeginGetContext(AddressOf OnRequest, Nothing)
        End Sub

        Private Sub OnRequest(result As IAsyncResult)
            Dim context As HttpListenerContext
            Try
                context = _listener.EndGetContext(result)
                _listener.BeginGetContext(AddressOf OnRequest, Nothing)
            Catch
                Return
            End Try

            Using reader As New IO.StreamReader(context.Request.InputStream)
                Requests.Enqueue(context.Request.Url.AbsolutePath & " " & WebUtility.UrlDecode(reader.ReadToEnd()))
            End Using
            Console.WriteLine("{0} {1}: {2}", Date.Now.ToString("T"), context.Request.Url.AbsolutePath, Refusal)

            Dim body As Byte() = Text.Encoding.UTF8.GetBytes(Refusal)
            context.Response.ContentLength64 = body.Length
            context.Response.OutputStream.Write(body, 0, body.Length)
            context.Response.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _listener.Close()
        End Sub

    End Class

    Module Program

        ''' <summary>Serves at the prefix given (default http://127.0.0.1:8765/) until the process is ended.</summary>
        Sub Main(args As String())
            Dim prefix As String = If(args.Length > 0, args(0), "http://127.0.0.1:8765/")
            Using server As New RefusingServer(prefix)
                Console.WriteLine("Activation server stand-in on {0}: refuses every request. Ctrl+C ends it.", prefix)
                Threading.Thread.Sleep(Threading.Timeout.Infinite)
            End Using
        End Sub

    End Module

End Namespace
