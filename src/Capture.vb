' Captures the foreground window or the whole desktop as a managed Image by copying pixels through
' GDI. CaptureScreen picks a window handle and passes it to CaptureWindow. CaptureWindow sizes a
' bitmap from the window's screen rectangle, copies the window's device context into it, and
' converts it with Image.FromHbitmap. The nested GDI32 and User32 classes hold the native
' declarations that both capture routines use. Each DC and bitmap the routines create or obtain is
' released before the image is returned.
Imports System.Runtime.InteropServices

Friend Module Capture

    ''' <summary>
    ''' Region and any unknown value return Nothing, so callers must check for a null image; the
    ''' default captures the desktop window.
    ''' </summary>
    Friend Function CaptureScreen(Optional ByVal What As enCapture = enCapture.FullScreen) As System.Drawing.Image
        Select Case What
            Case enCapture.ActiveWindow
                Return CaptureWindow(User32.GetForegroundWindow)
            Case enCapture.FullScreen
                Return CaptureWindow(User32.GetDesktopWindow)
            Case enCapture.Region
                Return Nothing
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Copies only capRect from the window's device context, whose origin is the window's top-left
    ''' corner, so X and Y are window-relative; a 200x100 rectangle at (10,20) yields a 200x100
    ''' image.
    ''' </summary>
    Private Function CaptureRectArea(ByVal handle As IntPtr, ByVal capRect As Rectangle) As System.Drawing.Image
        Dim hBMP As IntPtr
        Dim hDestDC As IntPtr
        Dim hSrcDC As IntPtr = User32.GetWindowDC(handle)
        hDestDC = GDI32.CreateCompatibleDC(hSrcDC)
        hBMP = GDI32.CreateCompatibleBitmap(hSrcDC, capRect.Width, capRect.Height)
        Dim hBMPOld As IntPtr = GDI32.SelectObject(hDestDC, hBMP)
        GDI32.BitBlt(hDestDC, 0, 0, capRect.Width, capRect.Height, hSrcDC, capRect.X, capRect.Y, GDI32.SRCCOPY)
        ' The original bitmap is restored before the DC is deleted, so hBMP is no longer selected
        ' into any DC when it is converted and freed.
        GDI32.SelectObject(hDestDC, hBMPOld)
        GDI32.DeleteDC(hDestDC)
        User32.ReleaseDC(handle, hSrcDC)
        ' Create Bitmap
        Dim img As Image = Image.FromHbitmap(hBMP)
        GDI32.DeleteObject(hBMP)
        Return img
    End Function

    ''' <summary>
    ''' Captures the whole window, including its frame, because GetWindowDC and GetWindowRect both
    ''' cover the non-client area.
    ''' </summary>
    Private Function CaptureWindow(ByVal handle As IntPtr) As System.Drawing.Image
        Dim hBMP As IntPtr
        Dim hDestDC As IntPtr
        Dim hSrcDC As IntPtr = User32.GetWindowDC(handle)
        Dim w, h As Integer
        Dim hBMPOld As IntPtr
        Dim wndRect As New User32.RECT
        Dim img As Image
        User32.GetWindowRect(handle, wndRect)
        ' Size comes from screen coordinates: left 100 and right 900 give w = 800. The position
        ' itself is not used, because BitBlt reads from the window DC's own origin.
        w = (wndRect.right - wndRect.left)
        h = (wndRect.bottom - wndRect.top)
        hDestDC = GDI32.CreateCompatibleDC(hSrcDC)
        hBMP = GDI32.CreateCompatibleBitmap(hSrcDC, w, h)
        hBMPOld = GDI32.SelectObject(hDestDC, hBMP)
        GDI32.BitBlt(hDestDC, 0, 0, w, h, hSrcDC, 0, 0, GDI32.SRCCOPY)
        GDI32.SelectObject(hDestDC, hBMPOld)
        GDI32.DeleteDC(hDestDC)
        User32.ReleaseDC(handle, hSrcDC)
        ' The GDI bitmap is deleted only after Image.FromHbitmap has built the managed image from
        ' it.
        img = Image.FromHbitmap(hBMP)
        GDI32.DeleteObject(hBMP)
        Return img
    End Function

    Private Class GDI32
        Friend Declare Function BitBlt Lib "gdi32.dll" (ByVal hObject As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hObjectSource As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
        Friend Declare Function CreateCompatibleBitmap Lib "gdi32.dll" (ByVal hDC As IntPtr, ByVal nWidth As Integer, ByVal nHeight As Integer) As IntPtr
        Friend Declare Function CreateCompatibleDC Lib "gdi32.dll" (ByVal hDC As IntPtr) As IntPtr
        Friend Declare Function DeleteDC Lib "gdi32.dll" (ByVal hDC As IntPtr) As Boolean
        Friend Declare Function DeleteObject Lib "gdi32.dll" (ByVal hObject As IntPtr) As Boolean
        Friend Declare Function SelectObject Lib "gdi32.dll" (ByVal hDC As IntPtr, ByVal hObject As IntPtr) As IntPtr
        ''' <summary>
        ''' Raster operation passed to both BitBlt calls.
        ''' </summary>
        Friend Shared SRCCOPY As Integer = &HCC0020
    End Class

    Private Class User32
        ''' <summary>
        ''' Field order must stay left, top, right, bottom, because GetWindowRect fills this
        ''' structure by reference in that layout.
        ''' </summary>
        Structure RECT
            Friend left As Integer
            Friend top As Integer
            Friend right As Integer
            Friend bottom As Integer
        End Structure
        Friend Declare Function GetDesktopWindow Lib "user32.dll" () As IntPtr
        Friend Declare Function GetForegroundWindow Lib "user32.dll" () As IntPtr
        Friend Declare Function GetWindowDC Lib "user32.dll" (ByVal hWnd As IntPtr) As IntPtr
        Friend Declare Function ReleaseDC Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal hDC As IntPtr) As IntPtr
        Friend Declare Function GetWindowRect Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As IntPtr
        Friend Declare Function GetClientRect Lib "user32.dll" (ByVal hWnd As IntPtr, ByRef lpRect As RECT) As IntPtr
    End Class

End Module
