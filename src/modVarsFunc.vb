' Shared state and helpers for a head- and joystick-driven cube display and its puppet output
' setup. Rotation inputs come either from the valueX_Yaw, valueY_Pitch and valueZ_Roll fields or
' from dblAxis; updateCube scales them onto mainCube and draws the result into the form's picture
' box. Initialize must run before code reads the p and o control arrays, because it is the only
' code here that fills them from the options dialog. DebugWriteLine is the common logging path,
' and SendEmail uses it to log the server's reply. The remaining members are byte-overlay color
' structures, numbered option enums and small UDP, browser and HTTP helpers.
Imports System.Runtime.InteropServices
Imports System.Net.Sockets



Module modVarsFunc

    'high precision stop watch, easy but lowest 1/10 microsecond resolution
    Public timeTotal As New Stopwatch
    '#########################
    'PUBLIC VARIABLES
    '#########################

    '#########################
    '####### CONSTANTS #######
    '#########################
    Public Const intTicksPermS As Integer = 10000
    '#########################
    Public frameCountTMR As Long
    Public frameCountAvgTMR As Long
    '##### AUDIO VARS
    Public audioLoaded As Boolean

    '##### JOYSTICK VARS
    '### mjoy
    '#########################
    Public Const maxJSValue As Integer = 65535
    Public iFilterHT As Integer '0
    Public iFilterJS As Integer '3
    Public iRatio As Integer
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
    '#########################
    '## Debug
    Public debugToFile As Boolean = False
    ''' <summary>
    ''' The debugBuffer array is sized from this value once, when the module is initialized, so
    ''' changing debugBufferSize later neither grows nor shrinks it.
    ''' </summary>
    Public debugBufferSize As Integer = 500  'change him to as low as 20 for production
    Public debugCnt As Integer
    ''' <summary>
    ''' Holds debugBufferSize + 1 entries, indexed 0 to 500 at the default size.
    ''' </summary>
    Public debugBuffer(debugBufferSize) As String

    ''' <summary>
    ''' Each message goes to exactly one sink, the file or the debug output, and is also copied into
    ''' the in-memory ring buffer.
    ''' </summary>
    Public Sub DebugWriteLine(ByVal msg As String)
        If debugToFile = True Then
            ' Appends one timestamped line, and the append call creates the file if it does not
            ' exist yet.
            My.Computer.FileSystem.WriteAllText("C:\TrackSkullDebug.txt", Now + " - " + msg + vbCrLf, True)
        Else
            Debug.WriteLine(Now + " - " + msg)
        End If

        ' The counter advances before the write, so with size 500 the first message lands in slot
        ' 1 and message 500 lands in slot 500. Message 501 wraps to slot 0, and message 502
        ' overwrites slot 1.
        If debugCnt < debugBufferSize Then
            debugCnt += 1
        Else
            debugCnt = 0
        End If
        debugBuffer(debugCnt) = Now + " - " + msg + vbCrLf

    End Sub

    ''' <summary>
    ''' updateCube reads this without checking it, so it must be assigned before the first call.
    ''' </summary>
    Public mainCube As Cube
    Public drawOrigin As Point
    Public dblRoll As Double
    Public dblPitch As Double
    Public dblYaw As Double
    Public dblMidRoll As Double
    Public bolFirst As Boolean = True   'first time
    ''' <summary>
    ''' These three values drive the cube only when bolUseJoystick is False, and each is multiplied
    ''' by 40 in updateCube.
    ''' </summary>
    Public valueX_Yaw As Double = 0
    Public valueY_Pitch As Double = 0
    Public valueZ_Roll As Double = 0
    Public dblMidPitch As Double
    Public dblMidYaw As Double
    Public intFPSCount As Integer = 0   'Count of images
    Public intSmooth As Integer = 0
    Public bolRecord As Boolean = False
    Public bolPuppet As Boolean = False
    ''' <summary>
    ''' Defaults to True, so updateCube reads dblAxis unless this is cleared.
    ''' </summary>
    Public bolUseJoystick As Boolean = True
    Public bolRePlay As Boolean = False
    Public dblWaitMS As Double = 20
    Public dblFPS As Double = 30

    ''' <summary>
    ''' recording properties
    ''' </summary>
    Public dblReadings(50000, 8) As Double
    ''' <summary>
    ''' dblReadings holds indices 0 to 50000 by 0 to 8, which is 50001 rows of 9 values.
    ''' </summary>
    Public intReadings As Integer = 0
    'how many total 
    Public intReadingsTotal As Integer = 0

    ''' <summary>
    ''' Pitch maps to RotateX, and yaw and roll map to RotateY and RotateZ with their signs flipped.
    ''' For example, valueY_Pitch 0.5 gives RotateX 20. In joystick mode, dblAxis(1), (0) and (2)
    ''' feed X, Y and Z, all negated.
    ''' </summary>
    Public Sub updateCube(ByRef sender As frmMain)
        If bolUseJoystick = False Then
            mainCube.RotateX = valueY_Pitch * 40
            mainCube.RotateY = -valueX_Yaw * 40
            mainCube.RotateZ = -valueZ_Roll * 40
        Else
            mainCube.RotateX = -dblAxis(1) * 40
            mainCube.RotateY = -dblAxis(0) * 40
            mainCube.RotateZ = -dblAxis(2) * 40
        End If
        ' A new image from drawCube replaces the picture box image on every call.
        sender.PictureBox1.Image = mainCube.drawCube(drawOrigin)

    End Sub

    Public timeSetting As Boolean = True  ' True = High Precision, False = LowPrecision

    '########################      
    '## PUPPET SETUP OPTIONS 
    '########################

    'PAGE 1 Joystick Setup
    Public bolTwist As Boolean = False
    Public bolVJoy As Boolean = False
    ''' <summary>
    ''' Levels 1 and 2 keep the input's sign through Math.Abs, and level 3 keeps it because a cube
    ''' of a negative is negative. For -0.25, level 1 gives 0.5 * -0.25 = -0.125, and level 2 gives
    ''' 0.25 * -0.25 = -0.0625. Level 0, or any other level, returns the value unchanged.
    ''' </summary>
    Public Function FilterIt(value As Double, level As Integer) As Double
        'LEVEL 1 = SQUARE ROOT
        'LEVEL 2 = SQUARE
        'LEVEL 3 = CUBE
        Select Case level
            Case 1 'sqare root
                ' The result is |value| to the power 1.5 with value's sign, not a plain square
                ' root.
                Return System.Math.Sqrt(Math.Abs(value)) * value
            Case 2 'square
                Return Math.Abs(value) * value
            Case 3 'cube
                Return value * value * value
            Case Else 'return base
                Return value
        End Select
    End Function

    'Joystick Setup
    Public bolJoystickConnected As Boolean = False
    '#########################
    'Polling Frequency
    Public bolSlowJoyStick As Boolean = False
    '#########################
    ' BUILD AXIS PROPERITES
    '#########################
    'Axis 1,2,3 = x,y,z
    Public dblAxis(3) As Double 'x,y,z
    ''' <summary>
    ''' dblAxis and bolBtns each hold four elements, 0 to 3, and updateCube reads only dblAxis
    ''' elements 0 to 2.
    ''' </summary>
    Public bolBtns(3) As Boolean

    '############################
    '#   JOYSTICK
    ' OUTPUT SETTING OBJECTS 
    '############################
    ' - Enable Buttons(9)
    ' - Output Servos(9)
    '   - Min
    '   - Max
    '   - Default
    '   - Reveserse
    ' - Ouput Options (3)
    ' PUPPET SETUP FORM
    '########################
    ' - Enable Buttons(13)
    ' - Output Servos(13)
    '   - Min
    '   - Max
    '   - Default
    '   - Reveserse
    ' - Ouput Options (3)
    ' POINTERS
    Public pEnable(12) As CheckBox
    ''' <summary>
    ''' The p arrays are parallel, so the same index names the same channel in each (0 = X, 1 = Y, 2
    ''' = Z, 3 to 5 = JS1 to JS3, and so on), as assigned in Initialize.
    ''' </summary>
    Public pServo(12) As NumericUpDown
    Public pMax(12) As TextBox
    Public pMin(12) As TextBox
    Public pDefault(12) As TextBox
    Public pReverse(12) As CheckBox
    Public pValue(2) As NumericUpDown

    ''' <summary>
    ''' The nine-entry o arrays hold references to the same controls as p entries 0 to 8, so a
    ''' change made through one is seen through the other.
    ''' </summary>
    Public oEnable(8) As CheckBox
    Public oServo(8) As NumericUpDown
    Public oMax(8) As TextBox
    Public oMin(8) As TextBox
    Public oDefault(8) As TextBox
    Public oReverse(8) As CheckBox
    Public oValue(2) As NumericUpDown
    ' BUILD POINTER OBJECT
    Public Sub Initialize()
        ' Uses the dialog's default instance, so the arrays point at that instance's controls and
        ' not at any other copy of the form.
        With dlgPuppetOptions

            pEnable(0) = .chkEnX
            pEnable(1) = .chkEnY
            pEnable(2) = .chkEnZ
            pEnable(3) = .chkEnJS1
            pEnable(4) = .chkEnJS2
            pEnable(5) = .chkEnJS3
            pEnable(6) = .chkEnJSB1
            pEnable(7) = .chkEnJSB2
            pEnable(8) = .chkEnJSB3
            pEnable(9) = .chkEnPWR
            pEnable(10) = .chkEnBS
            pEnable(11) = .chkEYE
            pEnable(12) = .chkEnHSync

            pServo(0) = .numX
            pServo(1) = .numY
            pServo(2) = .numZ
            pServo(3) = .numJS1
            pServo(4) = .numJS2
            pServo(5) = .numJS3
            pServo(6) = .numJSB1
            pServo(7) = .numJSB2
            pServo(8) = .numJSB3
            pServo(9) = .numPWR
            pServo(10) = .numBS
            pServo(11) = .numEye
            ' Slots with no matching dialog control get a new control that sits on no form, so
            ' indexing them never yields Nothing, but their values are never shown to the user.
            pServo(12) = New NumericUpDown

            pMax(0) = .txtMaxX
            pMax(1) = .txtMaxY
            pMax(2) = .txtMaxZ
            pMax(3) = .txtMaxJS1
            pMax(4) = .txtMaxJS2
            pMax(5) = .txtMaxJS3
            pMax(6) = .txtMaxJSB1
            pMax(7) = .txtMaxJSB2
            pMax(8) = .txtMaxJSB3
            pMax(9) = New TextBox
            pMax(10) = New TextBox
            pMax(11) = New TextBox
            pMax(12) = New TextBox

            pDefault(0) = .txtDfltX
            pDefault(1) = .txtDfltY
            pDefault(2) = .txtDfltZ
            pDefault(3) = .txtDfltJS1
            pDefault(4) = .txtDfltJS2
            pDefault(5) = .txtDfltJS3
            pDefault(6) = New TextBox
            pDefault(7) = New TextBox
            pDefault(8) = New TextBox
            pDefault(9) = New TextBox
            pDefault(10) = New TextBox
            pDefault(11) = New TextBox
            pDefault(12) = New TextBox

            pMin(0) = .txtMinX
            pMin(1) = .txtMinY
            pMin(2) = .txtMinZ
            pMin(3) = .txtMinJS1
            pMin(4) = .txtMinJS2
            pMin(5) = .txtMinJS3
            pMin(6) = .txtMinJSB1
            pMin(7) = .txtMinJSB2
            pMin(8) = .txtMinJSB3
            pMin(9) = New TextBox
            pMin(10) = New TextBox
            pMin(11) = New TextBox
            pMin(12) = New TextBox

            pReverse(0) = .chkRevX
            pReverse(1) = .chkRevY
            pReverse(2) = .chkRevZ
            pReverse(3) = .chkRevJS1
            pReverse(4) = .chkRevJS2
            pReverse(5) = .chkRevJS3
            pReverse(6) = New CheckBox
            pReverse(7) = New CheckBox
            pReverse(8) = New CheckBox
            pReverse(9) = New CheckBox
            pReverse(10) = New CheckBox
            pReverse(11) = New CheckBox
            pReverse(12) = New CheckBox

            ' pValue(2) is left unassigned and stays Nothing.
            pValue(0) = .numEyeVal
            pValue(1) = .numLORUnit
        End With

        With dlgPuppetOptions

            oEnable(0) = .chkEnX
            oEnable(1) = .chkEnY
            oEnable(2) = .chkEnZ
            oEnable(3) = .chkEnJS1
            oEnable(4) = .chkEnJS2
            oEnable(5) = .chkEnJS3
            oEnable(6) = .chkEnJSB1
            oEnable(7) = .chkEnJSB2
            oEnable(8) = .chkEnJSB3

            oServo(0) = .numX
            oServo(1) = .numY
            oServo(2) = .numZ
            oServo(3) = .numJS1
            oServo(4) = .numJS2
            oServo(5) = .numJS3
            oServo(6) = .numJSB1
            oServo(7) = .numJSB2
            oServo(8) = .numJSB3

            oMax(0) = .txtMaxX
            oMax(1) = .txtMaxY
            oMax(2) = .txtMaxZ
            oMax(3) = .txtMaxJS1
            oMax(4) = .txtMaxJS2
            oMax(5) = .txtMaxJS3
            oMax(6) = .txtMaxJSB1
            oMax(7) = .txtMaxJSB2
            oMax(8) = .txtMaxJSB3

            oDefault(0) = .txtDfltX
            oDefault(1) = .txtDfltY
            oDefault(2) = .txtDfltZ
            oDefault(3) = .txtDfltJS1
            oDefault(4) = .txtDfltJS2
            oDefault(5) = .txtDfltJS3
            oDefault(6) = New TextBox
            oDefault(7) = New TextBox
            oDefault(8) = New TextBox

            oMin(0) = .txtMinX
            oMin(1) = .txtMinY
            oMin(2) = .txtMinZ
            oMin(3) = .txtMinJS1
            oMin(4) = .txtMinJS2
            oMin(5) = .txtMinJS3
            oMin(6) = .txtMinJSB1
            oMin(7) = .txtMinJSB2
            oMin(8) = .txtMinJSB3

            oReverse(0) = .chkRevX
            oReverse(1) = .chkRevY
            oReverse(2) = .chkRevZ
            oReverse(3) = .chkRevJS1
            oReverse(4) = .chkRevJS2
            oReverse(5) = .chkRevJS3
            oReverse(6) = New CheckBox
            oReverse(7) = New CheckBox
            oReverse(8) = New CheckBox

            ' Only oValue(1) is filled, so oValue(0) and oValue(2) stay Nothing.
            oValue(1) = .numLORUnit
        End With

    End Sub
    ''' <summary>
    ''' Value overlays the four bytes. On little-endian hardware, Red 0x10, Green 0x20, Blue 0x30
    ''' and Alpha 0xFF read back as Value &amp;HFF302010.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Public Structure ARGBColor
        <FieldOffset(0)> Public Red As Byte
        <FieldOffset(1)> Public Green As Byte
        <FieldOffset(2)> Public Blue As Byte
        <FieldOffset(3)> Public Alpha As Byte
        <FieldOffset(0)> Public Value As Int32
    End Structure

    ''' <summary>
    ''' Same overlay as ARGBColor but with Blue in the lowest byte, so the same four bytes give a
    ''' different Value. Blue 0x30, Green 0x20 and Red 0x10 read back as &amp;HFF102030.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)>
    Public Structure NPColor
        <FieldOffset(0)> Public Blue As Byte
        <FieldOffset(1)> Public Green As Byte
        <FieldOffset(2)> Public Red As Byte
        <FieldOffset(3)> Public Alpha As Byte
        <FieldOffset(0)> Public Value As Int32
    End Structure

    Enum NP_LED
        ILLUMINATION_LEDS
        GREEN_LED_STATUS
        RED_LED
        BLUE_LED
    End Enum
    Enum NP_OBJECT_COLOR_OPTION
        ALL_SAME
        TRACKED_ONLY
        SHADE_BY_RANK
        VECTOR
        VECTOR_SHADE_BY_RANK
    End Enum

    ''' <summary>
    ''' Members are numbered from 0 in declaration order, so STATUS_GREEN_ON_TRACKING is 0 and
    ''' THRESHOLD is 5. Inserting or reordering a member shifts the value of every later one.
    ''' </summary>
    Public Enum NP_OPTION

        STATUS_GREEN_ON_TRACKING
        TRACKED_OBJECT_COLOR
        UNTRACKED_OBJECTS_COLOR
        OBJECT_COLOR_OPTION
        DRAW_SCALE
        THRESHOLD
        OBJECT_MASS_WEIGHT
        OBJECT_RATIO_WEIGHT
        PROXIMITY_WEIGHT
        STATIC_COUNT_WEIGHT
        SCREEN_CENTER_WEIGHT
        LAST_OBJECT_TRACKED_WEIGHT
        OBJECT_MASS_MIN
        OBJECT_MASS_MAX
        OBJECT_MASS_IDEAL
        OBJECT_MASS_OUT_OF_RANGE
        OBJECT_RATIO_MIN
        OBJECT_RATIO_MAX
        OBJECT_RATIO_IDEAL
        OBJECT_RATIO_OUT_OF_RANGE
        PROXIMITY_MIN
        PROXIMITY_MAX
        PROXIMITY_IDEAL
        PROXIMITY_OUT_OF_RANGE
        STATIC_COUNT_MIN
        STATIC_COUNT_MAX
        STATIC_COUNT_IDEAL
        STATIC_COUNT_OUT_OF_RANGE
        SCREEN_CENTER_MIN
        SCREEN_CENTER_MAX
        SCREEN_CENTER_IDEAL
        SCREEN_CENTER_OUT_OF_RANGE
        LAST_OBJECT_MIN
        LAST_OBJECT_MAX
        LAST_OBJECT_IDEAL
        LAST_OBJECT_OUT_OF_RANGE
        STATUS_GREEN_ON_START
        ILLUMINATION_LEDS_ON_START
        CAMERA_ROTATION
        MIRROR_X
        MIRROR_Y
        SEND_EMPTY_FRAMES
        CAMERA_ID
        FRAME_RATE
        EXPOSURE
        VIDEO_TYPE
        INTENSITY
        FRAME_DECIMATION
        MINIMUM_SEGMENT_LENGTH
        MAXIMUM_SEGMENT_LENGTH
        WINDOW_EXTENTS_X
        WINDOW_EXTENTS_X_END
        WINDOW_EXTENTS_Y
        WINDOW_EXTENTS_Y_END
        RESET_FRAME_COUNT
        NUMERIC_DISPLAY_OFF
        SEND_FRAME_MASK
        TEXT_OVERLAY_OPTION
        SCORING_ENABLED
        GRAYSCALE_DECIMATION
        OBJECT_CAP
    End Enum
    ''' <summary>
    ''' Returns the description and physical address of the first interface enumerated, or "N/A"
    ''' when the machine reports no interfaces.
    ''' </summary>
    Function GetMACaddress() As String
        Dim nics() As Net.NetworkInformation.NetworkInterface = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces
        For Each item In nics
            Return item.Description & " " & item.GetPhysicalAddress.ToString
        Next
        Return "N/A"
    End Function
    ''' <summary>
    ''' Opens the address in the desktop's browser. Mono on Linux finds xdg-open for a URL but
    ''' never runs it, so there xdg-open is called directly.
    ''' </summary>
    Public Sub OpenBrowser(ByVal url As String)
        Try
            ' Only Win32Exception triggers the fallback, and any other exception reaches the
            ' caller.
            Process.Start(url)
        Catch ex As System.ComponentModel.Win32Exception
            ' If this call also fails, its exception is not caught here.
            Process.Start("xdg-open", url)
        End Try
    End Sub
    ''' <summary>
    ''' One client, created when the module loads, is reused for every send.
    ''' </summary>
    Public udpClient As New UdpClient   'For sending
    ''' <summary>Helmsman, another program on this machine, listens on this UDP port for these messages.</summary>
    Public Const HelmsmanPort As Integer = 7350
    Public Const HelmsmanStop As String = "STOP"
    Public Const HelmsmanResume As String = "RESUME"

    Public Sub TellHelmsman(ByVal message As String)
        Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(message)
        ' The message goes as a single datagram to the loopback address, and no reply is read. UDP
        ' gives no confirmation that anything was listening. ASCII encoding turns characters
        ' outside that range into '?'.
        udpClient.Send(bytes, bytes.Length, "127.0.0.1", HelmsmanPort)
    End Sub

    ''' <summary>
    ''' Posts the fields as an HTML form through WebClient.UploadValues and returns True once the
    ''' server has answered. Network errors propagate to the caller as exceptions.
    ''' </summary>
    Public Function SendEmail(Email As String, Subject As String, Message As String, Optional HTML As String = " ") As Boolean
        ' Using disposes the WebClient even when UploadValues throws.
        Using wb As New Net.WebClient
            ' The form field names are the keys the server receives, and the HTML field defaults
            ' to a single space when not given.
            Dim data = New System.Collections.Specialized.NameValueCollection()
            data.Add("MailEmail", Email)
            data.Add("MailSubject", Subject)
            data.Add("MailMessage", Message)
            data.Add("MailHTML", HTML)
            Dim response = wb.UploadValues("http://www.crashreports.example/MBsendcrash.php", data)
            ' The reply bytes are decoded as ASCII only for the debug log, and their content does
            ' not affect the return value.
            DebugWriteLine("Response received was :" & Chr(13) & System.Text.Encoding.ASCII.GetString(response))
        End Using
        Return True
    End Function

End Module
