' Gives a WinForms control's native window a Desktop Window Manager backdrop and a light or dark
' caption. SetBlurStyle first extends the DWM frame over the client area and paints the control
' black so the backdrop shows through. It then sets the backdrop type and dark-mode attribute
' through the nested WinAPI wrappers, and finally forces a repaint. Reading the control's Handle
' creates the window if it doesn't exist yet.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32


Public Class BlurMe

    Private Class WinAPI
        <DllImport("dwmapi.dll")>
        Public Shared Function DwmExtendFrameIntoClientArea(ByVal hwnd As IntPtr, ByRef pMarInset As Types.MARGINS) As Integer
        End Function

        <DllImport("dwmapi.dll")>
        Public Shared Function DwmSetWindowAttribute(hwnd As IntPtr, dwAttribute As Types.DWMWINDOWATTRIBUTE, ByRef pvAttribute As Integer, cbAttribute As Integer) As Integer
        End Function

        Public Shared Function ExtendFrame(hwnd As IntPtr, ByVal margins As Types.MARGINS) As Integer
            Return DwmExtendFrameIntoClientArea(hwnd, margins)
        End Function

        Public Shared Function SetWindowAttribute(hwnd As IntPtr, attribute As Types.DWMWINDOWATTRIBUTE, parameter As Integer) As Integer
            ' Passes the size of an Integer, 4 bytes, because both attributes used here take a
            ' 32-bit value by reference.
            Return DwmSetWindowAttribute(hwnd, attribute, parameter, Marshal.SizeOf(Of Integer))
        End Function

        Class Types

            <Flags>
            Public Enum DWMWINDOWATTRIBUTE
                DWMWA_USE_IMMERSIVE_DARK_MODE = 20
                DWMWA_SYSTEMBACKDROP_TYPE = 38
            End Enum

            Public Structure MARGINS
                Public cxLeftWidth As Integer
                Public cxRightWidth As Integer
                Public cyTopHeight As Integer
                Public cyBottomHeight As Integer
            End Structure
        End Class
    End Class

    Public Enum BlurType
        None
        Acrylic
        Mica
        Tabbed
    End Enum

    Public Enum Mode
        LightMode

        DarkMode

    End Enum
    Public Shared Sub SetBlurStyle(cntrl As Control, blurType As BlurType, designMode As Mode)
        Dim margins As New WinAPI.Types.MARGINS()
        margins.cxLeftWidth = 0
        margins.cxRightWidth = 0
        ' A top inset far larger than the control makes the extended frame cover the whole client
        ' area; a 300-pixel-high control gets a 10000300 inset.
        margins.cyTopHeight = cntrl.Height + 10000000
        margins.cyBottomHeight = 0
        WinAPI.DwmExtendFrameIntoClientArea(cntrl.Handle, margins)
        ' DWM draws black pixels in the extended frame area as the backdrop, so the black
        ' background lets the effect show through everywhere.
        cntrl.BackColor = Color.Black

        ' The numbers follow the system backdrop type constants (1 none, 2 Mica, 3 Acrylic, 4
        ' tabbed), and each call's return code is ignored.
        Select Case blurType
            Case BlurType.None
                WinAPI.SetWindowAttribute(cntrl.Handle, WinAPI.Types.DWMWINDOWATTRIBUTE.DWMWA_SYSTEMBACKDROP_TYPE, 1)
            Case BlurType.Mica
                WinAPI.SetWindowAttribute(cntrl.Handle, WinAPI.Types.DWMWINDOWATTRIBUTE.DWMWA_SYSTEMBACKDROP_TYPE, 2)
            Case BlurType.Acrylic
                WinAPI.SetWindowAttribute(cntrl.Handle, WinAPI.Types.DWMWINDOWATTRIBUTE.DWMWA_SYSTEMBACKDROP_TYPE, 3)
            Case BlurType.Tabbed
                WinAPI.SetWindowAttribute(cntrl.Handle, WinAPI.Types.DWMWINDOWATTRIBUTE.DWMWA_SYSTEMBACKDROP_TYPE, 4)
        End Select

        ' 0 gives a light caption and frame, 1 a dark one.
        Select Case designMode
            Case Mode.LightMode
                WinAPI.SetWindowAttribute(cntrl.Handle, WinAPI.Types.DWMWINDOWATTRIBUTE.DWMWA_USE_IMMERSIVE_DARK_MODE, 0)
            Case Mode.DarkMode
                WinAPI.SetWindowAttribute(cntrl.Handle, WinAPI.Types.DWMWINDOWATTRIBUTE.DWMWA_USE_IMMERSIVE_DARK_MODE, 1)
        End Select
        ' Repaints so the new background and frame appear at once.
        cntrl.Invalidate()

    End Sub
End Class
