Option Strict On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SendDebugInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserGuideonlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Used only by the Import menu item; Export uses SaveFileDialog instead.
    ''' </summary>
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog

#Region "Declares"
    ''' <summary>
    ''' These three are declared without WithEvents, so no Handles clause can bind to their events.
    ''' Each stays Nothing until the form assigns it, and a call through one before that throws
    ''' NullReferenceException.
    ''' </summary>
    Private joystick As clsDXJoystick
    Private servoController As clsServoControl
    Private trackIR As clsTrackIR
#End Region

    ''' <summary>
    ''' Passed by bare name to ReadKey and WriteKey, but Export and Import join it to
    ''' strINIFilePath, so that path must already end with a separator.
    ''' </summary>
    Private Const SettingsFile As String = "settings.ini"
    ''' <summary>
    ''' Opened through OpenBrowser by the online user guide menu item.
    ''' </summary>
    Private Const UserGuideURL As String = "http://www.WelroNex.example/Products/TrackSkull/UserGuide.html"
    ''' <summary>True while the camera list is rebuilt, so its selection events are not acted on.</summary>
    Private fillingCameras As Boolean

#Region "Start and close"
    ''' <summary>
    ''' The order matters: the p-arrays, the three devices, the cube and drawOrigin must all exist
    ''' before RestoreSettings and updateCube use them. The port list is filled before
    ''' RestoreSettings so that a saved port name can match an item.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Initialize fills the p-arrays that the settings, the puppet tick and Servo Settings read.
        Initialize()
        servoController = New clsServoControl
        trackIR = New clsTrackIR
        joystick = New clsDXJoystick
        mainCube = New Cube(100)
        ' The cube is drawn about the picture's centre; integer division means a 301-pixel-wide
        ' box gives x = 150.
        drawOrigin = New Point(PictureBox1.Width \ 2, PictureBox1.Height \ 2)
        frmTest.FillPorts(cmbCOMPort, servoController)
        ' Selects and starts the first camera, or "None" when there is none.
        trackIR.OnNewCamera(cmbCamera)
        RestoreSettings()
        updateCube(Me)
    End Sub

    ''' <summary>
    ''' Settings are saved first, while every control still holds its value. The timers stop before
    ''' the port and devices close, so no late tick writes to a closed port or polls a released
    ''' joystick. The port is closed only if it is open.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
        tmrPuppet.Stop()
        tmrJoyStick.Stop()
        tmrRecord.Stop()
        If servoController.isConnected Then servoController.closePort()
        joystick.disconnect()
        trackIR.cleanUp()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
#End Region

