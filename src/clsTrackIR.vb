''' <summary>
''' Wraps an OptiTrack camera collection and one selected camera, and turns each camera frame into
''' smoothed, normalized yaw, pitch and roll values. The constructor creates the COM objects and
''' enumerates devices. Device arrival or removal rebuilds the camera combo box, and setting its
''' selection leads to selectedCameraChanged, which opens and starts the camera. Each frame event
''' updates the vector and blends the angles into the shared dblYaw, dblPitch and dblRoll. Every
''' second frame publishes clamped values, and every fourth frame also draws the image. cleanUp
''' frees the held frame and stops the camera.
''' </summary>
Public Class clsTrackIR

    Private WithEvents oCameraCollection As OptiTrack.NPCameraCollection
    Private WithEvents oCamera As OptiTrack.NPCamera

    Dim oNPVector As OptiTrack.NPVector
    Dim oNewFrame As OptiTrack.NPCameraFrame
    ''' <summary>
    ''' The most recent frame, kept so drawIR can redraw it. It is freed when the next frame
    ''' replaces it.
    ''' </summary>
    Dim oCameraFrame As OptiTrack.NPCameraFrame = Nothing

    Dim oNPSmootherYaw As OptiTrack.NPSmoothing
    Dim oNPSmootherPitch As OptiTrack.NPSmoothing
    Dim oNPSmootherRoll As OptiTrack.NPSmoothing
    Dim dblLocSmooth As Double

    Public valueX_Yaw_Temp As Double = 0
    Public valueY_Pitch_Temp As Double = 0
    Public valueZ_Roll_Temp As Double = 0
    ''' <summary>
    ''' Counts frames seen by this instance and sets the every-second and every-fourth-frame work.
    ''' </summary>
    Dim FrameCount As Long = 0

    ''' <summary>
    ''' True whenever a camera object is assigned, even one not yet opened or started.
    ''' </summary>
    Public ReadOnly Property isConnected() As Boolean
        Get
            If oCamera Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Sub setBlueLED(ByVal turnOn As Boolean)
        If Not oCamera Is Nothing Then oCamera.SetLED(OptiTrack.NP_LED_IDENTIFIER.NP_LED_BLUE, turnOn)
    End Sub

    Public Sub setRedLED(ByVal turnOn As Boolean)
        If Not oCamera Is Nothing Then oCamera.SetLED(OptiTrack.NP_LED_IDENTIFIER.NP_LED_RED, turnOn)
    End Sub

    Public Sub New()

        oCameraCollection = New OptiTrack.NPCameraCollectionClass
        oNPVector = CreateObject("OptiTrack.NPVector")
        oNPSmootherYaw = CreateObject("OptiTrack.NPSmoothing")
        oNPSmootherPitch = CreateObject("OptiTrack.NPSmoothing")
        oNPSmootherRoll = CreateObject("OptiTrack.NPSmoothing")

        'Look for devices
        oCameraCollection.Enum()

    End Sub

    Public Sub cleanUp()

        If Not oCameraFrame Is Nothing Then oCameraFrame.Free()
        oCameraFrame = Nothing

        If Not oCamera Is Nothing Then
            oCamera.Stop()
            oCamera.Close()
        End If

        oCamera = Nothing
        oCameraCollection = Nothing
        oNPVector = Nothing

    End Sub

    Private Sub Camera_FrameAvailable(objCamera As OptiTrack.NPCamera) Handles oCamera.FrameAvailable

        ' While replaying, frames are ignored entirely and the held frame stays unchanged.
        If bolRePlay = True Then Exit Sub

        ' Weight for the running average below: new = (old × w + sample) / (w + 1). With intSmooth
        ' 1, w is 3, so old 0 and sample 8 give 2. Pitch subtracts the sample, which inverts its
        ' sign.
        dblLocSmooth = intSmooth * 3

        oNewFrame = objCamera.GetFrame(0)
        FrameCount += 1
        frameCountTMR += 1
        oNPVector.Update(objCamera, oNewFrame)
        oNPSmootherYaw.Update(oNPVector.Yaw, 0)
        oNPSmootherPitch.Update(oNPVector.Pitch, 0)
        oNPSmootherRoll.Update(oNPVector.Roll, 0)

        dblRoll = ((dblRoll * dblLocSmooth) + oNPVector.Roll) / (dblLocSmooth + 1)
        dblPitch = ((dblPitch * dblLocSmooth) - oNPVector.Pitch) / (dblLocSmooth + 1)
        dblYaw = ((dblYaw * dblLocSmooth) + oNPVector.Yaw) / (dblLocSmooth + 1)

        If FrameCount Mod 2 = 0 Then
            ' The offset from each stored middle is scaled by 40 / iRatio for yaw and 30 / iRatio
            ' for pitch and roll before FilterIt. For example, with iRatio 2 and yaw 10 above the
            ' middle, the value is −10 / 20 = −0.5. Yaw and roll are negated.
            valueX_Yaw_Temp = FilterIt(-(dblYaw - dblMidYaw) / (40 / iRatio), iFilterHT)
            valueY_Pitch_Temp = FilterIt((dblPitch - dblMidPitch) / (30 / iRatio), iFilterHT)
            valueZ_Roll_Temp = FilterIt(-(dblRoll - dblMidRoll) / (30 / iRatio), iFilterHT)

            ' Each published value is clamped to the range −2 to 2. NaN fails both comparisons and
            ' reaches the inner check, so a NaN keeps the previous value.
            If valueX_Yaw_Temp > 2 Then
                valueX_Yaw = 2
            ElseIf valueX_Yaw_Temp < -2 Then
                valueX_Yaw = -2
            Else
                If Not Double.IsNaN(valueX_Yaw_Temp) Then valueX_Yaw = valueX_Yaw_Temp
            End If
            If valueY_Pitch_Temp > 2 Then
                valueY_Pitch = 2
            ElseIf valueY_Pitch_Temp < -2 Then
                valueY_Pitch = -2
            Else
                If Not Double.IsNaN(valueY_Pitch_Temp) Then valueY_Pitch = valueY_Pitch_Temp
            End If
            If valueZ_Roll_Temp > 2 Then
                valueZ_Roll = 2
            ElseIf valueZ_Roll_Temp < -2 Then
                valueZ_Roll = -2
            Else
                If Not Double.IsNaN(valueZ_Roll_Temp) Then valueZ_Roll = valueZ_Roll_Temp
            End If

            ' This check is nested inside the even-frame check, so drawing and form refreshes
            ' happen on every fourth frame. The cube is updated only when the joystick is not in
            ' use.
            If FrameCount Mod 4 = 0 Then
                objCamera.DrawFrame(oNewFrame, frmMain.Panel1.Handle.ToInt32)
                If bolUseJoystick = False Then updateCube(frmMain)
                frmMain.lblNoDots.Visible = False
                frmMain.PictureBox1.Refresh()
            End If
        End If

        'Free old frame

        If Not oCameraFrame Is Nothing Then
            oCameraFrame.Free()
            oCameraFrame = Nothing
        End If
        ' The previous frame is freed before its reference is overwritten, so only one frame is
        ' held at a time.
        oCameraFrame = oNewFrame
        oNewFrame = Nothing
    End Sub

    ''' <summary>
    ''' Arrival and removal both stop the current camera and rebuild the list the same way.
    ''' </summary>
    Private Sub CameraCollection_DeviceArrival(objCamera As OptiTrack.NPCamera) Handles oCameraCollection.DeviceArrival
        OnNewCamera(frmMain.cmbCamera)
    End Sub

    Private Sub CameraCollection_DeviceRemoval(objCamera As OptiTrack.NPCamera) Handles oCameraCollection.DeviceRemoval
        OnNewCamera(frmMain.cmbCamera)
    End Sub

    Public Sub selectedCameraChanged(ByVal curSel As Integer)
        ' With no devices, the camera is just cleared without opening anything.
        If oCameraCollection.Count = 0 Then
            oCamera = Nothing
            Return
        End If

        ' The old camera is stopped and closed before another one is taken from the collection.
        If Not oCamera Is Nothing Then
            oCamera.Stop()
            oCamera.Close()
        End If

        oCamera = oCameraCollection.Item(curSel)

        If Not oCamera Is Nothing Then
            oCamera.Open()
            ' The timer frame counter is reset before Start, so the count covers only the new
            ' camera.
            frameCountTMR = 0
            oCamera.Start()
            ' Exposure is set only for cameras wider than 400 pixels.
            If oCamera.Width > 400 Then oCamera.SetOption(OptiTrack.NP_CAMERA_OPTION.NP_OPTION_EXPOSURE_LEVEL, 0.6)
            oCamera.SetOption(OptiTrack.NP_CAMERA_OPTION.NP_OPTION_MARKER, NP_OBJECT_COLOR_OPTION.VECTOR)
            oCamera.SetOption(OptiTrack.NP_CAMERA_OPTION.NP_OPTION_GRAYSCALE_DECODER, True)
            oCamera.SetOption(OptiTrack.NP_CAMERA_OPTION.NP_OPTION_HIGHPASS_FILTER, False)
        End If

    End Sub

    Public Sub OnNewCamera(ByRef sender As ComboBox)
        'update the settings based on sender's state.
        On Error Resume Next
        If Not oCamera Is Nothing Then
            oCamera.Stop()
            oCamera.Close()
            oCamera = Nothing
        End If
        FillCameraList(sender)
    End Sub

    Private Sub FillCameraList(ByRef sender As ComboBox)
        ' The previous selection is remembered so it can be restored after the list is rebuilt.
        Dim tNewCam = sender.SelectedIndex

        sender.Items.Clear()

        ' Clamps the index to the last camera. For example, index 2 with two cameras becomes 1.
        ' Then −1 becomes 0, which is the "None" entry when there are no cameras.
        If oCameraCollection.Count <= tNewCam Then tNewCam = oCameraCollection.Count - 1
        If tNewCam = -1 Then tNewCam = 0

        For Each cam In oCameraCollection
            sender.Items.Add(cam.SerialNumber)
        Next


        ' "None" is added after the serial numbers, so its index equals the camera count.
        sender.Items.Add("None")
        ' The camera is assigned here; restoring the selection has the list's handler open and
        ' start it in selectedCameraChanged.
        If oCameraCollection.Count > 0 Then oCamera = oCameraCollection.Item(tNewCam)
        sender.SelectedIndex = tNewCam

    End Sub

    ''' <summary>
    ''' Redraws the last held frame onto the given window handle. This needs both a frame and a
    ''' camera.
    ''' </summary>
    Public Sub drawIR(ByVal intHandle As Integer)

        If Not oCameraFrame Is Nothing AndAlso Not oCamera Is Nothing Then
            oCamera.DrawFrame(oCameraFrame, intHandle)
        End If

    End Sub

End Class
