Public NotInheritable Class splashScreen

    Private Sub splashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Show the application's version.
        Version.Text = System.String.Format("Version {0}", My.Application.Info.Version.ToString)

        ' Show the copyright from the assembly information.
        Copyright.Text = My.Application.Info.Copyright
    End Sub
End Class
