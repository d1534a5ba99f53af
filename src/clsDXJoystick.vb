Imports Microsoft.DirectX.DirectInput

''' <summary>
''' The first attached game controller through DirectInput. poll reads its three axes
''' (0..maxJSValue) into Axis and its first three buttons into Buttons.
''' </summary>
Public Class clsDXJoystick
    Private _device As Device
    Public Axis(2) As Integer
    Public Buttons(2) As Boolean

    ''' <summary>Returns False when no game controller is attached or it can't be acquired.</summary>
    Public Function connect() As Boolean
        Dim found = Manager.GetDevices(DeviceClass.GameControl, EnumDevicesFlags.AttachedOnly)
        For Each instance As DeviceInstance In found
            Try
                _device = New Device(instance.InstanceGuid)
                _device.Acquire()
                Return True
            Catch
                _device = Nothing
            End Try
        Next
        Return False
    End Function

    Public Sub disconnect()
        If _device Is Nothing Then Return
        _device.Unacquire()
        _device.Dispose()
        _device = Nothing
    End Sub

    Public Sub poll()
        _device.Poll()
        Dim state As JoystickState = _device.CurrentJoystickState
        Axis(0) = state.X
        Axis(1) = state.Y
        Axis(2) = state.Z
        Dim b As Byte() = state.GetButtons()
        For i As Integer = 0 To 2
            Buttons(i) = b(i) >= 128
        Next
    End Sub
End Class
