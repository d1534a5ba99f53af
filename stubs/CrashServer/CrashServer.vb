' Stand-in for the crash report server (a server that can't be had here): an HttpListener on the
' port given as the first argument (default 8089). It prints the posted MailEmail, MailSubject and
' MailMessage fields of each request and answers "Report received". The program reaches it at
' 127.0.0.1 through http_proxy=http://127.0.0.1:PORT, with its own address unchanged.
Imports System
Imports System.IO
Imports System.Net

Module CrashServer
    Sub Main(ByVal args As String())
        Dim port As String = If(args.Length > 0, args(0), "8089")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://+:" & port & "/")  ' any Host: a proxied request names the report address
        listener.Start()
        Console.WriteLine("crash report server on port " & port)
        Do
            Dim context = listener.GetContext()
            Dim body As String
            Using reader As New StreamReader(context.Request.InputStream)
                body = reader.ReadToEnd()
            End Using
            Dim fields = Web.HttpUtility.ParseQueryString(body)
            Console.WriteLine("== " & context.Request.HttpMethod & " " & context.Request.Url.ToString())
            For Each name In {"MailEmail", "MailSubject", "MailMessage"}
                Console.WriteLine(name & ": " & fields(name))
            Next
            Console.Out.Flush()
            Dim answer = Text.Encoding.ASCII.GetBytes("Report received")
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