#Region "Settings"
    ''' <summary>
    ''' Restores the window and Servo Settings from settings.ini. On a first run ReadKey answers "0"
    ''' for the controller, and the designer's values stay with each list at its first entry.
    ''' </summary>
    Private Sub RestoreSettings()
        Dim card As String = ReadKey(SettingsFile, "Settings", "Card")
        ' On a first run the method returns here, so no channel, filter, smoothing or source key
        ' is read, and those controls keep their designer values.
        If card = "0" Then
            cmbBaudRate.SelectedIndex = 0
            If cmbCOMPort.Items.Count > 0 Then cmbCOMPort.SelectedIndex = 0
            cmbCard.SelectedIndex = 0
            cmbFilterHT.SelectedIndex = 0
            cmbFilterJS.SelectedIndex = 0
            cmbRatio.SelectedIndex = 0
            Return
        End If
        cmbBaudRate.Text = ReadKey(SettingsFile, "Settings", "Baud")
        cmbCOMPort.Text = ReadKey(SettingsFile, "Settings", "Port")
        ' If the saved port matches no listed item, SelectedIndex stays -1, so the first port is
        ' taken instead.
        If cmbCOMPort.SelectedIndex < 0 AndAlso cmbCOMPort.Items.Count > 0 Then cmbCOMPort.SelectedIndex = 0
        ' The controller comes last so that its rules fix the baud rate, as in frmTest.
        cmbCard.Text = card
        ' These three keys hold list indexes, because SaveSettings writes SelectedIndex rather
        ' than text.
        cmbFilterHT.SelectedIndex = CInt(ReadKey(SettingsFile, "Settings", "FilterHT"))
        cmbFilterJS.SelectedIndex = CInt(ReadKey(SettingsFile, "Settings", "FilterJS"))
        cmbRatio.SelectedIndex = CInt(ReadKey(SettingsFile, "Settings", "Ratio"))
        tbSmoothing.Value = CInt(ReadKey(SettingsFile, "Settings", "Smooth"))
        ' Any value other than "Camera" selects the joystick. Setting both buttons raises
        ' Source_CheckedChanged, which leaves bolUseJoystick matching radJoystick.
        radCamera.Checked = ReadKey(SettingsFile, "Settings", "Source") = "Camera"
        radJoystick.Checked = Not radCamera.Checked
        ' Sections are named Channel0, Channel1 and so on, using the same index as the loop in
        ' SaveSettings, so the keys must stay in step between the two methods.
        For i As Integer = 0 To pEnable.Length - 1
            Dim section As String = "Channel" & i
            ' CStr of a Boolean gives "True" or "False", so only the exact text "True" checks the
            ' box.
            pEnable(i).Checked = ReadKey(SettingsFile, section, "Enable") = "True"
            pServo(i).Value = CDec(ReadKey(SettingsFile, section, "Servo"))
            pMin(i).Text = ReadKey(SettingsFile, section, "Min")
            pMax(i).Text = ReadKey(SettingsFile, section, "Max")
            pDefault(i).Text = ReadKey(SettingsFile, section, "Default")
            pReverse(i).Checked = ReadKey(SettingsFile, section, "Reverse") = "True"
        Next
        ' pValue(0) is the full eye value that EyeBrightness_Click scales by ninths.
        pValue(0).Value = CDec(ReadKey(SettingsFile, "Settings", "Eye"))
        pValue(1).Value = CDec(ReadKey(SettingsFile, "Settings", "LORUnit"))
    End Sub

    ''' <summary>
    ''' Mirrors RestoreSettings key for key: card, port and baud are saved as text, filters and
    ''' ratio as indexes, and check boxes as "True" or "False".
    ''' </summary>
    Private Sub SaveSettings()
        WriteKey(SettingsFile, "Settings", "Card", cmbCard.Text)
        WriteKey(SettingsFile, "Settings", "Port", cmbCOMPort.Text)
        WriteKey(SettingsFile, "Settings", "Baud", cmbBaudRate.Text)
        WriteKey(SettingsFile, "Settings", "FilterHT", CStr(cmbFilterHT.SelectedIndex))
        WriteKey(SettingsFile, "Settings", "FilterJS", CStr(cmbFilterJS.SelectedIndex))
        WriteKey(SettingsFile, "Settings", "Ratio", CStr(cmbRatio.SelectedIndex))
        WriteKey(SettingsFile, "Settings", "Smooth", CStr(tbSmoothing.Value))
        WriteKey(SettingsFile, "Settings", "Source", If(radCamera.Checked, "Camera", "Joystick"))
        For i As Integer = 0 To pEnable.Length - 1
            Dim section As String = "Channel" & i
            WriteKey(SettingsFile, section, "Enable", CStr(pEnable(i).Checked))
            WriteKey(SettingsFile, section, "Servo", CStr(pServo(i).Value))
            WriteKey(SettingsFile, section, "Min", pMin(i).Text)
            WriteKey(SettingsFile, section, "Max", pMax(i).Text)
            WriteKey(SettingsFile, section, "Default", pDefault(i).Text)
            WriteKey(SettingsFile, section, "Reverse", CStr(pReverse(i).Checked))
        Next
        WriteKey(SettingsFile, "Settings", "Eye", CStr(pValue(0).Value))
        WriteKey(SettingsFile, "Settings", "LORUnit", CStr(pValue(1).Value))
    End Sub

    Private Sub ExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToolStripMenuItem.Click
        ' Cancelling the dialog leaves both the file and the settings untouched.
        If SaveFileDialog.ShowDialog(Me) <> DialogResult.OK Then Return
        ' Saving first makes the copied file reflect the window as it is now, not as it was at the
        ' last close.
        SaveSettings()
        ' Overwrite is True, so an existing target file is replaced without asking.
        IO.File.Copy(strINIFilePath & SettingsFile, SaveFileDialog.FileName, True)
    End Sub

    Private Sub ImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportToolStripMenuItem.Click
        If OpenFileDialog.ShowDialog(Me) <> DialogResult.OK Then Return
        ' CreateDirectory does nothing if the folder already exists; it is needed only on a
        ' machine that has never saved settings.
        IO.Directory.CreateDirectory(strINIFilePath)
        IO.File.Copy(OpenFileDialog.FileName, strINIFilePath & SettingsFile, True)
        ' The port list is not refreshed here, so an imported port name that is not currently
        ' listed falls back to the first port.
        RestoreSettings()
    End Sub
