''' <summary>
''' On load, shows the application's title and its version, prefixed with "Version ", from assembly
''' information.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles Me.Load
        ApplicationTitle.Text = My.Application.Info.Title
        Version.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

End Class
