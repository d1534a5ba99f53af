' Opens a web page in the default browser once the application has been uninstalled, from the
' installer's AfterUninstall event.
Imports System.Configuration.Install

<System.ComponentModel.RunInstaller(True)> _
Public Class clsInstaller : Inherits Installer


    ' event handler for the AfterUninstall event
    Private Sub clsInstaller_AfterUninstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.AfterUninstall

        OpenBrowser("http://www.WelroNex.example/Uninstall/TrackSkull.html")

    End Sub
End Class
