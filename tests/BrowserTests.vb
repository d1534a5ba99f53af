''' <summary>Addresses handed to the browser stand-in (stubs/browser/xdg-open).</summary>
Public Class BrowserTests
    Private ReadOnly browser As New Browser

    <Fact>
    Sub ObtainUnlockKeyOpensTheProductPage()
        Dim f As New frmReg
        PrepareRegistry(f, New Dictionary(Of String, String))
        f.Show()
        f.buybutton.PerformClick()
        Assert.Equal(f.BuyNowURL, browser.Opened())
        f.Close()
    End Sub

    <Fact>
    Sub UninstallOpensTheUninstallPage()
        CallPrivate(New clsInstaller, "OnAfterUninstall", New Collections.Hashtable())
        Assert.Equal("http://www.WelroNex.example/Uninstall/TrackSkull.html", browser.Opened())
    End Sub
End Class
