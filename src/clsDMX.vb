Imports System.Runtime.InteropServices

''' <summary>
''' ENTTEC's Open DMX USB and DMX USB Pro through FTDI's D2XX library. Channels 1 to 512 are kept
''' in one frame after the start code; sendDMX sends the whole frame.
''' </summary>
Public Class clsDMX
    <DllImport("FTD2XX.dll")> Private Shared Function FT_Open(ByVal deviceNumber As Integer, ByRef handle As IntPtr) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_Close(ByVal handle As IntPtr) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_ResetDevice(ByVal handle As IntPtr) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_SetBaudRate(ByVal handle As IntPtr, ByVal baudRate As Integer) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_SetDataCharacteristics(ByVal handle As IntPtr, ByVal wordLength As Byte, ByVal stopBits As Byte, ByVal parity As Byte) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_SetFlowControl(ByVal handle As IntPtr, ByVal flowControl As Short, ByVal xon As Byte, ByVal xoff As Byte) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_ClrRts(ByVal handle As IntPtr) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_Purge(ByVal handle As IntPtr, ByVal mask As Integer) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_SetBreakOn(ByVal handle As IntPtr) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_SetBreakOff(ByVal handle As IntPtr) As Integer
    End Function
    <DllImport("FTD2XX.dll")> Private Shared Function FT_Write(ByVal handle As IntPtr, ByVal buffer As Byte(), ByVal length As Integer, ByRef written As Integer) As Integer
    End Function

    Private Const FT_OK As Integer = 0
    Private _handle As IntPtr = IntPtr.Zero
    Private _pro As Boolean
    ''' <summary>Start code (0) in slot 0, then channels 1 to 512.</summary>
    Private _frame(512) As Byte

    Public ReadOnly Property Connected() As Boolean
        Get
            Return _handle <> IntPtr.Zero
        End Get
    End Property

    ''' <summary>
    ''' Opens the first device for the Pro (pro) or the Open DMX. With setUp the line is made ready
    ''' to send (250000 baud, 8 bits, 2 stop bits, no flow control); without it the device is only
    ''' opened, as a test that one is there.
    ''' </summary>
    Public Function Init(ByVal pro As Boolean, ByVal setUp As Boolean) As Boolean
        Dim handle As IntPtr
        If FT_Open(0, handle) <> FT_OK Then Return False
        _handle = handle
        _pro = pro
        If setUp Then
            FT_ResetDevice(_handle)
            FT_SetBaudRate(_handle, 250000)
            FT_SetDataCharacteristics(_handle, 8, 2, 0)
            FT_SetFlowControl(_handle, 0, 0, 0)
            FT_ClrRts(_handle)
            FT_Purge(_handle, 3)
        End If
        Return True
    End Function

    ''' <summary>Closes the device; with clearChannels every channel goes back to 0.</summary>
    Public Sub Done(ByVal clearChannels As Boolean)
        If Connected Then FT_Close(_handle)
        _handle = IntPtr.Zero
        If clearChannels Then Array.Clear(_frame, 0, _frame.Length)
    End Sub

    Public Sub updateDMX(ByVal channel As Integer, ByVal value As Byte)
        _frame(channel) = value
    End Sub

    Public Sub sendDMX()
        If Not Connected Then Return
        Dim written As Integer
        If _pro Then
            ' The Pro's "Output Only Send DMX" packet: label 6 and the length around the frame.
            Dim packet(_frame.Length + 4) As Byte
            packet(0) = &H7E
            packet(1) = 6
            packet(2) = CByte(_frame.Length And &HFF)
            packet(3) = CByte(_frame.Length >> 8)
            _frame.CopyTo(packet, 4)
            packet(packet.Length - 1) = &HE7
            FT_Write(_handle, packet, packet.Length, written)
        Else
            FT_SetBreakOn(_handle)
            FT_SetBreakOff(_handle)
            FT_Write(_handle, _frame, _frame.Length, written)
        End If
    End Sub
End Class
