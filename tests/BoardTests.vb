''' <summary>Test Communication, the servo controllers' bytes and the DMX frames, on the stand-ins.</summary>
Public Class BoardTests
    Implements IDisposable
    Private ReadOnly board As New Board
    Private ReadOnly dmxLog As String = IO.Path.GetTempFileName()

    Public Sub New()
        Initialize()
        Environment.SetEnvironmentVariable("TRACKSKULL_DMX", dmxLog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        board.Dispose()
        Environment.SetEnvironmentVariable("TRACKSKULL_DMX", Nothing)
    End Sub

    ''' <summary>The DMX log's frames, each as its bytes.</summary>
    Private Function Frames() As List(Of Byte())
        Return IO.File.ReadAllLines(dmxLog).Where(Function(l) l.StartsWith("W ")).
            Select(Function(l) l.Substring(l.IndexOf(":") + 1).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(h) Convert.ToByte(h, 16)).ToArray()).ToList()
    End Function

    Private Function Connected(ByVal card As String, Optional ByVal port As String = Nothing) As clsServoControl
        Dim s As New clsServoControl With {.selectedCard = card}
        Assert.True(s.openPort(If(port, board.Port), 9600))
        Return s
    End Function

    <Fact>
    Sub TestCommunicationMovesAServoAndReconnects()
        Dim f As New frmTest
        f.Show()
        Dim ports = CType(f.Controls.Find("cmbCOMPort", True)(0), ComboBox)
        ports.Items.Add(board.Port)
        ports.SelectedItem = board.Port
        f.cmbController.SelectedItem = "miniSSC"
        For round As Integer = 1 To 2
            f.btnConnect.PerformClick()
            Assert.True(f.btnGo.Enabled)
            f.txtServo.Text = "2"
            f.txtPosition.Text = CStr(126 + round)
            f.btnGo.PerformClick()
            If round = 2 Then
                f.txtServo.Text = ""
                Assert.Equal({"Missing values"}, Answering(Sub() f.btnGo.PerformClick()).ToArray())
                f.txtServo.Text = "2" : f.txtPosition.Text = "abc"
                Assert.Equal({"Invalid values"}, Answering(Sub() f.btnGo.PerformClick()).ToArray())
            End If
            f.btnDisconnect.PerformClick()
        Next
        f.Close()
        Assert.Equal("ff 02 7f ff 02 80", board.Received())
    End Sub

    <Fact>
    Sub EachSerialControllerSendsItsCommand()
        Dim cases = {
            ({"miniSSC", "250", "ff 01 fa"}),
            ({"SV203", "250", "42 44 30 0d 53 56 32 4d 32 35 31 0d"}),
            ({"Parallax", "750", "21 53 43 01 00 ee 02 0d 00 00 00"}),
            ({"Pololu", "3000", "80 01 01 01 00 80 01 04 01 17 38"}),
            ({"SSC32", "1500", "23 31 20 50 31 35 30 30 0d"}),
            ({"LOR", "50", "00 01 03 80 80 00"}),
            ({"LOR (DMX)", "127", "00 01 03 7f 80 00"})}
        For Each c In cases
            board.Clear()
            Dim s = Connected(c(0))
            s.moveOneServo(1, CInt(c(1)))
            s.closePort()
            Assert.Equal(c(0) & ": " & c(2), c(0) & ": " & board.Received())
        Next
    End Sub

    <Fact>
    Sub ParallaxIsSwitchedTo38400First()
        Dim s As New clsServoControl With {.selectedCard = "Parallax"}
        s.setParallax38K4(board.Port)
        Assert.Equal("21 53 43 53 42 52 01 0d", board.Received())
    End Sub

    <Fact>
    Sub ARepeatedPositionIsNotSentAgain()
        Dim s = Connected("miniSSC")
        s.moveOneServo(3, 10)
        s.moveOneServo(3, 10)
        s.moveOneServo(3, 11)
        s.closePort()
        Assert.Equal("ff 03 0a ff 03 0b", board.Received())
        ' A new connection forgets the last positions.
        s = Connected("miniSSC")
        s.moveOneServo(3, 11)
        s.closePort()
        Assert.Equal("ff 03 0a ff 03 0b ff 03 0b", board.Received())
    End Sub

    <Fact>
    Sub DmxFramesCarryEachChannelInPlace()
        Dim s As New clsServoControl
        Assert.True(s.getENTTECs)
        s.selectedCard = "DMX 16bit"
        Assert.True(s.openPort("ENTTEC_Open"))
        s.moveOneServo(10, 1000)
        s.sendDMX()
        Assert.True(s.openPort("ENTTEC_Pro"))
        s.selectedCard = "DMX 8bit"
        s.moveOneServo(5, 200)
        s.sendDMX()
        s.closePort()
        Dim open = Frames()(0), pro = Frames()(1)
        Assert.Equal(513, open.Length)
        Assert.Equal({0, 3, 232}, {open(0), open(10), open(11)}.Select(Function(b) CInt(b)).ToArray())
        Assert.Contains("BREAK", IO.File.ReadAllLines(dmxLog))
        ' The Pro's packet: 7E, label 6, length 513 (LSB first), the frame, E7; channel 5 after its start code.
        Assert.Equal({&H7E, 6, 1, 2, 0, 200, 3, 232, &HE7}, {pro(0), pro(1), pro(2), pro(3), pro(4), pro(4 + 5), pro(4 + 10), pro(4 + 11), pro(517)}.Select(Function(b) CInt(b)).ToArray())
    End Sub

    <Fact>
    Sub NoEnttecWithoutTheDevice()
        Environment.SetEnvironmentVariable("TRACKSKULL_DMX", Nothing)
        Assert.False(New clsServoControl().getENTTECs)
    End Sub

    <Fact>
    Sub FileTestCommunicationOpensTheTestWindow()
        Dim m As New frmMain
        m.Show()
        Dim shown As Form = Nothing
        Answering(Sub() m.TestCommunicationToolStripMenuItem.PerformClick(), Function(w)
                                                                                 shown = w
                                                                                 Return True
                                                                             End Function)
        m.Close()
        Assert.Equal("Test Communication", shown.Text)
        ' Closed and disposed at once, not left to the finalizer.
        Assert.True(shown.IsDisposed)
    End Sub
End Class
