''' <summary>The main window as the program opens it (its default instance), with the stand-ins.</summary>
Public Class MainTests
    Implements IDisposable
    ''' <summary>
    ''' Each test gets its own class instance and so its own temporary folder. The folder holds the
    ''' input files the device classes read and the DMX log they write.
    ''' </summary>
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "tsmain" & Guid.NewGuid().ToString("N").Substring(0, 6))

    Public Sub New()
        IO.Directory.CreateDirectory(dir)
        ' Two hundred head positions, three numbers per line, swing on a sine and a cosine so the
        ' yaw keeps changing while the camera runs.
        IO.File.WriteAllLines(IO.Path.Combine(dir, "head.txt"), Enumerable.Range(0, 200).Select(Function(i) $"{20 * Math.Sin(i / 10.0):0.00} {10 * Math.Cos(i / 10.0):0.00} 5"))
        ' The joystick test expects this reading to show as bars at 100, 0 and 50, with only the
        ' first button lit.
        IO.File.WriteAllLines(IO.Path.Combine(dir, "joy.txt"), {"65535 0 32768 1 0 0", "65535 0 32768 1 0 0"})
        ' These variables point the camera, joystick and DMX code at this test's files; Dispose
        ' clears them again.
        Environment.SetEnvironmentVariable("TRACKSKULL_TRACKIR", IO.Path.Combine(dir, "head.txt"))
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK", IO.Path.Combine(dir, "joy.txt"))
        Environment.SetEnvironmentVariable("TRACKSKULL_DMX", IO.Path.Combine(dir, "dmx.log"))
        ' Removing the settings file makes every test open the main window on first-run defaults.
        IO.File.Delete(strINIFilePath & "settings.ini")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the default instance and dropping it makes the next access to frmMain build a
        ' fresh form, so no timers or state carry into the next test.
        If Global.TrackSkull.My.MyProject.Forms.frmMain.Visible Then Global.TrackSkull.My.MyProject.Forms.frmMain.Close()
        Global.TrackSkull.My.MyProject.Forms.frmMain = Nothing
        ' These flags are shared and outlive the form, so they are reset by hand.
        bolRecord = False : bolRePlay = False : bolJoystickConnected = False : bolPuppet = False
        Environment.SetEnvironmentVariable("TRACKSKULL_TRACKIR", Nothing)
        Environment.SetEnvironmentVariable("TRACKSKULL_JOYSTICK", Nothing)
        Environment.SetEnvironmentVariable("TRACKSKULL_DMX", Nothing)
    End Sub

    ''' <summary>
    ''' Returns the same default instance the program opens, shown so that its Load code has run.
    ''' </summary>
    Private Shared Function Opened() As frmMain
        Dim f = Global.TrackSkull.My.MyProject.Forms.frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Pumps the message loop for the given milliseconds so the form's timers fire on this thread;
    ''' the short sleep keeps the wait from spinning.
    ''' </summary>
    Private Shared Sub Run(ByVal ms As Integer)
        Dim clock = Stopwatch.StartNew()
        While clock.ElapsedMilliseconds < ms
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    ''' <summary>
    ''' Searches nested containers too; a name that is not found raises an index exception rather
    ''' than returning Nothing.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Sub HeadTrackingTurnsTheCubeAndCenters()
        Dim f = Opened()
        f.radCamera.Checked = True
        Assert.Equal("head", f.cmbCamera.Text)
        Run(700)
        Assert.NotEqual(0.0, valueX_Yaw)
        ' The frame counter must have run long enough to report a positive rate.
        Assert.Matches("^[1-9][0-9]* FPS$", f.txt_FPS.Text)
        Dim before = CType(f.PictureBox1.Image, Bitmap)
        Run(300)
        ' Each frame yields a new bitmap, so the image object is replaced rather than drawn over.
        Assert.NotSame(before, f.PictureBox1.Image)
        f.btnCenter.PerformClick()
        Assert.Equal(dblYaw, dblMidYaw)
        f.cmbRatio.SelectedIndex = 1
        f.cmbFilterHT.SelectedIndex = 3
        f.tbSmoothing.Value = 4
        ' List positions map to stored values: ratio index 1 is stored as 2, and filter index 3 as
        ' 3; the smoothing bar is read as is.
        Assert.Equal({2, 3, 4}, {iRatio, iFilterHT, intSmooth})
        ' A device arrives: the list is rebuilt, and the camera stays chosen and sends frames.
        Dim ir = CType(GetType(frmMain).GetField("trackIR", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), clsTrackIR)
        ' The handler is private, so it is raised through reflection, with Nothing as its
        ' argument.
        CallPrivate(ir, "CameraCollection_DeviceArrival", New Object() {Nothing})
        Assert.Equal("head", f.cmbCamera.Text)
        ' A value far outside the recorded range proves that later frames overwrite it.
        valueX_Yaw = 99
        Run(300)
        Assert.InRange(valueX_Yaw, -2.0, 2.0)
        ' "None" leaves no camera running: the frames stop.
        f.cmbCamera.SelectedIndex = f.cmbCamera.Items.Count - 1
        frameCountTMR = 0
        Run(300)
        Assert.Equal(0L, frameCountTMR)
        ' The camera is removed: the last frame is still held, and a redraw draws nothing.
        Environment.SetEnvironmentVariable("TRACKSKULL_TRACKIR", Nothing)
        ' Re-enumerating after the variable is cleared empties the camera list before the removal
        ' event is raised.
        CallByName(GetType(clsTrackIR).GetProperty("oCameraCollection", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ir), "Enum", CallType.Method)
        CallPrivate(ir, "CameraCollection_DeviceRemoval", New Object() {Nothing})
        Assert.Equal({"None"}, f.cmbCamera.Items.Cast(Of String)().ToArray())
        ' Passes as long as drawing with no camera raises no exception.
        ir.drawIR(f.Panel1.Handle.ToInt32)
    End Sub

    <Fact>
    Sub JoystickMovesTheBarsAndLightsTheButtons()
        Dim f = Opened()
        ' The button toggles: the first click connects and the second disconnects.
        f.btnJSConnect.PerformClick()
        Assert.True(bolJoystickConnected)
        Run(400)
        Assert.Equal({100, 0, 50}, {f.tbAxisA.Value, f.tbAxisB.Value, f.tbAxisC.Value})
        Assert.Equal("1.00", f.lblAxisA.Text)
        ' ARGB values are compared because Color equality also compares the colour's name, not
        ' only its value.
        Assert.Equal(Color.Red.ToArgb(), f.pnl1.BackColor.ToArgb())
        Assert.NotEqual(Color.Red.ToArgb(), f.pnl2.BackColor.ToArgb())
        ' With Source Joystick the cube follows: axis 0 at 1 turns it 40 degrees about Y.
        Assert.Equal(-40.0, mainCube.RotateY, 6)
        f.btnJSConnect.PerformClick()
        Assert.False(bolJoystickConnected)
    End Sub

    <Fact>
    Sub PuppetModeSendsEnabledChannelsToTheBoard()
        ' Board acts as a serial device and records every byte written to it.
        Using board As New Board
            Dim f = Opened()
            ' Only enabled channels are sent: channel 0 goes to servo 1, and channel 3 goes
            ' reversed to servo 2.
            pEnable(0).Checked = True : pServo(0).Value = 1
            pEnable(3).Checked = True : pServo(3).Value = 2 : pReverse(3).Checked = True
            Dim ports = Ctl(Of ComboBox)(f, "cmbCOMPort")
            ' The board's port is not among the detected ports, so it is added to the list before
            ' being chosen.
            ports.Items.Add(board.Port)
            ports.SelectedItem = board.Port
            f.cmbCard.SelectedItem = "miniSSC"
            For Each i In {0, 3}
                ' Min 0, Default 127 and Max 254 keep each position within the single byte seen in
                ' the expected output.
                pMin(i).Text = "0" : pDefault(i).Text = "127" : pMax(i).Text = "254"
            Next
            dblAxis(0) = 1
            valueX_Yaw = 0.5
            f.btnConnect.PerformClick()
            Assert.True(bolPuppet)
            ' Stopping the timer leaves exactly one manual tick, so the board receives one
            ' position per enabled channel.
            f.tmrPuppet.Stop()
            CallPrivate(f, "tmrPuppet_Tick", f, EventArgs.Empty)
            f.btnConnect.PerformClick()
            ' Yaw 0.5 is half way from Default 127 to Max 254 (190.5, rounded to even); axis 1 at 1,
            ' reversed, is Min.
            Assert.Equal("ff 01 be ff 02 00", board.Received())
            ' The servo controls are shared and outlive the form, so they go back to the first-run
            ' values that other tests expect.
            pEnable(0).Checked = False : pEnable(3).Checked = False : pReverse(3).Checked = False
            For Each i In {0, 3}
                pMin(i).Text = "2400" : pDefault(i).Text = "3000" : pMax(i).Text = "3600"
            Next
        End Using
    End Sub

    <Fact>
    Sub ChannelPositionRule()
        ' Builds the shared servo controls without opening the main window.
        Initialize()
        pMin(1).Text = "2000" : pDefault(1).Text = "2200" : pMax(1).Text = "3000"
        ' Positions are linear on each side of Default: -0.5 gives 2000 + (2200 - 2000) / 2 =
        ' 2100, 0.5 gives 2200 + (3000 - 2200) / 2 = 2600, and 2 is held at Max 3000.
        Assert.Equal({2000, 2100, 2200, 2600, 3000, 3000}, {-1.0, -0.5, 0, 0.5, 1, 2}.Select(Function(v) frmMain.ChannelPosition(1, v)).ToArray())
        pReverse(1).Checked = True
        ' Reversing flips the input's sign, so -1 lands on Max and 1 lands on Min.
        Assert.Equal({3000, 2000}, {-1.0, 1}.Select(Function(v) frmMain.ChannelPosition(1, v)).ToArray())
        pReverse(1).Checked = False
        ' A button has no Default: up is Min (Normal), down is Max (Pressed).
        pMin(6).Text = "2400" : pMax(6).Text = "3600"
        Assert.Equal({2400, 3600}, {-1.0, 1}.Select(Function(v) frmMain.ChannelPosition(6, v)).ToArray())
    End Sub

    <Fact>
    Sub ServoSettingsRefuseDuplicatesAndMinAboveDefault()
        Initialize()
        ' The dialog edits the same shared servo controls that the main window reads.
        Dim d = Global.TrackSkull.My.MyProject.Forms.dlgPuppetOptions
        d.Show()
        pEnable(0).Checked = True : pEnable(1).Checked = True
        pServo(0).Value = 4 : pServo(1).Value = 4
        ' Answering runs the click and returns the titles of the message boxes it raised, closing
        ' each one.
        Dim seen = Answering(Sub() d.OK_Button.PerformClick())
        pServo(1).Value = 5
        ' Min 3100 is above channel 0's Default of 3000.
        pMin(0).Text = "3100"
        seen.AddRange(Answering(Sub() d.OK_Button.PerformClick()))
        Assert.Equal({"Duplicate Servo Number(s)", "Servo value error"}, seen.ToArray())
        pMin(0).Text = "2400"
        ' With valid values no box appears, and OK hides the dialog.
        Assert.Empty(Answering(Sub() d.OK_Button.PerformClick()))
        Assert.False(d.Visible)
        pEnable(0).Checked = False : pEnable(1).Checked = False
    End Sub

    <Fact>
    Sub RecordReplayAndExport()
        Dim f = Opened()
        f.radJoystick.Checked = True
        dblAxis(0) = 0.25
        f.rbTimeAdjust.Checked = True
        ' A picture box has no PerformClick, so its protected OnClick is invoked to raise Click.
        f.picStart.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.picStart, {EventArgs.Empty})
        Assert.True(bolRecord)
        Run(400)
        CallPrivate(f, "picStop_Click", f, EventArgs.Empty)
        ' A reading is taken every 20 ms, so 400 ms gives about 20; the range allows for timer
        ' jitter.
        Assert.InRange(intReadingsTotal, 10, 25)
        ' Column 3 of each reading holds axis 0.
        Assert.Equal(0.25, dblReadings(intReadingsTotal, 3))
        dblAxis(0) = 0
        ' Replay writes the recorded values back, so axis 0 returns to 0.25 and the cube turns -40
        ' * 0.25 = -10 degrees.
        CallPrivate(f, "picReplay_Click", f, EventArgs.Empty)
        Assert.True(bolRePlay)
        Run(200)
        Assert.Equal(0.25, dblAxis(0))
        Assert.Equal(-10.0, mainCube.RotateY, 6)
        ' Once the recording's length has passed, replay ends by itself.
        Run(600)
        Assert.False(bolRePlay)
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "tsrec.txt")
        frmMain.ExportRecording(file, 50)
        Dim lines = IO.File.ReadAllLines(file)
        ' The export holds one line more than the number of readings.
        Assert.Equal(intReadingsTotal + 1, lines.Length)
        Assert.Equal("0.030", lines(1).Split(ControlChars.Tab)(0))
        ' The fifth column carries axis 0, written with four decimals.
        Assert.Equal("0.2500", lines(1).Split(ControlChars.Tab)(4))
    End Sub

    <Fact>
    Sub ReadingIndexRule()
        ' The index is the elapsed milliseconds divided by 20 and rounded down: 19.9 gives 0 and
        ' 1000 gives 50.
        Assert.Equal({0, 0, 1, 50}, {0.0, 19.9, 20, 1000}.Select(Function(ms) frmMain.ReadingIndex(ms)).ToArray())
        ' Very long times are capped at 50000.
        Assert.Equal(50000, frmMain.ReadingIndex(10 ^ 9))
    End Sub

    <Fact>
    Sub RecordingFollowsTheLoadedAudio()
        Dim f = Opened()
        f.wmPlayer.URL = "song.wav"
        ' A set URL plus audioLoaded marks the audio as ready; with audio sync on, starting a
        ' recording plays it.
        audioLoaded = True
        f.rbAudioSync.Checked = True
        CallPrivate(f, "picStart_Click", f, EventArgs.Empty)
        Run(300)
        Assert.InRange(f.wmPlayer.Ctlcontrols.currentPosition, 0.2, 1.0)
        CallPrivate(f, "picStop_Click", f, EventArgs.Empty)
        ' Stopping the recording rewinds the audio to the start.
        Assert.Equal(0.0, f.wmPlayer.Ctlcontrols.currentPosition)
        audioLoaded = False
    End Sub

    ''' <summary>Each DMX frame written so far, by channel.</summary>
    Private Function DmxFrames() As List(Of Integer())
        ' Only lines that start with "W " are frames. The hex bytes after the colon become an
        ' array indexed by channel number.
        Return IO.File.ReadAllLines(IO.Path.Combine(dir, "dmx.log")).Where(Function(l) l.StartsWith("W ")).Select(
            Function(l) l.Substring(l.IndexOf(":") + 1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(h) Convert.ToInt32(h, 16)).ToArray()).ToList()
    End Function

    Private Function ConnectedToBoC() As frmMain
        Dim f = Opened()
        ' This port selects the DMX device that writes dmx.log.
        Ctl(Of ComboBox)(f, "cmbCOMPort").SelectedItem = "ENTTEC_Open"
        f.cmbCard.SelectedItem = "DMX BoC"
        f.btnConnect.PerformClick()
        ' With the timer stopped, ticks add no frames, so the log holds only what connecting, key
        ' presses and disconnecting write.
        f.tmrPuppet.Stop()
        Return f
    End Function

    <Fact>
    Sub EyeKeysReachTheDmxChannelsOnlyWhileTheEyeIsEnabled()
        Dim f = ConnectedToBoC()
        pServo(11).Value = 23
        ' While channel 11 is disabled, eye keys change neither the brightness nor the DMX output.
        CallPrivate(f, "OnKeyDown", New KeyEventArgs(Keys.A))
        CallPrivate(f, "OnKeyDown", New KeyEventArgs(Keys.D7))
        Assert.Equal("0", f.lblBright.Text)
        pEnable(11).Checked = True
        CallPrivate(f, "OnKeyDown", New KeyEventArgs(Keys.A))
        CallPrivate(f, "OnKeyDown", New KeyEventArgs(Keys.NumPad7))
        pEnable(11).Checked = False
        f.btnConnect.PerformClick()
        Dim b = DmxFrames().Last()
        ' Servo value 23 places the eye at DMX channel 23. The next three channels hold the colour
        ' 255, 191, 0 that the brightness label also shows.
        Assert.Equal({198, 255, 191, 0}, {b(23), b(24), b(25), b(26)})
        Assert.Equal("7", f.lblBright.Text)
        Assert.Equal(Color.FromArgb(255, 191, 0).ToArgb(), f.lblBright.BackColor.ToArgb())
    End Sub

    <Fact>
    Sub BoCConnectSwitchesTheRelayAndBattleSwitchOnThenOff()
        ' Channel 9 drives the relay on DMX 5, and channel 10 drives the BattleSwitch from DMX 38.
        pEnable(9).Checked = True : pServo(9).Value = 5
        pEnable(10).Checked = True : pServo(10).Value = 38
        Dim f = ConnectedToBoC()
        f.btnConnect.PerformClick()
        pEnable(9).Checked = False : pEnable(10).Checked = False
        ' The relay on channel 5; the BattleSwitch's 16-bit position on channels 38 and 39.
        Dim ramp = Enumerable.Range(0, 21).Select(Function(i) 250 + 50 * i)
        ' Expected frames: relay on at position 0, then 21 steps from 250 to 1250 by 50, the same
        ' steps back down, and finally relay off at 250.
        Dim expected = {"255/0"}.Concat(ramp.Select(Function(v) "255/" & v)).Concat(ramp.Reverse().Select(Function(v) "255/" & v)).Concat({"0/250"})
        Assert.Equal(expected, DmxFrames().Select(Function(b) b(5) & "/" & (b(38) * 256 + b(39))))
        ' Clearing the log lets the next connect and disconnect be checked on their own.
        IO.File.Delete(IO.Path.Combine(dir, "dmx.log"))
        f.btnConnect.PerformClick()
        f.btnConnect.PerformClick()
        ' With both channels disabled, connecting and disconnecting write only zeros to them.
        Assert.All(DmxFrames(), Sub(b) Assert.Equal({0, 0, 0}, {b(5), b(38), b(39)}))
    End Sub

    <Fact>
    Sub HelmsmanIsToldToStopAtConnectAndResumeAtDisconnect()
        Using helmsman As New Net.Sockets.UdpClient(New Net.IPEndPoint(Net.IPAddress.Loopback, HelmsmanPort))
            ' The timeout makes a missing message fail the test instead of blocking it.
            helmsman.Client.ReceiveTimeout = 2000
            Dim f = ConnectedToBoC()
            ' This first connect and disconnect run with channel 12 disabled, so they must send
            ' nothing; the final Available check confirms it.
            f.btnConnect.PerformClick()
            pEnable(12).Checked = True
            f.btnConnect.PerformClick()
            f.btnConnect.PerformClick()
            pEnable(12).Checked = False
            Dim from As Net.IPEndPoint = Nothing
            Assert.Equal(HelmsmanStop, Text.Encoding.ASCII.GetString(helmsman.Receive(from)))
            Assert.Equal(HelmsmanResume, Text.Encoding.ASCII.GetString(helmsman.Receive(from)))
            Assert.Equal(0, helmsman.Available)
        End Using
    End Sub

    <Fact>
    Sub LorStartsPingsEachTickAndStops()
        Using board As New Board
            Dim f = Opened()
            Dim ports = Ctl(Of ComboBox)(f, "cmbCOMPort")
            ports.Items.Add(board.Port)
            ports.SelectedItem = board.Port
            f.cmbCard.SelectedItem = "LOR"
            f.btnConnect.PerformClick()
            ' With the timer stopped, one manual tick adds exactly one ping between the start and
            ' stop bytes.
            f.tmrPuppet.Stop()
            CallPrivate(f, "tmrPuppet_Tick", f, EventArgs.Empty)
            f.btnConnect.PerformClick()
            Assert.Equal("00 01 33 80 13 00 ff 81 56 00 00 01 41 00 00", board.Received())
        End Using
    End Sub

    <Fact>
    Sub FirstRunDefaultsThenSettingsSurviveARestart()
        Dim f = Opened()
        ' These are the first-run values, since the constructor removed the settings file.
        Assert.Equal({"miniSSC", "No Filter", "No Filter", "1:1"}, {f.cmbCard.Text, f.cmbFilterHT.Text, f.cmbFilterJS.Text, f.cmbRatio.Text})
        Assert.Equal("3000", pDefault(0).Text)
        f.cmbCard.SelectedItem = "LOR"
        f.cmbRatio.SelectedIndex = 1
        pEnable(2).Checked = True : pMax(2).Text = "3500"
        ' Closing the form saves the settings.
        f.Close()
        Global.TrackSkull.My.MyProject.Forms.frmMain = Nothing
        ' The shared controls are set back, so the checks after reopening can only pass on values
        ' read back from the file.
        pEnable(2).Checked = False : pMax(2).Text = "3600"
        f = Opened()
        ' The baud rate of 57600 comes back with LOR even though this test never sets it.
        Assert.Equal({"LOR", "1:2", "57600"}, {f.cmbCard.Text, f.cmbRatio.Text, Ctl(Of ComboBox)(f, "cmbBaudRate").Text})
        Assert.True(pEnable(2).Checked)
        Assert.Equal("3500", pMax(2).Text)
        pEnable(2).Checked = False : pMax(2).Text = "3600"
    End Sub

    <Fact>
    Sub MenusDoTheirPart()
        Dim f = Opened()
        Dim shown = Answering(Sub() f.AboutToolStripMenuItem.PerformClick())
        Assert.Equal({"About"}, shown.ToArray())
        f.DebugToolStripMenuItem.PerformClick()
        Assert.True(debugToFile)
        f.DebugToolStripMenuItem.PerformClick()
        Assert.False(debugToFile)
        Dim output As New Text.StringBuilder
        ' The debug report travels through the web proxy that StartServer sets, so the server
        ' prints what it receives.
        Dim server = ReportTests.StartServer(18091, output)
        Assert.Equal({"Report Status"}, Answering(Sub() f.SendDebugInfoToolStripMenuItem.PerformClick()).ToArray())
        server.Kill()
        Assert.Contains("MailSubject: TrackSkull Debug Report", output.ToString())
        ' Browser records the address the menu asks to open.
        Dim browser As New Browser
        f.UserGuideonlineToolStripMenuItem.PerformClick()
        Assert.Equal("http://www.WelroNex.example/Products/TrackSkull/UserGuide.html", browser.Opened())
        f.ExitToolStripMenuItem.PerformClick()
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Sub SettingsExportThenImportRestores()
        Dim f = Opened()
        Dim file = IO.Path.Combine(dir, "mine.tss")
        ' Clicks the file dialog's Save or Open button once the dialog is running, and returns
        ' False so that Answering leaves the window for the button to close.
        Dim press = Function(w As Form)
                        Dim b = w.Controls.OfType(Of Button).FirstOrDefault(Function(x) {"Save", "Open"}.Contains(x.Text.Replace("&", "")))
                        If b IsNot Nothing Then w.BeginInvoke(New Action(AddressOf b.PerformClick))
                        Return False
                    End Function
        f.cmbRatio.SelectedIndex = 1
        f.SaveFileDialog.FileName = file
        Answering(Sub() f.ExportToolStripMenuItem.PerformClick(), press)
        ' The ratio is stored as its list index, 1.
        Assert.Contains("Ratio=1", IO.File.ReadAllText(file))
        f.cmbRatio.SelectedIndex = 0
        f.OpenFileDialog.FileName = file
        Answering(Sub() f.ImportToolStripMenuItem.PerformClick(), press)
        Assert.Equal("1:2", f.cmbRatio.Text)
    End Sub
End Class
