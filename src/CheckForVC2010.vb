Imports System.Windows.Forms
Imports Microsoft.Win32
Module CheckForVC2010
    ''' <summary>
    ''' Returns True on the first uninstall entry, native or 32-bit view, whose display name holds
    ''' both phrases; otherwise False.
    ''' </summary>
    Public Function IsVC2010x86Installed() As Boolean
        ' Path to the Uninstall registry key for installed programs
        Dim installedKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"

        ' Open the Uninstall registry key
        Dim uninstallKey As RegistryKey = Registry.LocalMachine.OpenSubKey(installedKey)
        ' OpenSubKey returns Nothing when the key is absent or cannot be opened, and that view is
        ' then skipped.
        If uninstallKey IsNot Nothing Then
            ' Enumerate through all the subkeys (each representing an installed program)
            For Each subKeyName As String In uninstallKey.GetSubKeyNames()
                ' Open each subkey
                Dim subKey As RegistryKey = uninstallKey.OpenSubKey(subKeyName)
                ' Get the DisplayName value (if available)
                Dim programName As Object = subKey.GetValue("DisplayName")

                ' Check if the DisplayName contains "Microsoft Visual C++ 2010" and "x86"
                If programName IsNot Nothing AndAlso programName.ToString().Contains("Microsoft Visual C++ 2010") AndAlso programName.ToString().Contains("x86 Redistributable") Then
                    subKey.Close()
                    uninstallKey.Close()
                    Return True ' Installed version found
                End If
                subKey.Close()
            Next
            uninstallKey.Close()
        End If
        'need to check wow6432Node if windows are  64x
        Dim wowUninstallKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall")
        If wowUninstallKey IsNot Nothing Then
            ' Enumerate through all the subkeys (each representing an installed program)
            For Each subKeyName As String In wowUninstallKey.GetSubKeyNames()
                ' Open each subkey
                Dim subKey As RegistryKey = wowUninstallKey.OpenSubKey(subKeyName)
                ' Get the DisplayName value (if available)
                Dim programName As Object = subKey.GetValue("DisplayName")

                ' Check if the DisplayName contains "Microsoft Visual C++ 2010" and "x86"
                If programName IsNot Nothing AndAlso programName.ToString().Contains("Microsoft Visual C++ 2010") AndAlso programName.ToString().Contains("x86 Redistributable") Then
                    subKey.Close()
                    wowUninstallKey.Close()
                    Return True ' Installed version found
                End If
                subKey.Close()
            Next
            wowUninstallKey.Close()
        End If
        Return False ' VC++ 2010 x86 is not installed
    End Function
End Module
