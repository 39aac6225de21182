' Stands in for the DevExpress WinForms PDF viewer (DevExpress.XtraPdfViewer, DevExpress.Pdf), which
' no registry serves: only the members the suite's files use, written from those callers. Documents
' are opened with PDFsharp, which asks for the password of an encrypted file through
' PasswordRequested. There is no renderer: the viewer and CreateBitmap draw a blank sheet with the
' page's proportions and its number.
Imports System.Runtime.InteropServices
Imports System.Security
Imports DevExpress.Pdf
Imports PdfSharp.Pdf.IO

Namespace DevExpress.Pdf

    Public Class PdfPasswordRequestedEventArgs
        Inherits EventArgs
        Public ReadOnly Property FileName As String
        Public ReadOnly Property PasswordRequestsCount As Integer
        Public Property Password As SecureString
        Public Sub New(fileName As String, passwordRequestsCount As Integer)
            Me.FileName = fileName
            Me.PasswordRequestsCount = passwordRequestsCount
        End Sub
    End Class

    Public Delegate Sub PdfPasswordRequestedEventHandler(sender As Object, e As PdfPasswordRequestedEventArgs)

End Namespace

Namespace DevExpress.Pdf.Native
    ' Imported by frmMain; nothing of it is used.
    Friend Module NativeNamespace
    End Module
End Namespace

Namespace DevExpress.XtraPdfViewer

    Public Class PdfViewer
        Inherits Control
        ''' <summary>Password requests per load before the viewer gives up, as a wrong answer is asked again.</summary>
        Private Const PasswordAttemptsLimit As Integer = 3
        Private mPageSizes As List(Of SizeF)
        Private mFileName As String
        Private mRequests As Integer
        Public Property MenuManager As Object
        Public Event PasswordRequested As PdfPasswordRequestedEventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.ControlDark
        End Sub

        Public ReadOnly Property IsDocumentOpened As Boolean
            Get
                Return mPageSizes IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property PageCount As Integer
            Get
                Return If(mPageSizes Is Nothing, 0, mPageSizes.Count)
            End Get
        End Property

        ''' <summary>
        ''' Opens a file. An encrypted one raises PasswordRequested until its password is given, no password
        ''' is given, or the attempts run out; a file that can't be opened leaves the viewer empty.
        ''' </summary>
        Public Sub LoadDocument(path As String)
            CloseDocument()
            mFileName = path
            mRequests = 0
            Try
                Using doc = PdfReader.Open(path, PdfDocumentOpenMode.Import, AddressOf ProvidePassword)
                    mPageSizes = doc.Pages.Cast(Of PdfSharp.Pdf.PdfPage)().Select(Function(p) New SizeF(CSng(p.Width.Point), CSng(p.Height.Point))).ToList()
                End Using
            Catch ex As Exception
                mPageSizes = Nothing
            End Try
            Invalidate()
        End Sub

        Private Sub ProvidePassword(args As PdfPasswordProviderArgs)
            mRequests += 1
            Dim e As New PdfPasswordRequestedEventArgs(mFileName, mRequests)
            If mRequests <= PasswordAttemptsLimit Then RaiseEvent PasswordRequested(Me, e)
            If e.Password Is Nothing Then
                args.Abort = True
                Return
            End If
            Dim p = Marshal.SecureStringToGlobalAllocUnicode(e.Password)
            Try
                args.Password = Marshal.PtrToStringUni(p)
            Finally
                Marshal.ZeroFreeGlobalAllocUnicode(p)
            End Try
        End Sub

        Public Sub CloseDocument()
            mPageSizes = Nothing
            Invalidate()
        End Sub

        ''' <summary>A stand-in picture of a page (numbered from 1) whose longer edge is largestEdgeLength pixels.</summary>
        Public Function CreateBitmap(pageNumber As Integer, largestEdgeLength As Integer) As Bitmap
            Dim s = mPageSizes(pageNumber - 1)
            Dim scale = largestEdgeLength / Math.Max(s.Width, s.Height)
            Dim bmp As New Bitmap(Math.Max(1, CInt(s.Width * scale)), Math.Max(1, CInt(s.Height * scale)))
            Using g = Graphics.FromImage(bmp)
                DrawSheet(g, New Rectangle(0, 0, bmp.Width - 1, bmp.Height - 1), pageNumber)
            End Using
            Return bmp
        End Function

        Private Sub DrawSheet(g As Graphics, r As Rectangle, pageNumber As Integer)
            g.FillRectangle(Brushes.White, r)
            g.DrawRectangle(Pens.Gray, r)
            Using f As New Font(FontFamily.GenericSansSerif, Math.Max(6, r.Height \ 12), GraphicsUnit.Pixel),
                  sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(pageNumber.ToString(), f, Brushes.Gray, r, sf)
            End Using
        End Sub

        ''' <summary>Shows the first page as a sheet fitted into the control.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If mPageSizes Is Nothing OrElse mPageSizes.Count = 0 Then Return
            Dim s = mPageSizes(0)
            Dim scale = Math.Min((Width - 20) / s.Width, (Height - 20) / s.Height)
            If scale <= 0 Then Return
            Dim w = CInt(s.Width * scale), h = CInt(s.Height * scale)
            DrawSheet(e.Graphics, New Rectangle((Width - w) \ 2, (Height - h) \ 2, w, h), 1)
        End Sub
    End Class

End Namespace
