' Stand-in for Managed DirectX's DirectInput (a device): one joystick is attached when
' TRACKSKULL_JOYSTICK names a text file of "x y z b1 b2 b3" lines (axes 0..65535, buttons 0/1);
' each Poll takes the next line as the current state, starting again at the end.
Namespace Microsoft.DirectX.DirectInput

    Public Enum DeviceClass
        GameControl
    End Enum

    Public Enum EnumDevicesFlags
        AttachedOnly
    End Enum

    Public Class DeviceInstance
        Public InstanceGuid As Guid
    End Class

    Public Class Manager
        Public Shared Function GetDevices(ByVal cls As DeviceClass, ByVal flags As EnumDevicesFlags) As List(Of DeviceInstance)
            Dim found As New List(Of DeviceInstance)
            Dim file As String = Environment.GetEnvironmentVariable("TRACKSKULL_JOYSTICK")
            If Not String.IsNullOrEmpty(file) AndAlso System.IO.File.Exists(file) Then
                found.Add(New DeviceInstance With {.InstanceGuid = Guid.Empty})
            End If
            Return found
        End Function
    End Class

    Public Class JoystickState
        Public X, Y, Z As Integer
        Private ReadOnly _buttons(31) As Byte

        Public Sub New(ByVal values As Integer())
            X = values(0) : Y = values(1) : Z = values(2)
            For i As Integer = 3 To values.Length - 1
                _buttons(i - 3) = CByte(If(values(i) <> 0, 128, 0))
            Next
        End Sub

        Public Function GetButtons() As Byte()
            Return _buttons
        End Function
    End Class

    Public Class Device
        Implements IDisposable

        Private _lines As String()
        Private _next As Integer
        Private _acquired As Boolean

        Public Sub New(ByVal guid As Guid)
        End Sub

        Public Sub Acquire()
            Dim file As String = Environment.GetEnvironmentVariable("TRACKSKULL_JOYSTICK")
            If String.IsNullOrEmpty(file) OrElse Not System.IO.File.Exists(file) Then Throw New InvalidOperationException("Input lost.")
            _lines = System.IO.File.ReadAllLines(file)
            _acquired = True
        End Sub

        Public Sub Unacquire()
            _acquired = False
        End Sub

        Public Property CurrentJoystickState As JoystickState = New JoystickState({32767, 32767, 32767})

        Public Sub Poll()
            If Not _acquired Then Throw New InvalidOperationException("Not acquired.")
            If _lines.Length = 0 Then Return
            Dim parts = _lines(_next).Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            _next = (_next + 1) Mod _lines.Length
            CurrentJoystickState = New JoystickState(Array.ConvertAll(parts, Function(p) Integer.Parse(p)))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _acquired = False
        End Sub
    End Class

End Namespace
