' Captures screen images in two ways: BitBlt copies from a window's device context obtained
' through user32, and Graphics.CopyFromScreen copies the screen directly. The BitBlt path borrows
' two device contexts, the bitmap's through GetHdc and the window's through GetWindowDC. It must
' hand both back before the Graphics is disposed. Both public captures size their bitmap to the
' primary screen bounds.
Imports System.Runtime.InteropServices

Public Class ScreenShot

    ''' <summary>
    ''' Win32 raster operation code for a straight copy of source pixels to the destination.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    <DllImport("user32.dll", SetLastError:=True)>
    Public Shared Function FindWindow(lpClassName As String, lpWindowName As String) As IntPtr
    End Function

    <DllImport("user32.dll", SetLastError:=True)>
    Private Shared Function FindWindowEx(ByVal hwndParent As IntPtr, ByVal hwndChildAfter As IntPtr, ByVal lpszClass As String, ByVal lpszWindow As String) As IntPtr
    End Function

    <DllImport("user32.dll")>
    Private Shared Function GetDC(ByVal hWnd As IntPtr) As IntPtr
    End Function

    <DllImport("user32.dll")>
    Public Shared Function GetDesktopWindow() As IntPtr
    End Function

    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function GetWindowDC(ByVal windowHandle As IntPtr) As IntPtr
    End Function

    <DllImport("gdi32.dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr,
                                   ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    End Function

    <DllImport("user32.dll")>
    Private Shared Function ReleaseDC(ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As Integer
    End Function

    ''' <summary>
    ''' Get Screenshot
    ''' </summary>
    Private Shared Function GetScreenshot(windowHandle As IntPtr, location As Point, size As Size) As Image
        Dim newImage As Image = New Bitmap(size.Width, size.Height)
        Dim graphicsObject As Graphics = Graphics.FromImage(newImage)
        ' GetHdc locks the Graphics, so ReleaseHdc must run before it is disposed or used again.
        ' ReleaseDC returns the window DC taken from GetWindowDC.
        Dim imageDeviceContext As IntPtr = graphicsObject.GetHdc()
        Dim windowDeviceContext As IntPtr = GetWindowDC(windowHandle)
        ' location is the source offset inside the window DC; the copy lands at 0,0 in the new
        ' bitmap and covers size.
        BitBlt(imageDeviceContext, 0, 0, size.Width, size.Height, windowDeviceContext, location.X, location.Y, SRCCOPY)
        ReleaseDC(windowHandle, windowDeviceContext)
        graphicsObject.ReleaseHdc(imageDeviceContext)
        graphicsObject.Dispose()

        Return newImage
    End Function

    ''' <summary>
    ''' Get empty screenshot
    ''' </summary>
    Public Shared Function EmptyDesktopImage() As Image
        ' Targets the window with class Progman and title Program Manager, the Windows desktop
        ' shell window, and copies its window DC at primary screen size.
        Dim desktopHandle As IntPtr = FindWindow("Progman", "Program Manager")
        Return GetScreenshot(desktopHandle, New Point(0, 0), Screen.PrimaryScreen.Bounds.Size)
    End Function

    ''' <summary>
    ''' Full screen image
    ''' </summary>
    Public Shared Function FullScreenImage() As Image

        Dim bmpScreen As New Bitmap(Screen.PrimaryScreen.Bounds.Width, Screen.PrimaryScreen.Bounds.Height)
        Dim graphicObj As Graphics = Graphics.FromImage(bmpScreen)
        ' Copies a region the size of the primary screen, starting at screen point 0,0, into the
        ' bitmap's top-left corner.
        graphicObj.CopyFromScreen(New Point(0, 0), New Point(0, 0), bmpScreen.Size)
        graphicObj.Dispose()

        Return bmpScreen
    End Function
End Class
