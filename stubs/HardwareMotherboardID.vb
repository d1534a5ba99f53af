' Stand-in for the outside HardwareMotherboardID library: reads the board's serial number
' from the system (Linux DMI) and throws where none can be read.
Namespace HardwareMotherboardID.nsMotherBoardID
    Public Class MotherBoardID
        Public Shared Function GetMotherBoardID() As String
            Dim serial As String = File.ReadAllText("/sys/class/dmi/id/board_serial").Trim()
            If serial = "" Then Throw New InvalidOperationException("No motherboard serial number.")
            Return serial
        End Function
    End Class
End Namespace