#End Region

#Region "Head tracking"
    ''' <summary>
    ''' Both buttons raise this event on every switch, once on uncheck and once on check, and each
    ''' time the flag is read back from radJoystick.
    ''' </summary>
    Private Sub Source_CheckedChanged(sender As Object, e As EventArgs) Handles radCamera.CheckedChanged, radJoystick.CheckedChanged
        bolUseJoystick = radJoystick.Checked
        ' The guard covers events that fire before Load has created mainCube.
        If mainCube IsNot Nothing Then updateCube(Me)
    End Sub

    Private Sub cmbCamera_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCamera.SelectedIndexChanged
        ' The last item is always "None". For example, with two cameras Count is 3, so indexes 0
        ' and 1 select a camera and index 2 means None.
        If fillingCameras OrElse cmbCamera.SelectedIndex < 0 Then Return
        If cmbCamera.SelectedIndex < cmbCamera.Items.Count - 1 Then
            trackIR.selectedCameraChanged(cmbCamera.SelectedIndex)
        ElseIf trackIR.isConnected Then
            ' "None": OnNewCamera stops and closes the open camera and lists the cameras again.
            fillingCameras = True
            trackIR.OnNewCamera(cmbCamera)
            ' OnNewCamera picks the first camera, so the selection is moved back to None to match
            ' what the user chose.
            cmbCamera.SelectedIndex = cmbCamera.Items.Count - 1
            fillingCameras = False
        End If
    End Sub

    Private Sub btnCenter_Click(sender As Object, e As EventArgs) Handles btnCenter.Click
        dblMidYaw = dblYaw
        dblMidPitch = dblPitch
        dblMidRoll = dblRoll
    End Sub

    Private Sub tbSmoothing_ValueChanged(sender As Object, e As EventArgs) Handles tbSmoothing.ValueChanged
        intSmooth = tbSmoothing.Value
    End Sub

    Private Sub cmbFilterHT_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilterHT.SelectedIndexChanged
        ' The index is handed to FilterIt as the filter level for head tracking, just as iFilterJS
        ' is for the joystick.
        iFilterHT = cmbFilterHT.SelectedIndex
    End Sub

    Private Sub cmbFilterJS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFilterJS.SelectedIndexChanged
        iFilterJS = cmbFilterJS.SelectedIndex
    End Sub

    Private Sub cmbRatio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbRatio.SelectedIndexChanged
        ' The stored ratio is one-based, so the first entry gives iRatio = 1.
        iRatio = cmbRatio.SelectedIndex + 1
    End Sub

    ''' <summary>Draws FilterIt's four levels over -1..1 in the cube's picture.</summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Dim w As Integer = PictureBox1.Width, h As Integer = PictureBox1.Height
        ' Draws into a new bitmap the size of the picture box, so the graph replaces whatever the
        ' box was showing.
        Dim bmp As New Bitmap(w, h)
        Dim colors() As Color = {Color.Black, Color.Blue, Color.Green, Color.Red}
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawLine(Pens.Gray, 0, h \ 2, w, h \ 2)
            g.DrawLine(Pens.Gray, w \ 2, 0, w \ 2, h)
            For level As Integer = 0 To 3
                Dim pts(w - 1) As PointF
                For x As Integer = 0 To w - 1
                    ' Pixel column x maps to -1..1; with w = 201, x = 100 gives 0. The output is
                    ' flipped so that 1 lands at the top (y = 0), -1 at the bottom (y = h - 1) and
                    ' 0 at the middle row.
                    pts(x) = New PointF(x, CSng((1 - FilterIt(x / (w - 1) * 2 - 1, level)) * (h - 1) / 2))
                Next
                Using pen As New Pen(colors(level)), brush As New SolidBrush(colors(level))
                    g.DrawLines(pen, pts)
                    ' The legend reuses cmbFilterHT's first four items as labels, placed 14 pixels
                    ' apart, so that list must hold at least four entries.
                    g.DrawString(cmbFilterHT.Items(level).ToString, Font, brush, 4, 4 + level * 14)
                End Using
            Next
        End Using
        PictureBox1.Image = bmp
    End Sub

    Private Sub tmrFPS_Tick(sender As Object, e As EventArgs) Handles tmrFPS.Tick
        ' frameCountTMR counts the camera's frames since the last tick.
        txt_FPS.Text = CStr(frameCountTMR * 1000 \ tmrFPS.Interval) & " FPS"
        ' This handler only shows lblNoDots; it never hides it.
        If frameCountTMR = 0 Then lblNoDots.Visible = True
        ' The count is reset so that each tick measures only its own interval.
        frameCountTMR = 0
    End Sub
#End Region

#Region "Joystick"
    Private Sub btnJSConnect_Click(sender As Object, e As EventArgs) Handles btnJSConnect.Click
        If bolJoystickConnected Then
            ' The timer stops before the device is released, so no poll reaches a disconnected
            ' joystick.
            tmrJoyStick.Stop()
            joystick.disconnect()
            bolJoystickConnected = False
            lblJSStatus.Text = "Currently not" & vbCrLf & "connected..."
            btnJSConnect.Text = "Connect"
        ElseIf joystick.connect() Then
            bolJoystickConnected = True
            lblJSStatus.Text = "Connected"
            btnJSConnect.Text = "Disconnect"
            tmrJoyStick.Start()
        Else
            ' A failed connect leaves bolJoystickConnected False and the timer stopped, so the
            ' button still offers Connect.
            lblJSStatus.Text = "No joystick" & vbCrLf & "found"
        End If
    End Sub

    Private Sub tmrJoyStick_Tick(sender As Object, e As EventArgs) Handles tmrJoyStick.Tick
        ' While a recording replays, live joystick input is ignored, so it cannot overwrite the
        ' recorded axes and buttons.
        If bolRePlay Then Return
        joystick.poll()
        For i As Integer = 0 To 2
            ' A raw reading of 0 becomes -1, maxJSValue becomes 1 and half of maxJSValue becomes
            ' 0; the result then passes through FilterIt at the joystick filter level.
            dblAxis(i) = FilterIt(joystick.Axis(i) / maxJSValue * 2 - 1, iFilterJS)
            bolBtns(i) = joystick.Buttons(i)
        Next
        ShowJoystick()
        ' Joystick axes redraw the cube only when the joystick is the selected source; otherwise
        ' they only update the bars.
        If bolUseJoystick Then updateCube(Me)
    End Sub

    ''' <summary>Axis bars and labels, and each button's panel lit while it is down.</summary>
    Private Sub ShowJoystick()
        Dim bars() As TrackBar = {tbAxisA, tbAxisB, tbAxisC}
        Dim labels() As Label = {lblAxisA, lblAxisB, lblAxisC}
        Dim panels() As Panel = {pnl1, pnl2, pnl3}
        For i As Integer = 0 To 2
            ' The value is clamped to -1..1 and scaled to 0..100, so -1 gives 0, 0 gives 50 and
            ' 0.5 gives 75. The label beside the bar shows the unclamped value.
            bars(i).Value = CInt((Math.Max(-1, Math.Min(1, dblAxis(i))) + 1) * 50)
            labels(i).Text = dblAxis(i).ToString("0.00")
            panels(i).BackColor = If(bolBtns(i), Color.Red, Color.Gainsboro)
        Next
    End Sub
