Imports System.IO.Ports

Public Class clsServoControl
    Private _port As SerialPort = New SerialPort()
    Private _comPort As String
    Private _curCard As String
    ''' <summary>
    ''' One DMX object serves both ENTTEC modes and every DMX channel write in this class.
    ''' </summary>
    Private _openDMX As clsDMX = New clsDMX

    Private _intMax As Integer
    Private _intMin As Integer

    ''' <summary>
    ''' Bound 128 gives 129 slots, so servo numbers 0 to 128 are valid; moveOneServo throws
    ''' IndexOutOfRangeException outside that range.
    ''' </summary>
    Private _prevVal() As Integer = New Integer(128) {}

    Private _unit As Byte

    Public Sub New()
        _comPort = ""
    End Sub

    ''' <summary>
    ''' Any port name starting with "ENTTEC" reports the DMX connection; any other name reports the
    ''' serial port state.
    ''' </summary>
    Public ReadOnly Property isConnected() As Boolean
        Get
            If (_comPort.StartsWith("ENTTEC")) Then
                Return _openDMX.Connected()
            End If
            Return _port.IsOpen()
        End Get
    End Property

    Public ReadOnly Property getPorts() As String()
        Get
            Return SerialPort.GetPortNames()
        End Get
    End Property

    Public ReadOnly Property getENTTECs() As Boolean
        Get
            ' Opens a DMX device and closes it at once, only to test whether one can be opened.
            If Not (_openDMX.Init(False, False)) Then
                Return False
            End If
            _openDMX.Done(False)
            Return True
        End Get
    End Property

    Public Property selectedCard() As String
        Get
            Return _curCard
        End Get
        Set(value As String)
            _curCard = value
        End Set
    End Property

    Public Property selectedPort() As String
        Get
            Return _comPort
        End Get
        Set(value As String)
            _comPort = value
        End Set
    End Property
    Public Property minValue() As Integer
        Get
            Return _intMin
        End Get
        Set(value As Integer)
            _intMin = value
        End Set
    End Property
    Public Property maxValue() As Integer
        Get
            Return _intMax
        End Get
        Set(value As Integer)
            _intMax = value
        End Set
    End Property

    Public Function openPort(ByVal CommPort As String, Optional ByVal BaudRate As Integer = 9600) As Boolean
        Dim i As Integer

        ' -1 differs from every non-negative position, so the first move to each servo after
        ' opening is always sent.
        For i = 0 To 128
            _prevVal(i) = -1
        Next
        ' This is the unit byte for the LOR packets. Convert.ToByte throws OverflowException for
        ' values outside 0 to 255.
        _unit = Convert.ToByte(modVarsFunc.pValue(1).Value)
        _comPort = CommPort
        ' Only these exact names open DMX, while isConnected and closePort test just the "ENTTEC"
        ' prefix.
        If CommPort = "ENTTEC_Open" Then
            ' An open DMX device is closed first, so a reopen can switch between the Open and Pro
            ' modes.
            If _openDMX.Connected Then
                _openDMX.Done(False)
            End If
            If _openDMX.Init(False, True) Then
                Return True
            Else
                Return False
            End If
        ElseIf CommPort = "ENTTEC_Pro" Then
            If _openDMX.Connected Then
                _openDMX.Done(False)
            End If
            If _openDMX.Init(True, True) Then
                Return True
            Else
                Return False
            End If
        Else

            With _port
                ' Close first, because SerialPort will not accept a new PortName while it is open.
                If .IsOpen Then .Close()

                .PortName = CommPort
                .BaudRate = BaudRate
                .Parity = Parity.None
                .DataBits = 8
                .RtsEnable = False

                ' Cougars use DTR for 5 volts on serial port
                If _curCard = "Parallax" Then
                    .StopBits = StopBits.Two
                    .DtrEnable = False
                Else
                    .StopBits = StopBits.One
                    .DtrEnable = True
                End If

                ' A missing or busy port returns False rather than throwing.
                Try
                    .Open()
                Catch ex As Exception
                    Return False
                End Try

                openPort = True
            End With
            ' Drops any bytes already waiting in the receive buffer.
            _port.DiscardInBuffer()

        End If
    End Function

    Public Sub closePort()
        If _comPort.StartsWith("ENTTEC") Then
            If _openDMX.Connected Then
                _openDMX.Done(True)
            End If
        Else

            If _port.IsOpen Then
                _port.Close()
            End If
        End If
    End Sub
    Public Sub toggleBOC8bit(ByVal servo As Integer, ByVal pos As Integer)
        ' GetBytes(...)(0) is the low byte on little-endian Windows, so pos wraps above 255: 300
        ' sends 44.
        _openDMX.updateDMX(servo, BitConverter.GetBytes(pos)(0))
    End Sub
    Public Sub setEyeColors(ByVal servo As Integer, ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)
        ' The colours go to the three channels after servo; channel servo itself is not written
        ' here.
        _openDMX.updateDMX(servo + 1, BitConverter.GetBytes(red)(0))
        _openDMX.updateDMX(servo + 2, BitConverter.GetBytes(green)(0))
        _openDMX.updateDMX(servo + 3, BitConverter.GetBytes(blue)(0))

    End Sub

    Public Sub setEyeBrightness(ByVal servo As Integer, ByVal value As Integer)
        _openDMX.updateDMX(servo, BitConverter.GetBytes(value)(0))
    End Sub

    ''' <summary>
    ''' This makes 21 steps from 250 to 1250, 50 apart. Each step waits about 0.1 s before the DMX
    ''' frame is sent, so the whole move takes about 2.1 s.
    ''' </summary>
    Public Sub toggleBattleSwitch_On(ByVal servo As Integer)
        moveOneServo(servo, 250)
        sendDMXwWait()
        moveOneServo(servo, 300)
        sendDMXwWait()
        moveOneServo(servo, 350)
        sendDMXwWait()
        moveOneServo(servo, 400)
        sendDMXwWait()
        moveOneServo(servo, 450)
        sendDMXwWait()
        moveOneServo(servo, 500)
        sendDMXwWait()
        moveOneServo(servo, 550)
        sendDMXwWait()

        moveOneServo(servo, 600)
        sendDMXwWait()
        moveOneServo(servo, 650)
        sendDMXwWait()
        moveOneServo(servo, 700)
        sendDMXwWait()
        moveOneServo(servo, 750)
        sendDMXwWait()
        moveOneServo(servo, 800)
        sendDMXwWait()
        moveOneServo(servo, 850)
        sendDMXwWait()
        moveOneServo(servo, 900)
        sendDMXwWait()

        moveOneServo(servo, 950)
        sendDMXwWait()
        moveOneServo(servo, 1000)
        sendDMXwWait()
        moveOneServo(servo, 1050)
        sendDMXwWait()
        moveOneServo(servo, 1100)
        sendDMXwWait()
        moveOneServo(servo, 1150)
        sendDMXwWait()
        moveOneServo(servo, 1200)
        sendDMXwWait()
        moveOneServo(servo, 1250)
        sendDMXwWait()
    End Sub

    ''' <summary>
    ''' The same 21 steps in reverse, from 1250 down to 250.
    ''' </summary>
    Public Sub toggleBattleSwitch_Off(ByVal servo As Integer)

        moveOneServo(servo, 1250)
        sendDMXwWait()
        moveOneServo(servo, 1200)
        sendDMXwWait()
        moveOneServo(servo, 1150)
        sendDMXwWait()
        moveOneServo(servo, 1100)
        sendDMXwWait()
        moveOneServo(servo, 1050)
        sendDMXwWait()
        moveOneServo(servo, 1000)
        sendDMXwWait()
        moveOneServo(servo, 950)
        sendDMXwWait()

        moveOneServo(servo, 900)
        sendDMXwWait()
        moveOneServo(servo, 850)
        sendDMXwWait()
        moveOneServo(servo, 800)
        sendDMXwWait()
        moveOneServo(servo, 750)
        sendDMXwWait()
        moveOneServo(servo, 700)
        sendDMXwWait()
        moveOneServo(servo, 650)
        sendDMXwWait()
        moveOneServo(servo, 600)
        sendDMXwWait()

        moveOneServo(servo, 550)
        sendDMXwWait()
        moveOneServo(servo, 500)
        sendDMXwWait()
        moveOneServo(servo, 450)
        sendDMXwWait()
        moveOneServo(servo, 400)
        sendDMXwWait()
        moveOneServo(servo, 350)
        sendDMXwWait()
        moveOneServo(servo, 300)
        sendDMXwWait()
        moveOneServo(servo, 250)
        sendDMXwWait()

    End Sub
    ''' <summary>
    ''' Elapsed.Ticks counts 100 ns units, so 1,000,000 ticks is 0.1 s. DoEvents keeps the form
    ''' responsive, but other event handlers can run during the wait.
    ''' </summary>
    Public Sub Wait()
        Dim myStopwatch As New Stopwatch()
        myStopwatch.Start()
        While (myStopwatch.Elapsed.Ticks < 1000000)
            System.Windows.Forms.Application.DoEvents()
        End While
        myStopwatch.Stop()
    End Sub

    ''' <summary>
    ''' The write is skipped when pos equals the last value recorded for this servo, so repeated
    ''' positions send nothing.
    ''' </summary>
    Public Sub moveOneServo(ByVal servo As Integer, ByVal pos As Integer)
        If _prevVal(servo) <> pos Then
            Select Case _curCard
                Case "miniSSC"
                    MiniSSC(servo, pos)
                Case "SV203"
                    ' SV203 numbering is one higher for both the servo and the position.
                    SV203(servo + 1, pos + 1)
                Case "Parallax"
                    Parallax(servo, pos)
                Case "Pololu"
                    Pololu(servo, pos, 0)
                Case "SSC32"
                    SSC32(servo, pos)
                Case "DMX 8bit"
                    _openDMX.updateDMX(servo, BitConverter.GetBytes(pos)(0))
                Case "DMX 16bit"
                    ' Each servo takes two channels, high byte first: pos 1000 (0x03E8) puts 3 on
                    ' channel servo and 232 on servo + 1.
                    Dim bytes() As Byte = BitConverter.GetBytes(pos)
                    _openDMX.updateDMX(servo + 0, bytes(1))
                    _openDMX.updateDMX(servo + 1, bytes(0))
                Case "DMX BoC"
                    Dim bytes() As Byte = BitConverter.GetBytes(pos)
                    _openDMX.updateDMX(servo + 0, bytes(1))
                    _openDMX.updateDMX(servo + 1, bytes(0))
                Case "LOR"
                    LOR(servo, pos)
                Case "LOR (DMX)"
                    LOR_DMX(servo, pos)
            End Select
        End If
        ' The value is recorded even when _curCard matches no case, so a later identical move is
        ' still skipped.
        _prevVal(servo) = pos
    End Sub

    Public Sub sendDMX()
        _openDMX.sendDMX()
    End Sub

    Public Sub sendDMXwWait()
        ' The wait comes before the send, so each frame goes out about 0.1 s after the call.
        Wait()
        _openDMX.sendDMX()
    End Sub

    ' Send commands to set Parallax to 38,400 bps from 2,400
    Public Sub setParallax38K4(ByVal ComPort As String)
        Dim myByte(7) As Byte

        ' openPort picks stop bits and DTR from selectedCard, so set that to "Parallax" before
        ' calling.
        openPort(ComPort, 2400)
        myByte(0) = Asc("!")
        myByte(1) = Asc("S")
        myByte(2) = Asc("C")
        myByte(3) = Asc("S")
        myByte(4) = Asc("B")
        myByte(5) = Asc("R")
        myByte(6) = 1
        myByte(7) = 13
        With _port
            .Write(myByte, 0, 8)
        End With
        closePort()
    End Sub

    '============================================================
    ' Routines for specific servo cards
    '   - miniSSC
    '   - SV203
    '   - Parallax
    '   - Pololu USB TTL Serial Cable
    '============================================================
    ' This card was designed after the ActionIO card.
    ' It has one less port on the card and is faster.
    '============================================================
    Private Sub MiniSSC(ByVal ServoNumber As Integer, ByVal ServoPos As Integer)
        Dim myByte(2) As Byte
        Dim servoNum() As Byte

        servoNum = BitConverter.GetBytes(ServoNumber)
        myByte = BitConverter.GetBytes(ServoPos)

        With _port
            ' The packet is three bytes: 0xFF, then the low bytes of the servo number and the
            ' position, so values above 255 wrap.
            .Write(New Byte() {&HFF, servoNum(0), myByte(0)}, 0, 3)
        End With
    End Sub

    '============================================================
    ' LightO Rama Servo Control Card
    ' Each card had 2 number.  Called Unit and Channel.
    ' Unit is displayed in the software (range 1 to 99)
    ' Channel is for each RS-422 line on the card. (Range 1 to 8)
    ' So, card 1 runs 1 - 8, card 2 runs 9 - 16, card 3 runs 17 - 24 and so on.
    ' If you unit was set to two, then you need to add 8 to each servo.  This was
    ' the method used in the MiniSSC card.
    ' Since LOR goes to 99, this would allow you to add multiple cards to the system
    ' without having to use 247 for unit, which is the max. channel.  Instead you could
    ' cascade the cards using unit = channel / 8 and channel = channel number modulated
    ' by 8.
    '============================================================
    Private Sub LOR(ByVal ServoNumber As Integer, ByVal ServoPos As Integer)

        Dim myByte(1) As Byte
        Dim myChan(1) As Byte
        Dim devPos As Integer

        ' The scale is inverted: pos 0 gives 226, pos 50 gives 128 and pos 100 gives 30. CInt
        ' rounds to the nearest whole number.
        devPos = CInt(196.0 - ServoPos * 1.96 + 30)

        myByte = BitConverter.GetBytes(devPos)
        ' The channel byte is the servo number plus 127, so servo 1 sends 128; only the low byte
        ' goes out.
        myChan = BitConverter.GetBytes(ServoNumber + 127)
        DebugWriteLine(ServoPos & " -> " & myByte(0))
        With _port
            .Write(New Byte() {0, _unit, 3, myByte(0), myChan(0), 0}, 0, 6)
        End With
    End Sub

    ' The documents on LOR says channels numbers are 0-127 + offset.
    ' I've experimented in LOR and the range is 0-122.
    Private Sub LOR_DMX(ByVal ServoNumber As Integer, ByVal ServoPos As Integer)
        Dim myByte(1) As Byte
        Dim myChan(1) As Byte

        ' Unlike LOR, the position goes out unscaled, low byte only.
        myByte = BitConverter.GetBytes(ServoPos)
        myChan = BitConverter.GetBytes(ServoNumber + 127)
        With _port
            .Write(New Byte() {0, _unit, 3, myByte(0), myChan(0), 0}, 0, 6)
        End With
    End Sub

    Public Sub LORPing()
        With _port
            .Write(New Byte() {0, 255, &H81, 86, 0}, 0, 5)
        End With
    End Sub
    Public Sub LORStart()
        With _port
            .Write(New Byte() {0, 1, 51, &H80, 19}, 0, 5)
        End With
    End Sub
    Public Sub LORStop()
        With _port
            .Write(New Byte() {0, _unit, &H41, 0, 0}, 0, 5)
        End With
    End Sub


    Private Sub SV203(ByVal ServoNumber As Integer, ByVal ServoPos As Integer)
        With _port
            ' BD0 is resent ahead of every move, and each command ends with a carriage return.
            .Write("BD0" & vbCr & "SV" & ServoNumber & "M" & ServoPos & vbCr)
        End With
    End Sub

    Private Sub Parallax(ByVal ServoNumber As Integer, ByVal ServoPos As Integer)
        Dim myByte(1) As Byte
        Dim servoNum() As Byte

        servoNum = BitConverter.GetBytes(ServoNumber)
        myByte = BitConverter.GetBytes(ServoPos)
        With _port
            ' The position goes out low byte first, then high byte, so values up to 65535 fit: 750
            ' sends 238, 2.
            .Write(New Byte() {&H21, &H53, &H43, servoNum(0), 0, myByte(0), myByte(1), &HD, 0, 0, 0}, 0, 11)
        End With
    End Sub

    '============================================================
    ' This card connects via serial cable to computer.
    ' Baud rate is 9600 which is faster than MiniSSC
    ' The card talks 32700 and 48000 baud
    ' The problem with the Pololu card is with the current setting
    ' the max position is 4,000.  With the addition of 2.5 ms to the setting
    ' the position has bumped up to 5,000.  For my pan tilt, I had to use 
    ' half of the 2.5 ms time, i.e. 101.25, 1300 and 2404.5. It would be better
    ' if you just used a pot and a meter to set the ending limits and let the
    ' servo card do the balance of the work by setting all the other positions
    ' IF the card supports that function.
    '============================================================
    Private Sub Pololu(ByVal ServoNumber As Integer, ByVal ServoPos As Integer, ByVal ServoSpeed As Integer)
        ' The position is split into bits 12 to 7 and bits 6 to 1. Bit 0 reaches neither byte, so
        ' 3000 and 3001 both send 23, 56. Positions must be below 8192 to fit the 13 bits.
        Dim myBit(12) As Integer
        Dim lowBit(6), highBit(5) As Integer
        Dim lowVal, highVal As Integer
        Dim bitCheckVal As Integer = 4096
        Dim bytesLow As Byte()
        Dim bytesHigh As Byte()
        Dim bytesSpeed As Byte()
        Dim bytesServo As Byte()

        ' Build BINARY value of scale value, make
        ' sure it's higher than the previous setting
        For i As Integer = 0 To 12
            ' myBit(0) holds bit 12 and myBit(12) holds bit 0. After the loop, ServoPos holds the
            ' remainder, which is 0 for positions below 8192.
            If ServoPos >= bitCheckVal Then
                myBit(i) = 1
                ServoPos = ServoPos - bitCheckVal
            End If
            bitCheckVal = bitCheckVal / 2
        Next

        ' This is a little messy.
        ' 1st determine the value of the lowwer byte.

        For n As Integer = 6 To 11
            ' lowBit(6) is never set and stays 0. The loop below weights it 1, so lowVal is always
            ' even.
            lowBit(n - 6) = myBit(n)
        Next

        ' Set decimal value of lowBit to lowVal
        bitCheckVal = 1
        For i As Integer = 6 To 0 Step -1
            If lowBit(i) = 1 Then
                lowVal += bitCheckVal
            End If
            bitCheckVal = bitCheckVal * 2
        Next

        ' Copy upper bits to highBit
        For n As Integer = 0 To 5
            highBit(n) = myBit(n)
        Next

        bitCheckVal = 1
        ' Set decimal value of highBit to HighVal
        For i As Integer = 5 To 0 Step -1
            If highBit(i) = 1 Then
                highVal += bitCheckVal
            End If
            bitCheckVal = bitCheckVal * 2
        Next

        ' Change values found to bytes
        bytesHigh = BitConverter.GetBytes(highVal)
        bytesLow = BitConverter.GetBytes(lowVal)

        ' Get rest of bytes needed for move command
        ' moveOneServo always passes 0 here, so the speed packet always carries 0.
        bytesSpeed = BitConverter.GetBytes(ServoSpeed)
        bytesServo = BitConverter.GetBytes(ServoNumber)

        ' First step set the speed
        With _port
            ' Set Speed PoloLu format : 0x80 0x01 0x01 servo number, servosSpeed  (multplied by 0.25us/10ms)
            ' the actual speed is the value you pick multplied by 0.25 us per 10 ms
            ' Core Speed = PovValue * (0.25 us / 10 ms)
            .Write(New Byte() {&H80, &H1, &H1, bytesServo(0), bytesSpeed(0)}, 0, 5)

            ' Set target PoloLu format : 0x80 0x01 0x04 servo number, servoTarget
            ' The final stage is to send the target position.  For some reason
            ' the write command works at this level and ignores the speed byte
            ' that is retained.
            .Write(New Byte() {&H80, &H1, &H4, bytesServo(0), bytesHigh(0), bytesLow(0)}, 0, 6)
        End With


    End Sub
    '============================================================
    ' The format is
    ' #channel P position <cr> 
    '============================================================
    Private Sub SSC32(ByVal ServoNumber As Integer, ByVal ServoPos As Integer)
        ' Bytes not yet sent are discarded before each command, so an older unsent move is dropped
        ' rather than queued.
        With _port

            ' When typing commands to terminal, it's necessary to add
            ' the <cr> at the end of the string.

            .DiscardOutBuffer()
            .Write("#" & ServoNumber & " P" & ServoPos & vbCr)
        End With
    End Sub

End Class
