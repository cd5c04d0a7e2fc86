' Copies screen pixels into GDI+ Bitmaps through GDI blits. Each method creates a Bitmap and
' borrows its device context from a Graphics. It then copies from a source context, which is the
' whole screen from GetDC(IntPtr.Zero) or one window from GetWindowDC. Finally it releases the
' bitmap context before disposing the Graphics, and releases the source context with the same
' handle it was taken from. CaptureShadow and CaptureWindow rescale by a factor using StretchBlt.
' CaptureScreen and CaptureActiveWindow copy pixel for pixel with BitBlt. The caller owns each
' returned Bitmap.
Imports System.Runtime.InteropServices

Public Class KnScreen

    ''' <summary>
    ''' Sequential layout lets GetWindowRect fill the four fields in order. right and bottom are
    ''' outer edges, so width is right - left.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure RECT
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    ''' <summary>
    ''' Raster operation that copies source pixels to the destination unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    ''' <summary>
    ''' This mode drops rows and columns instead of blending them, so shrinking is fast but coarse.
    ''' </summary>
    Private Const COLORONCOLOR As Integer = 3

    <DllImport("user32.dll", EntryPoint:="GetDC")> _
    Private Shared Function GetDC(ByVal hwnd As IntPtr) As IntPtr
    End Function
    <DllImport("gdi32.dll", EntryPoint:="BitBlt")> _
    Private Shared Function BitBlt(ByVal hDestDC As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal dwRop As Integer) As Integer
    End Function
    <DllImport("gdi32.dll", EntryPoint:="StretchBlt")> _
    Private Shared Function StretchBlt(ByVal hdc As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hSrcDC As IntPtr, ByVal xSrc As Integer, ByVal ySrc As Integer, ByVal nSrcWidth As Integer, ByVal nSrcHeight As Integer, ByVal dwRop As Integer) As Integer
    End Function
    Private Declare Function SetStretchBltMode Lib "gdi32" (ByVal hDC As IntPtr, ByVal nStretchMode As Integer) As Integer
    <DllImport("user32.dll", EntryPoint:="ReleaseDC")> _
    Private Shared Function ReleaseDC(ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As IntPtr
    End Function

    <DllImport("user32.dll", EntryPoint:="GetWindowDC")> _
    Private Shared Function GetWindowDC(ByVal hwnd As IntPtr) As IntPtr
    End Function
    <DllImport("user32.dll", EntryPoint:="GetForegroundWindow")> _
    Private Shared Function GetForegroundWindow() As IntPtr
    End Function
    <DllImport("user32.dll", EntryPoint:="GetWindowRect")> _
    Private Shared Function GetWindowRect(ByVal hwnd As IntPtr, ByRef lpRect As RECT) As Integer
    End Function

    ''' <summary>
    ''' Takes the size from the primary screen's bounds and copies from the screen context's origin.
    ''' </summary>
    Public Shared Function CaptureScreen() As Bitmap

        ' A zero window handle gives a context for the whole screen, and it must be released with
        ' a zero handle as well.
        Dim hdc As IntPtr = GetDC(IntPtr.Zero)

        Dim width As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Dim height As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height

        Dim bmp As New Bitmap(width, height)
        Dim canvas As Graphics = Graphics.FromImage(bmp)

        ' The Graphics is locked while its HDC is out, so ReleaseHdc has to come before Dispose.
        Dim capture As IntPtr = canvas.GetHdc
        BitBlt(capture, 0, 0, bmp.Width, bmp.Height, hdc, 0, 0, SRCCOPY)

        canvas.ReleaseHdc(capture)
        canvas.Dispose()

        ReleaseDC(IntPtr.Zero, hdc)

        Return bmp

    End Function

    ''' <summary>
    ''' rect is in screen coordinates, and size scales both dimensions. Neither argument is changed,
    ''' despite ByRef.
    ''' </summary>
    Public Shared Function CaptureShadow(ByRef rect As RECT, ByRef size As Single) As Bitmap

        Dim srcW As Integer = rect.right - rect.left
        Dim srcH As Integer = rect.bottom - rect.top

        ' Single times Integer is converted back to Integer by rounding. For example, 1920 at 0.4
        ' gives 768. A result of 0 makes New Bitmap throw ArgumentException.
        Dim width As Integer = srcW * size
        Dim height As Integer = srcH * size

        Dim bmp As New Bitmap(width, height)
        Dim canvas As Graphics = Graphics.FromImage(bmp)

        Dim hdc As IntPtr = GetDC(IntPtr.Zero)

        Dim capture As IntPtr = canvas.GetHdc
        ' The stretch mode belongs to the destination context, so it is set on the bitmap's HDC.
        SetStretchBltMode(capture, COLORONCOLOR)
        ' rect.left and rect.top pick where the copied region starts on the screen.
        StretchBlt(capture, 0, 0, bmp.Width, bmp.Height, hdc, rect.left, rect.top, srcW, srcH, SRCCOPY)

        canvas.ReleaseHdc(capture)
        canvas.Dispose()

        ReleaseDC(IntPtr.Zero, hdc)

        Return bmp

    End Function

    ''' <summary>
    ''' Scales the window's full outer rectangle, including its frame, by size.
    ''' </summary>
    Public Shared Function CaptureWindow(ByRef window As IntPtr, ByRef size As Single) As Bitmap

        Dim rect As New RECT
        GetWindowRect(window, rect)

        Dim srcW As Integer = rect.right - rect.left
        Dim srcH As Integer = rect.bottom - rect.top

        Dim width As Integer = srcW * size
        Dim height As Integer = srcH * size

        Dim bmp As New Bitmap(width, height)
        Dim canvas As Graphics = Graphics.FromImage(bmp)

        ' GetWindowDC covers the whole window including its non-client area, so the source origin
        ' below is 0,0.
        Dim hdc As IntPtr = GetWindowDC(window)

        Dim capture As IntPtr = canvas.GetHdc
        SetStretchBltMode(capture, COLORONCOLOR)
        StretchBlt(capture, 0, 0, bmp.Width, bmp.Height, hdc, 0, 0, srcW, srcH, SRCCOPY)

        canvas.ReleaseHdc(capture)
        canvas.Dispose()

        ReleaseDC(window, hdc)

        Return bmp

    End Function

    ''' <summary>
    ''' Captures whatever window is in the foreground at the moment of the call, at its full size.
    ''' </summary>
    Public Shared Function CaptureActiveWindow() As Bitmap

        Dim window As IntPtr = GetForegroundWindow()

        Dim rect As New RECT
        GetWindowRect(window, rect)

        Dim bmp As New Bitmap(rect.right - rect.left, rect.bottom - rect.top)
        Dim canvas As Graphics = Graphics.FromImage(bmp)

        Dim hdc As IntPtr = GetWindowDC(window)

        Dim capture As IntPtr = canvas.GetHdc
        BitBlt(capture, 0, 0, bmp.Width, bmp.Height, hdc, 0, 0, SRCCOPY)

        canvas.ReleaseHdc(capture)
        canvas.Dispose()

        ReleaseDC(window, hdc)

        Return bmp

    End Function

End Class
