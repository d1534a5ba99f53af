''' <summary>Crash reports to the report server stand-in, and the settings file.</summary>
Public Class ReportTests
    ''' <summary>Answers the Critical Error question with answer and closes every other box.</summary>
    Private Shared Function Reporting(ByVal answer As String) As List(Of String)
        Dim boom As Exception = Nothing
        Initialize()
        Try
            ' An error such as a conversion of letters to a number.
            Dim n As Integer = CInt("abc")
        Catch ex As InvalidCastException
            boom = ex
        End Try
        ' GenerateReport asks the Critical Error question. The callback clicks the chosen answer
        ' once that box is running, and returns True so that Answering closes every other box.
        Return Answering(Sub() Call New clsThreadExceptionHandler().GenerateReport(boom),
                         Function(w)
                             If w.Text = "Critical Error" Then
                                 Dim b = w.Controls.OfType(Of Button).First(Function(x) x.Text.Replace("&", "") = answer)
                                 w.BeginInvoke(New Action(AddressOf b.PerformClick))
                                 Return False
                             End If
                             Return True
                         End Function)
    End Function

    Friend Shared Function StartServer(ByVal port As Integer, ByVal output As Text.StringBuilder) As Process
        ' The crash server runs under mono and prints to standard output what it receives.
        Dim p = Process.Start(New ProcessStartInfo("mono", "CrashServer.exe " & port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output arrives on another thread, so appends to the shared builder are locked.
        AddHandler p.OutputDataReceived, Sub(s, e)
                                             SyncLock output
                                                 output.AppendLine(e.Data)
                                             End SyncLock
                                         End Sub
        p.BeginOutputReadLine()
        ' Gives the server time to start listening before any request reaches it.
        Threading.Thread.Sleep(1500)
        ' Routing web requests through the server's port sends the report to it.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:" & port)
        Return p
    End Function

    <Fact>
    Sub YesSendsTheReportWithDebugLinesAndSettings()
        Dim output As New Text.StringBuilder
        Dim server = StartServer(18089, output)
        Try
            ' A settings key and a debug line written beforehand must both appear in the sent
            ' report.
            WriteKey("settings.ini", "Main", "ReportMarker", "seen")
            DebugWriteLine("debug marker line")
            Dim seen = Reporting("Yes")
            ' Lets the server's last output reach the buffer.
            Threading.Thread.Sleep(500)
            Assert.Equal({"Report Status"}, seen.ToArray())
            Dim text = output.ToString()
            Assert.Contains("MailSubject: TrackSkull Error Report", text)
            Assert.Contains("Conversion from string ""abc""", text)
            Assert.Contains("debug marker line", text)
            Assert.Contains("ReportMarker=seen", text)
        Finally
            server.Kill()
        End Try
    End Sub

    <Fact>
    Sub NoSendsNothing()
        Dim output As New Text.StringBuilder
        Dim server = StartServer(18090, output)
        Try
            ' The status box still appears when the report is refused.
            Assert.Equal({"Report Status"}, Reporting("No").ToArray())
            Threading.Thread.Sleep(500)
            Assert.DoesNotContain("MailSubject", output.ToString())
        Finally
            server.Kill()
        End Try
    End Sub

    <Fact>
    Sub SettingsAreWrittenAndReadBack()
        ' A fresh name guarantees that the file does not exist yet.
        Dim file = "test" & Guid.NewGuid().ToString("N") & ".ini"
        ' A missing file or key reads as "0".
        Assert.Equal("0", ReadKey(file, "Main", "Card"))
        WriteKey(file, "Main", "Card", "SSC32")
        WriteKey(file, "Main", "Port", "/dev/ttyUSB0")
        WriteKey(file, "Other", "Card", "LOR")
        ' Writing a key again replaces its value, while the same key in another section stays
        ' apart.
        WriteKey(file, "Main", "Card", "miniSSC")
        Assert.Equal("miniSSC", ReadKey(file, "Main", "Card"))
        Assert.Equal("/dev/ttyUSB0", ReadKey(file, "Main", "Port"))
        Assert.Equal("LOR", ReadKey(file, "Other", "Card"))
        Assert.Equal("0", ReadKey(file, "Main", "Missing"))
        IO.File.Delete(strINIFilePath & file)
    End Sub
End Class