#End Region

#Region "Puppet mode"
    Private Sub cmbCard_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCard.SelectedIndexChanged
        ' Reuses frmTest's routines, so both forms apply the same controller and baud rules.
        frmTest.ApplyControllerRules(cmbCard, cmbBaudRate, servoController)
    End Sub

    Private Sub cmbCOMPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCOMPort.SelectedIndexChanged
        frmTest.PortChanged(cmbCOMPort, cmbBaudRate)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        frmTest.FillPorts(cmbCOMPort, servoController)
        ' The earlier selection is not kept; the first port found is selected after every refresh.
        If cmbCOMPort.Items.Count > 0 Then cmbCOMPort.SelectedIndex = 0
    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click
        If bolPuppet Then
            ' Disconnecting undoes the connect steps in reverse order: the timer stops first so no
            ' tick writes to a closing port, then the BattleSwitch goes off before slot 9 is set
            ' to 0. The port closes only after the final DMX and LOR commands have been sent.
            tmrPuppet.Stop()
            bolPuppet = False
            If IsBoC() AndAlso pEnable(10).Checked Then servoController.toggleBattleSwitch_Off(CInt(pServo(10).Value))
            If IsBoC() AndAlso pEnable(9).Checked Then
                servoController.toggleBOC8bit(CInt(pServo(9).Value), 0)
                servoController.sendDMX()
            End If
            If servoController.selectedCard.StartsWith("LOR") Then servoController.LORStop()
            servoController.closePort()
            ' Slot 12 only controls whether Helmsman is told to resume here and to stop on
            ' connect.
            If pEnable(12).Checked Then TellHelmsman(HelmsmanResume)
            lblStatus.Text = "Currently not connected..."
            btnConnect.Text = "Connect"
        ElseIf frmTest.ConnectController(cmbCard, cmbCOMPort, cmbBaudRate, servoController) Then
            If IsBoC() AndAlso pEnable(9).Checked Then
                ' Slot 9 is driven to 255 and sent at once, before the BattleSwitch in slot 10 is
                ' turned on.
                servoController.toggleBOC8bit(CInt(pServo(9).Value), 255)
                servoController.sendDMX()
            End If
            If IsBoC() AndAlso pEnable(10).Checked Then servoController.toggleBattleSwitch_On(CInt(pServo(10).Value))
            If servoController.selectedCard.StartsWith("LOR") Then servoController.LORStart()
            If pEnable(12).Checked Then TellHelmsman(HelmsmanStop)
            bolPuppet = True
            lblStatus.Text = "Connected to " & cmbCard.Text & " on " & cmbCOMPort.Text
            btnConnect.Text = "Disconnect"
            tmrPuppet.Start()
        End If
    End Sub

    ''' <summary>The power relay and the BattleSwitch are options of the Talnoren BoC only.</summary>
    Private Function IsBoC() As Boolean
        ' This is an exact text match, so any other DMX card returns False.
        Return servoController.selectedCard = "DMX BoC"
    End Function

    Private Sub btnPuppetOptions_Click(sender As Object, e As EventArgs) Handles btnPuppetOptions.Click
        dlgPuppetOptions.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Channel 0..8's value in -1..1: X, Y, Z are yaw, pitch and roll, JS1..3 the joystick's axes,
    ''' JSB1..3 its buttons (1 while down, -1 while up).
    ''' </summary>
    Public Shared Function ChannelValue(ByVal channel As Integer) As Double
        ' Valid for channels 0..8 only; 6..8 read bolBtns(0..2), so any other value indexes
        ' outside that array.
        Select Case channel
            Case 0 : Return valueX_Yaw
            Case 1 : Return valueY_Pitch
            Case 2 : Return valueZ_Roll
            Case 3, 4, 5 : Return dblAxis(channel - 3)
            Case Else : Return If(bolBtns(channel - 6), 1, -1)
        End Select
    End Function

    ''' <summary>
    ''' A value in -1..1 becomes a position from Min (-1) through Default (0) to Max (1), reversed
    ''' where Reverse is checked and held within Min and Max. The buttons, with no Default, go
    ''' from Min to Max.
    ''' </summary>
    Public Shared Function ChannelPosition(ByVal channel As Integer, ByVal value As Double) As Integer
        ' CInt on a box whose text is not a number throws InvalidCastException, and that exception
        ' escapes to the puppet tick or the recording tick.
        Dim min As Integer = CInt(pMin(channel).Text)
        Dim max As Integer = CInt(pMax(channel).Text)
        ' Buttons only ever reach -1 or 1, so their midpoint (for example 1500 for Min 1000 and
        ' Max 2000) is never actually output.
        Dim dflt As Integer = If(channel >= 6, (min + max) \ 2, CInt(pDefault(channel).Text))
        ' The value is reversed before clamping, so a reversed 1.2 is still held at Min.
        If pReverse(channel).Checked Then value = -value
        value = Math.Max(-1, Math.Min(1, value))
        ' Each side scales separately. With Min 1000, Default 1200 and Max 2000, a value of 0.5
        ' gives 1200 + 0.5 × 800 = 1600, and -0.5 gives 1200 - 0.5 × 200 = 1100.
        If value >= 0 Then Return CInt(dflt + value * (max - dflt))
        Return CInt(dflt + value * (dflt - min))
    End Function

    Private Sub tmrPuppet_Tick(sender As Object, e As EventArgs) Handles tmrPuppet.Tick
        For i As Integer = 0 To 8
            ' Each enabled slot 0..8 is sent on its own Servo number. During replay ChannelValue
            ' returns the recorded values, so the replay drives the controller too.
            If pEnable(i).Checked Then servoController.moveOneServo(CInt(pServo(i).Value), ChannelPosition(i, ChannelValue(i)))
        Next
        ' DMX cards get one sendDMX per tick after all the moves, rather than one per servo.
        If servoController.selectedCard.StartsWith("DMX") Then servoController.sendDMX()
        ' LOR's heartbeat.
        If servoController.selectedCard.StartsWith("LOR") Then servoController.LORPing()
    End Sub
