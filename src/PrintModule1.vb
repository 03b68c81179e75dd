' Copies the visible pixels of a form or control into the module-wide bitmap, which other code can
' use after the call returns.
Option Explicit On

Module PrintModule1
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, _
         ByVal nXDest As Int32, ByVal nYDest As Int32, ByVal nWidth As Int32, _
         ByVal nHeight As Int32, ByVal hdcSrc As IntPtr, ByVal nXSrc As Int32, _
         ByVal nYSrc As Int32, ByVal dwRop As System.Int32) As Int64


    Public memoryImage As Bitmap

    ''' <summary>
    ''' The argument is late bound, so it must expose CreateGraphics, Size and ClientRectangle.
    ''' </summary>
    Public Sub CaptureScreen(ByRef pobj As Object)
        Dim myGraphics As Graphics = pobj.CreateGraphics()
        Dim s As Size = pobj.Size
        ' The bitmap takes the outer size, but only the client rectangle is copied into it.
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        Dim dc1 As IntPtr = myGraphics.GetHdc
        Dim dc2 As IntPtr = memoryGraphics.GetHdc
        BitBlt(dc2, 0, 0, pobj.ClientRectangle.Width, pobj.ClientRectangle.Height, dc1, 0, 0, 13369376)
        ' Each device context is released before its Graphics object is disposed.
        myGraphics.ReleaseHdc(dc1)
        memoryGraphics.ReleaseHdc(dc2)
        myGraphics.Dispose()
        memoryGraphics.Dispose()
    End Sub

End Module
