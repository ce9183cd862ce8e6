' Before the main form runs, checks for the Visual C++ 2010 x86 runtime, then either offers to run
' a bundled installer or shows a warning and quits.
Namespace My
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Not IxroNia.CheckForVC2010.IsVC2010x86Installed() Then
                Dim installerPath As String = My.Application.Info.DirectoryPath & "\VC2010x86_Installer\vc_red.msi"
                If IO.File.Exists(installerPath) Then
                    ' Moves the splash screen behind other windows so it doesn't cover the message
                    ' box.
                    My.Forms.SplashScreen1.SendToBack()
                    If MsgBox("The application requires 'Microsoft Visual C++ 2010 x86' to be installed." & vbCrLf & "Would you like me to install it right now.?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        ' Startup blocks until the installer exits, and the runtime is not checked
                        ' again afterwards.
                        Process.Start(installerPath).WaitForExit()
                    Else
                        End
                    End If
                Else
                    My.Forms.SplashScreen1.SendToBack()
                    ' With no bundled installer, the app warns and then ends.
                    MsgBox("The application require Microsoft Visual C++ 2010 Redist installed. Contact developer or just download by yourself from Inerent.", MsgBoxStyle.Exclamation)
                    End
                End If
            End If
        End Sub

    End Class
End Namespace
