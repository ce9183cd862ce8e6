Imports System.Runtime.InteropServices

''' <summary>
''' Checks that BlurMe.SetBlurStyle sets a form's window attributes through the desktop window
''' manager. The helper reads an attribute back with DwmGetWindowAttribute and fails the test unless
''' that call returns zero. For Mica in dark mode the test expects backdrop value 2, dark-mode value
''' 1 and a black form background. For Acrylic in light mode it expects 3 and 0.
''' </summary>
Public Class BlurMeTests

    <DllImport("dwmapi.dll")>
    Private Shared Function DwmGetWindowAttribute(hwnd As IntPtr, attribute As Integer, ByRef value As Integer, size As Integer) As Integer
    End Function

    Private Shared Function Attribute(form As Form, id As Integer) As Integer
        Dim value As Integer
        Assert.Equal(0, DwmGetWindowAttribute(form.Handle, id, value, 4))
        Return value
    End Function

    <Fact>
    Public Sub SetBlurStyle_SetsBackdropAndTitleBarMode()
        Const backdropType As Integer = 38, darkMode As Integer = 20
        Using form As New Form()
            BlurMe.SetBlurStyle(form, BlurMe.BlurType.Mica, BlurMe.Mode.DarkMode)
            Assert.Equal(2, Attribute(form, backdropType))
            Assert.Equal(1, Attribute(form, darkMode))
            Assert.Equal(Color.Black, form.BackColor)

            BlurMe.SetBlurStyle(form, BlurMe.BlurType.Acrylic, BlurMe.Mode.LightMode)
            Assert.Equal(3, Attribute(form, backdropType))
            Assert.Equal(0, Attribute(form, darkMode))
        End Using
    End Sub

End Class
