''' <summary>Addresses handed to the browser stand-in (stubs/browser/xdg-open).</summary>
Public Class BrowserTests
    Private ReadOnly log As String = IO.Path.GetTempFileName()

    Public Sub New()
        Dim browser = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "browser"))
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(browser) Then
            Environment.SetEnvironmentVariable("PATH", browser & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Environment.SetEnvironmentVariable("TRACKSKULL_BROWSER_LOG", log)
    End Sub

    Private Function Opened() As String
        For i As Integer = 1 To 30
            If IO.File.ReadAllText(log) <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return IO.File.ReadAllText(log).Trim()
    End Function

    <Fact>
    Sub ObtainUnlockKeyOpensTheProductPage()
        Dim f As New frmReg
        PrepareRegistry(f, New Dictionary(Of String, String))
        f.Show()
        f.buybutton.PerformClick()
        Assert.Equal(f.BuyNowURL, Opened())
        f.Close()
    End Sub

    <Fact>
    Sub UninstallOpensTheUninstallPage()
        CallPrivate(New clsInstaller, "OnAfterUninstall", New Collections.Hashtable())
        Assert.Equal("http://www.WelroNex.example/Uninstall/TrackSkull.html", Opened())
    End Sub
End Class
