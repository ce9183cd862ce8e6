Imports Microsoft.Win32

''' <summary>
''' Checks CheckForVC2010.IsVC2010x86Installed against uninstall entries in the local machine
''' registry. The shared constructor points MONO_REGISTRY_PATH at a fresh temporary directory before
''' any registry use, so the entries go to a throwaway store. Each entry is a new GUID-named subkey
''' holding only a DisplayName. The result must be false with no entries and with only the x64
''' redistributable, and true once the x86 one is listed. It must also be true after SOFTWARE is
''' deleted and the x86 entry is recreated under the Wow6432Node path.
''' </summary>
Public Class StartTests

    Shared Sub New()
        ' A throwaway store, set before the first registry use: Mono reads its path then.
        Dim store As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(store)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", store)
    End Sub

    Private Shared Sub AddUninstallEntry(uninstallKey As String, displayName As String)
        Using key = Registry.LocalMachine.CreateSubKey(uninstallKey & "\{" & Guid.NewGuid().ToString() & "}")
            key.SetValue("DisplayName", displayName)
        End Using
    End Sub

    <Fact>
    Public Sub IsVC2010x86Installed_FindsOnlyTheX86RedistributableInEitherView()
        Const native As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall"
        Const wow As String = "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"
        Assert.False(CheckForVC2010.IsVC2010x86Installed())

        AddUninstallEntry(native, "Microsoft Visual C++ 2010  x64 Redistributable - 10.0.40219")
        Assert.False(CheckForVC2010.IsVC2010x86Installed())

        AddUninstallEntry(native, "Microsoft Visual C++ 2010  x86 Redistributable - 10.0.40219")
        Assert.True(CheckForVC2010.IsVC2010x86Installed())

        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE")
        AddUninstallEntry(wow, "Microsoft Visual C++ 2010  x86 Redistributable - 10.0.40219")
        Assert.True(CheckForVC2010.IsVC2010x86Installed())
    End Sub

End Class