#End Region

#Region "Recording"
    Private Sub picBrowse_Click(sender As Object, e As EventArgs) Handles picBrowse.Click
        If LoadAudioFile.ShowDialog(Me) <> DialogResult.OK Then Return
        wmPlayer.URL = LoadAudioFile.FileName
        ' Once set, this flag makes ClockMS and StartClock use the player.
        audioLoaded = True
        lblRecording.Text = "Audio: " & IO.Path.GetFileName(LoadAudioFile.FileName)
    End Sub

    Private Sub rbAudioSync_CheckedChanged(sender As Object, e As EventArgs) Handles rbAudioSync.CheckedChanged
        ' Time adjust only applies to the free-running clock, so its field is disabled while
        ' syncing to audio.
        numTimeAdj.Enabled = Not rbAudioSync.Checked
    End Sub

    ''' <summary>Milliseconds since the start: the audio's position with Sync with Audio, else timeTotal.</summary>
    Private Function ClockMS() As Double
        ' currentPosition is in seconds. If sync is chosen but no audio is loaded, the stopwatch
        ' is used instead.
        If rbAudioSync.Checked AndAlso audioLoaded Then Return wmPlayer.Ctlcontrols.currentPosition * 1000
        Return timeTotal.Elapsed.TotalMilliseconds
    End Function

    ''' <summary>The reading that a time falls in: one every dblWaitMS, the last row at most.</summary>
    Public Shared Function ReadingIndex(ByVal ms As Double) As Integer
        ' With a dblWaitMS of 50, a time of 1234 ms gives row 24. Past the array's last row the
        ' index stays there, so a long recording keeps overwriting that final row.
        Return CInt(Math.Min(Math.Floor(ms / dblWaitMS), dblReadings.GetUpperBound(0)))
    End Function

    ''' <summary>
    ''' Shared by recording and replay. The audio is stopped and then played so it starts from the
    ''' beginning together with the stopwatch.
    ''' </summary>
    Private Sub StartClock(ByVal what As String)
        timeTotal.Restart()
        If audioLoaded Then
            wmPlayer.Ctlcontrols.stop()
            wmPlayer.Ctlcontrols.play()
        End If
        ' The tick interval is dblWaitMS rounded; a Timer rejects an Interval below 1, so
        ' dblWaitMS must round to at least 1.
        tmrRecord.Interval = CInt(dblWaitMS)
        tmrRecord.Start()
        lblRecording.Text = what
    End Sub

    Private Sub picStart_Click(sender As Object, e As EventArgs) Handles picStart.Click
        ' Recording cannot start while recording or replaying is already under way.
        If bolRecord OrElse bolRePlay Then Return
        intReadings = 0
        intReadingsTotal = 0
        bolRecord = True
        StartClock("Recording...")
    End Sub

    Private Sub picStop_Click(sender As Object, e As EventArgs) Handles picStop.Click
        tmrRecord.Stop()
        timeTotal.Stop()
        If audioLoaded Then wmPlayer.Ctlcontrols.stop()
        ' Rows 0 through intReadingsTotal are filled, hence the + 1. Stopping a replay just shows
        ' "Stopped".
        lblRecording.Text = If(bolRecord, "Recorded " & (intReadingsTotal + 1) & " readings", "Stopped")
        bolRecord = False
        bolRePlay = False
    End Sub

    Private Sub picReplay_Click(sender As Object, e As EventArgs) Handles picReplay.Click
        ' A recording that reached only row 0 counts as empty and cannot be replayed.
        If bolRecord OrElse bolRePlay OrElse intReadingsTotal = 0 Then Return
        bolRePlay = True
        StartClock("Replaying...")
    End Sub

    Private Sub tmrRecord_Tick(sender As Object, e As EventArgs) Handles tmrRecord.Tick
        ' Ticks can fall late and skip rows, so the index comes from the clock rather than from
        ' counting ticks.
        Dim index As Integer = ReadingIndex(ClockMS())
        If bolRecord Then
            ' Every reading up to now takes the current values, so none is left empty.
            For row As Integer = If(intReadings = 0, 0, intReadings + 1) To index
                For channel As Integer = 0 To 8
                    dblReadings(row, channel) = ChannelValue(channel)
                Next
            Next
            intReadings = index
            intReadingsTotal = index
        ElseIf bolRePlay Then
            ' Once the clock passes the last recorded row, replay ends through the same path as
            ' the Stop button, which also clears bolRePlay.
            If index > intReadingsTotal Then
                picStop_Click(Nothing, EventArgs.Empty)
                Return
            End If
            valueX_Yaw = dblReadings(index, 0)
            valueY_Pitch = dblReadings(index, 1)
            valueZ_Roll = dblReadings(index, 2)
            For i As Integer = 0 To 2
                dblAxis(i) = dblReadings(index, 3 + i)
                ' Buttons are recorded as 1 or -1, so any positive stored value means the button
                ' was down.
                bolBtns(i) = dblReadings(index, 6 + i) > 0
            Next
            intReadings = index
            ShowJoystick()
            updateCube(Me)
        End If
    End Sub

    ''' <summary>
    ''' One line a reading: its time in seconds, stretched by the % adjustment, then the nine values.
    ''' </summary>
    Public Shared Sub ExportRecording(ByVal fileName As String, ByVal adjustPercent As Double)
        Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        Using w As New IO.StreamWriter(fileName)
            For row As Integer = 0 To intReadingsTotal
                ' Time is row × dblWaitMS stretched by the percentage; for example, row 20 with 50
                ' ms and +10 % gives 20 × 50 × 1.1 / 1000 = 1.100 s. The invariant culture keeps a
                ' dot as the decimal mark, and values are separated by tabs.
                Dim line As String = (row * dblWaitMS * (1 + adjustPercent / 100) / 1000).ToString("0.000", inv)
                For channel As Integer = 0 To 8
                    line &= vbTab & dblReadings(row, channel).ToString("0.0000", inv)
                Next
                w.WriteLine(line)
            Next
        End Using
    End Sub

    Private Sub picSave_Click(sender As Object, e As EventArgs) Handles picSave.Click
        Using dlg As New SaveFileDialog With {.Filter = "Text file (.txt)|*.txt", .FileName = "TrackSkull.txt"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            ' Without Time Adjust the percentage is 0, so times are written unstretched. If
            ' nothing has been recorded, the single row 0 is still written.
            ExportRecording(dlg.FileName, If(rbTimeAdjust.Checked, CDbl(numTimeAdj.Value), 0))
            lblRecording.Text = "Exported " & (intReadingsTotal + 1) & " readings"
        End Using
    End Sub
#End Region

#Region "Eyes"
    Private Sub lblBright_Click(sender As Object, e As EventArgs) Handles lblBright.Click
        ' Opens the eye menu just below the label.
        mnuContextEYES.Show(lblBright, New Point(0, lblBright.Height))
    End Sub

    Private Sub EyeColor_Click(sender As Object, e As EventArgs) Handles RedROr1ToolStripMenuItem.Click, GreenGOr2ToolStripMenuItem.Click,
        BlueBOr3ToolStripMenuItem.Click, AmberAOr4ToolStripMenuItem.Click, OrangeOOr5ToolStripMenuItem.Click, CyanCOr6ToolStripMenuItem.Click,
        MagentaMOr7ToolStripMenuItem.Click, PurplePOr8ToolStripMenuItem.Click, TealTOr9ToolStripMenuItem.Click, BlackBOr0ToolStripMenuItem.Click
        ' The eye acts only while Eye Color is enabled in Servo Settings.
        If Not pEnable(11).Checked Then Return
        ' items and colors are parallel arrays, so the Nth menu item sends the Nth color; keep
        ' both in the same order.
        Dim items() As ToolStripMenuItem = {RedROr1ToolStripMenuItem, GreenGOr2ToolStripMenuItem, BlueBOr3ToolStripMenuItem, AmberAOr4ToolStripMenuItem,
            OrangeOOr5ToolStripMenuItem, CyanCOr6ToolStripMenuItem, MagentaMOr7ToolStripMenuItem, PurplePOr8ToolStripMenuItem, TealTOr9ToolStripMenuItem,
            BlackBOr0ToolStripMenuItem}
        Dim colors() As Color = {Color.Red, Color.Lime, Color.Blue, Color.FromArgb(255, 191, 0), Color.FromArgb(255, 128, 0), Color.Cyan,
            Color.Magenta, Color.Purple, Color.Teal, Color.Black}
        ' The sender is always one of the ten wired items, so IndexOf finds it.
        Dim c As Color = colors(Array.IndexOf(items, sender))
        ' Servo number 11 is the eye's channel, and the color's R, G and B components are sent as
        ' three values.
        servoController.setEyeColors(CInt(pServo(11).Value), c.R, c.G, c.B)
        servoController.sendDMX()
        lblBright.BackColor = c
    End Sub

    ''' <summary>Brightness n (0..9, the number in the item's text) sends n ninths of the eye value.</summary>
    Private Sub EyeBrightness_Click(sender As Object, e As EventArgs) Handles Off0ToolStripMenuItem.Click, SlowStrobe1ToolStripMenuItem.Click,
        FastStrobe2ToolStripMenuItem.Click, Dimmest3ToolStripMenuItem.Click, Dimmer4ToolStripMenuItem.Click, Dim5ToolStripMenuItem.Click,
        Moderate6ToolStripMenuItem.Click, Bright7ToolStripMenuItem.Click, Brighter8ToolStripMenuItem.Click, Brightest9ToolStripMenuItem.Click
        If Not pEnable(11).Checked Then Return
        Dim text As String = CType(sender, ToolStripMenuItem).Text
        ' Takes the single character after the first "(" in the item's text, so each item must
        ' contain "(" followed by a digit.
        Dim n As Integer = CInt(text.Substring(text.IndexOf("(") + 1, 1))
        ' The division is floating-point before CInt rounds. With pValue(0) = 255, n = 5 gives
        ' 141.67, which rounds to 142; n = 9 gives the full 255 and n = 0 gives 0.
        servoController.setEyeBrightness(CInt(pServo(11).Value), CInt(n * pValue(0).Value / 9))
        servoController.sendDMX()
        lblBright.Text = CStr(n)
    End Sub

    ''' <summary>
    ''' A letter or digit (top row or keypad) does what the eye item with that key in its text does.
    ''' The key is left unhandled, so the window's fields still get it.
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Dim code As Integer = CInt(e.KeyCode)
        ' Keypad digits are shifted onto the top-row digit codes, so both rows of keys act the
        ' same.
        If e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then code -= Keys.NumPad0 - Keys.D0
        ' Digit and letter key codes equal the character codes of '0'..'9' and uppercase 'A'..'Z',
        ' so NumPad5 becomes "(5)".
        Dim key As String = "(" & ChrW(code) & ")"
        For Each menu As ToolStripMenuItem In {ToolStripMenuItem1, BrightnessKeyToolStripMenuItem}
            For Each item As ToolStripItem In menu.DropDownItems
                ' Every item in both menus whose text ends with the key is clicked, running the
                ' same handlers as a mouse click, so a key found in both menus fires both.
                If item.Text.EndsWith(key) Then item.PerformClick()
            Next
        Next
    End Sub
#End Region

#Region "Menus"
    Private Sub TestCommunicationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestCommunicationToolStripMenuItem.Click
        ' Using disposes the dialog once it closes, so each open creates a new form.
        Using test As New frmTest
            test.ShowDialog(Me)
        End Using
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Using about As New dlgRegAbout
            about.ShowDialog(Me)
        End Using
    End Sub

    Private Sub DebugToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebugToolStripMenuItem.Click
        debugToFile = Not debugToFile
        ' The check mark is set from the flag, so the two always agree.
        DebugToolStripMenuItem.Checked = debugToFile
    End Sub

    Private Sub SendDebugInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SendDebugInfoToolStripMenuItem.Click
        Try
            ' The report text comes from ExceptionScrubber applied to a freshly created exception.
            SendEmail("reports@WelroNex.example", "TrackSkull Debug Report", New clsThreadExceptionHandler().ExceptionScrubber(New Exception("Debug report")))
            MessageBox.Show("The debug report has been sent.", "Report Status")
        Catch ex As Exception
            ' Any failure while building or sending the report, not only a network error, ends
            ' here with this message.
            MessageBox.Show("Unable to send the debug report, please make sure you are connected to the internet.", "Report Status")
        End Try
    End Sub

    Private Sub UserGuideonlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserGuideonlineToolStripMenuItem.Click
        OpenBrowser(UserGuideURL)
    End Sub
#End Region

End Class
