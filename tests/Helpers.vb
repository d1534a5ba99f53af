<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Shared test plumbing: the trial registry, private calls and message boxes.</summary>
Module Helpers
    ''' <summary>Removes the trial's registry key, then writes the given values.</summary>
    Sub PrepareRegistry(ByVal f As frmReg, ByVal values As Dictionary(Of String, String))
        Registry.CurrentUser.DeleteSubKeyTree("Software\" & f.RegSubKeyName, False)
        Dim key = Registry.CurrentUser.CreateSubKey("Software\" & f.RegSubKeyName)
        For Each kv In values
            key.SetValue(kv.Key, kv.Value)
        Next
        key.Close()
    End Sub

    Function ReadRegistry(ByVal f As frmReg, ByVal name As String) As String
        Using key = Registry.CurrentUser.OpenSubKey("Software\" & f.RegSubKeyName)
            Return key.GetValue(name, "").ToString
        End Using
    End Function

    Sub CallPrivate(ByVal target As Object, ByVal name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).Invoke(target, args)
    End Sub

    ''' <summary>
    ''' Runs action while a timer answers every other open form (message boxes, dialogs) with
    ''' answer; returns the titles of the forms it answered.
    ''' </summary>
    Function Answering(ByVal action As Action, Optional ByVal answer As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If Not before.Contains(f) AndAlso f.Visible Then
                                       before.Add(f)
                                       If answer Is Nothing OrElse answer(f) Then
                                           seen.Add(f.Text)
                                           f.Close()
                                       End If
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function
End Module

''' <summary>The serial board stand-in: a socat pseudo-terminal that logs what it receives in hex.</summary>
Public Class Board
    Implements IDisposable
    Public ReadOnly Port As String = IO.Path.Combine(IO.Path.GetTempPath(), "tsboard" & Guid.NewGuid().ToString("N").Substring(0, 6))
    Private ReadOnly _log As String = Port & ".log"
    Private ReadOnly _socat As Process

    Public Sub New()
        _socat = Process.Start(New ProcessStartInfo("sh", "-c ""exec socat -u -x pty,raw,echo=0,link=" & Port & " OPEN:/dev/null 2>>" & _log & """") With {.UseShellExecute = False})
        For i As Integer = 1 To 50
            If IO.File.Exists(Port) Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Sub

    ''' <summary>Every byte received so far, as hex.</summary>
    Public Function Received() As String
        Threading.Thread.Sleep(300)
        Return String.Join(" ", IO.File.ReadAllLines(_log).Where(Function(l) l.StartsWith(" ")).Select(Function(l) l.Trim()))
    End Function

    Public Sub Clear()
        Threading.Thread.Sleep(300)
        IO.File.WriteAllText(_log, "")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _socat.HasExited Then _socat.Kill()
    End Sub
End Class

''' <summary>The browser stand-in (stubs/browser/xdg-open) first on PATH, writing to its own log.</summary>
Public Class Browser
    Private ReadOnly log As String = IO.Path.GetTempFileName()

    Public Sub New()
        Dim dir = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "browser"))
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(dir) Then
            Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Environment.SetEnvironmentVariable("TRACKSKULL_BROWSER_LOG", log)
    End Sub

    ''' <summary>The address handed over, once the browser has written it.</summary>
    Public Function Opened() As String
        For i As Integer = 1 To 30
            If IO.File.ReadAllText(log) <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return IO.File.ReadAllText(log).Trim()
    End Function
End Class
