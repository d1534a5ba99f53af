' Stand-in for the Windows Media Player ActiveX control (a host program, not rebuilt):
' a plain Control with a URL, play and stop, and a playing position taken from a clock.
Imports System.ComponentModel

Namespace AxWMPLib
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State
        Public Property URL As String = ""
        Public ReadOnly Ctlcontrols As New PlayerControls()

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Class PlayerControls
            Private ReadOnly _clock As New Diagnostics.Stopwatch()

            Public Sub play()
                _clock.Restart()
            End Sub

            Public Sub [stop]()
                _clock.Reset()
            End Sub

            ''' <summary>Seconds since play.</summary>
            Public ReadOnly Property currentPosition As Double
                Get
                    Return _clock.Elapsed.TotalSeconds
                End Get
            End Property
        End Class
    End Class
End Namespace
