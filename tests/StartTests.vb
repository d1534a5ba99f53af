''' <summary>The start: splash screen, trial screen, unlock dialog and the trial's locks.</summary>
Public Class StartTests
    ''' <summary>
    ''' Seeds the registry with the given values, then runs the trial screen's load handler as a
    ''' start would.
    ''' </summary>
    Private Shared Function LoadedReg(ByVal values As Dictionary(Of String, String)) As frmReg
        Dim f As New frmReg
        PrepareRegistry(f, values)
        CallPrivate(f, "Form1_Load", f, EventArgs.Empty)
        Return f
    End Function

    ''' <summary>
    ''' Despite their names, these three values hold the encrypted day, month and year on which the
    ''' trial started.
    ''' </summary>
    Private Shared Function DateValues(ByVal f As frmReg, ByVal d As Date) As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"UserSettings", f.Encrypt(d.Day)}, {"OperatingSystem", f.Encrypt(d.Month)}, {"GUID", f.Encrypt(d.Year)}}
    End Function

    <Fact>
    Sub SplashShowsVersionAndCopyright()
        Dim s As New splashScreen
        ' OnLoad is protected, so it is called through reflection to fill the labels.
        CallPrivate(s, "OnLoad", EventArgs.Empty)
        Assert.Matches("^Version \d+\.\d+\.\d+\.\d+$", s.Version.Text)
        Assert.Contains("WelroNex", s.Copyright.Text)
    End Sub

    <Fact>
    Sub FirstRunGivesTenDaysAndWritesTheDate()
        Dim f = LoadedReg(New Dictionary(Of String, String))
        ' With nothing stored the trial is new, so all 10 days remain and the remaining bar has
        ' the full width.
        Assert.Equal("You have 10 days remaining in your free trial period.", f.TrialText.Text)
        Assert.Equal(624, f.TrialPeriodDisplay.Width)
        Assert.NotNull(f.TrialPeriodDisplay.Image)
        Assert.True(f.unregbutton.Enabled)
        ' The first run writes the start date; the value stored under OperatingSystem decrypts to
        ' the current month.
        Assert.Equal(CStr(Now.Month), f.Decrypt(ReadRegistry(f, "OperatingSystem")))
    End Sub

    <Fact>
    Sub DaysUsedAreCountedFromTheStoredDate()
        Dim f = LoadedReg(DateValues(New frmReg, Today.AddDays(-3)))
        ' A start three days ago leaves 10 - 3 = 7 days.
        Assert.Equal("You have 7 days remaining in your free trial period.", f.TrialText.Text)
        Assert.Equal("3", f.UsedTrialDays)
    End Sub

    <Fact>
    Sub ExpiredTrialLocksAndStaysLocked()
        ' Eleven days is past the 10-day trial.
        Dim f = LoadedReg(DateValues(New frmReg, Today.AddDays(-11)))
        Assert.Equal("Your trial has expired!", f.TrialText.Text)
        Assert.False(f.unregbutton.Enabled)
        ' An Enable value of "1" is the lasting lock.
        Assert.Equal("1", ReadRegistry(f, "Enable"))
        ' The next start reads the lock.
        Dim again As New frmReg
        ' No values are seeded here; the lock written by the previous load is read back.
        CallPrivate(again, "Form1_Load", again, EventArgs.Empty)
        Assert.False(again.unregbutton.Enabled)
        Assert.False(again.InTrial)
    End Sub

    <Fact>
    Sub ClockSetBackLocks()
        ' A stored start date in the future, as when the clock has been set back, also locks.
        Dim f = LoadedReg(DateValues(New frmReg, Today.AddDays(5)))
        Assert.False(f.unregbutton.Enabled)
        Assert.Equal("1", ReadRegistry(f, "Enable"))
    End Sub

    <Fact>
    Sub ContinueUnregisteredOpensTheMainWindow()
        Dim f = LoadedReg(New Dictionary(Of String, String))
        f.Show()
        Dim controls As Integer = 0
        Dim seen = Answering(Sub() f.unregbutton.PerformClick(),
                             Function(w)
                                 ' Counting the main window's top-level controls shows that it was
                                 ' built.
                                 If TypeOf w Is frmMain Then controls = w.Controls.Count
                                 Return True
                             End Function)
        Application.DoEvents() ' takes the quit that LoadProgramUnreg's Application.Exit posts
        Assert.Contains("TrackSkull - Head & Joystick Motion Capture for Animate Props", seen)
        Assert.Equal(20, controls)
    End Sub

    <Fact>
    Sub ExitButtonClosesTheTrialScreen()
        Dim f = LoadedReg(New Dictionary(Of String, String))
        f.Show()
        f.exitbutton.PerformClick()
        ' Lets the close finish before visibility is checked.
        Application.DoEvents()
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Sub UnlockRefusesEveryKeyAndReturnsToTheTrial()
        Dim f = LoadedReg(New Dictionary(Of String, String))
        f.Show()
        Dim seen = Answering(Sub() f.unlockbutton.PerformClick(),
                             Function(w)
                                 ' Fills the unlock dialog with a name and a key, then clicks OK
                                 ' once the dialog is running.
                                 If TypeOf w Is dlgReg Then
                                     CType(w, dlgReg).txtName.Text = "Someone"
                                     CType(w, dlgReg).txtKey.Text = "ABCD-1234-EFGH-5678"
                                     w.BeginInvoke(New Action(AddressOf CType(w, dlgReg).OK_Button.PerformClick))
                                     Return False
                                 End If
                                 Return True
                             End Function)
        Assert.Equal({"Unlock Program"}, seen.ToArray())
        ' A refused key stores no user id.
        Assert.Equal("", ReadRegistry(f, "USERID"))
        ' The trial screen stays open after the refusal.
        Assert.True(f.Visible)
        f.Close()
    End Sub
End Class
