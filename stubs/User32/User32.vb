' Stand-in for user32.dll's GetDpiForWindow, which Mono cannot resolve (EntryPointNotFoundException).
' It is compiled into the program (see src/NORSALIX.vbproj) and answers the real DPI of the display
' that holds the window, as the Windows call does. Not used on Windows, where the real call works.
Friend Module User32
    Friend Function GetDpiForWindow(hWnd As IntPtr) As UInteger
        Using g As Graphics = Graphics.FromHwnd(hWnd)
            Return CUInt(Math.Round(g.DpiX))
        End Using
    End Function
End Module
