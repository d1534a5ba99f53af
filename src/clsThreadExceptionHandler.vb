''' <summary>
''' Turns unhandled exceptions, from the application domain or the Windows Forms thread, into an
''' optional emailed error report. Both handlers pass the exception to GenerateReport.
''' GenerateReport asks the user first and, on Yes, sends the text built by ExceptionScrubber
''' through SendEmail. Every path ends with a status message box. The report joins the exception
''' details, the assembly version, the settings file and the debug buffer, with line breaks turned
''' into HTML breaks.
''' </summary>
Public Class clsThreadExceptionHandler

    Public Sub UnhandledException(ByVal sender As Object, _
   ByVal e As UnhandledExceptionEventArgs)

        GenerateReport(CType(e.ExceptionObject, Exception))

    End Sub

    Public Sub ThreadException(ByVal sender As Object, _
        ByVal e As System.Threading.ThreadExceptionEventArgs)

        GenerateReport(e.Exception)

    End Sub

    Public Function ExceptionScrubber(ByVal e As Exception) As String

        Dim debugOutput As String
        debugOutput = Now & " -------------------START DEBUG OUPUT---------------------" & vbNewLine

        'add in the debuger information
        Dim i As Integer = 0
        ' The bound is inclusive, so debugBuffer must hold at least debugBufferSize + 1 entries.
        For i = 0 To debugBufferSize
            debugOutput = debugOutput & debugBuffer(i)
        Next

        ' From here on, any statement that fails is skipped and the next one runs. For example,
        ' when InnerException is Nothing the Exception line is dropped and the rest of the report
        ' is still built.
        On Error Resume Next
        Dim reportDetails As String = "Message: " + e.Message + vbNewLine
        reportDetails += "<br><br>Exception: " + e.InnerException.Message + vbNewLine
        reportDetails += "<br><br>Trace: " + e.StackTrace + vbNewLine
        reportDetails += "<br><br>Source: " + e.Source + vbNewLine
        reportDetails += "<br><br>Version: " + System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString + vbNewLine + vbNewLine

        ' The settings file is read from the folder in strINIFilePath. If the read fails, the
        ' Settings part is simply left out.
        reportDetails += "<br><br>Settings: " + (My.Computer.FileSystem.ReadAllText(modINIFile.strINIFilePath & "settings.ini")).Replace(vbNewLine, "<br>")

        reportDetails += "<br><br>" + debugOutput.Replace(vbNewLine, "<br>")

        Return reportDetails

    End Function

    Public Sub GenerateReport(ByVal e As System.Exception)


        If MessageBox.Show("Sorry for the inconvenience. TrackSkull has encountered a Critical Error." & vbNewLine & vbNewLine & "Do you want to send an error report to WelroNex? This information will be sent anonymously, no personal information will be transmitted.", "Critical Error", MessageBoxButtons.YesNo, MessageBoxIcon.Error) = Windows.Forms.DialogResult.Yes Then

            Try
                ' Any failure while sending is caught and shown to the user as a connection
                ' problem.
                SendEmail("reports@WelroNex.example", "TrackSkull Error Report", ExceptionScrubber(e), " ")
                MessageBox.Show("The error report has been sent, you may need to re-start TrackSkull.", "Report Status")
            Catch ex As Exception
                MessageBox.Show("Unable to send the error report, please make sure you are connected to the internet. You may need to re-start TrackSkull.", "Report Status")
            End Try

        Else
            MessageBox.Show("NO report has been sent. You may need to re-start TrackSkull.", "Report Status")
        End If

    End Sub

End Class
