' Stand-in for the TrackIR camera's SDK (OptiTrack, a device): the collection finds one camera
' when TRACKSKULL_TRACKIR names a text file of "yaw pitch roll" lines; the started camera raises
' FrameAvailable on the UI thread for one line after another, starting again at the end.
Imports System.Globalization

Namespace OptiTrack

    Public Enum NP_LED_IDENTIFIER
        NP_LED_RED
        NP_LED_BLUE
    End Enum

    Public Enum NP_CAMERA_OPTION
        NP_OPTION_EXPOSURE_LEVEL
        NP_OPTION_MARKER
        NP_OPTION_GRAYSCALE_DECODER
        NP_OPTION_HIGHPASS_FILTER
    End Enum

    Public Class NPCameraFrame
        Public Values As Double()

        Public Sub Free()
        End Sub
    End Class

    Public Class NPCamera
        Public Event FrameAvailable(ByVal objCamera As NPCamera)

        Private ReadOnly _lines As String()
        Private _next As Integer
        Private _frame As NPCameraFrame
        Private WithEvents _timer As New Timer() With {.Interval = 10}

        Public Sub New(ByVal file As String)
            _lines = System.IO.File.ReadAllLines(file)
            SerialNumber = System.IO.Path.GetFileNameWithoutExtension(file)
        End Sub

        Public ReadOnly Property SerialNumber As String
        Public ReadOnly Property Width As Integer = 355

        Public Sub Open()
        End Sub

        Public Sub Start()
            _timer.Start()
        End Sub

        Public Sub [Stop]()
            _timer.Stop()
        End Sub

        Public Sub Close()
        End Sub

        Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
            If _lines.Length = 0 Then Return
            Dim parts = _lines(_next).Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            _next = (_next + 1) Mod _lines.Length
            If parts.Length < 3 Then Return
            _frame = New NPCameraFrame With {.Values = {Double.Parse(parts(0), CultureInfo.InvariantCulture),
                Double.Parse(parts(1), CultureInfo.InvariantCulture), Double.Parse(parts(2), CultureInfo.InvariantCulture)}}
            RaiseEvent FrameAvailable(Me)
        End Sub

        Public Function GetFrame(ByVal wait As Integer) As NPCameraFrame
            Return _frame
        End Function

        Public Sub DrawFrame(ByVal frame As NPCameraFrame, ByVal hwnd As Integer)
        End Sub

        Public Sub SetLED(ByVal led As NP_LED_IDENTIFIER, ByVal turnOn As Boolean)
        End Sub

        Public Sub SetOption(ByVal opt As NP_CAMERA_OPTION, ByVal value As Object)
        End Sub
    End Class

    Public Class NPCameraCollection
        Implements IEnumerable(Of NPCamera)

        Public Event DeviceArrival(ByVal objCamera As NPCamera)
        Public Event DeviceRemoval(ByVal objCamera As NPCamera)

        Private ReadOnly _cameras As New List(Of NPCamera)

        Public Sub [Enum]()
            _cameras.Clear()
            Dim file As String = Environment.GetEnvironmentVariable("TRACKSKULL_TRACKIR")
            If Not String.IsNullOrEmpty(file) AndAlso System.IO.File.Exists(file) Then _cameras.Add(New NPCamera(file))
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _cameras.Count
            End Get
        End Property

        Public Function Item(ByVal index As Integer) As NPCamera
            Return _cameras(index)
        End Function

        Public Function GetEnumerator() As IEnumerator(Of NPCamera) Implements IEnumerable(Of NPCamera).GetEnumerator
            Return _cameras.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return _cameras.GetEnumerator()
        End Function
    End Class

    Public Class NPCameraCollectionClass
        Inherits NPCameraCollection
    End Class

    ''' <summary>Takes the yaw, pitch and roll of a frame.</summary>
    Public Class NPVector
        Public Yaw, Pitch, Roll As Double

        Public Sub Update(ByVal camera As NPCamera, ByVal frame As NPCameraFrame)
            If frame Is Nothing Then Return
            Yaw = frame.Values(0)
            Pitch = frame.Values(1)
            Roll = frame.Values(2)
        End Sub
    End Class

    Public Class NPSmoothing
        Public Sub Update(ByVal value As Double, ByVal extra As Double)
        End Sub
    End Class

End Namespace
