' Stand-in for the NASA API server, which can't be reached here. It answers the one request the
' program makes, GET /planetary/apod?api_key=KEY, on loopback:
'   NasaApi.exe PORT KEY:REQUESTS [KEY:REQUESTS ...]
' A key given on the command line gets 200 while it has requests left and 429 once they are used
' up; any other key gets 403.
Module Program
    Sub Main(ByVal args As String())
        Dim remaining As New Dictionary(Of String, Integer)
        For Each arg In args.Skip(1)
            Dim parts = arg.Split(":"c)
            remaining(parts(0)) = Integer.Parse(parts(1))
        Next

        Dim listener As New Net.HttpListener
        listener.Prefixes.Add("http://localhost:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("NASA API stand-in listening on port " & args(0))
        Do
            Dim context = listener.GetContext()
            Dim key = If(context.Request.QueryString("api_key"), "")
            Dim body = ""
            If context.Request.Url.AbsolutePath <> "/planetary/apod" Then
                context.Response.StatusCode = 404
            ElseIf Not remaining.ContainsKey(key) Then
                context.Response.StatusCode = 403
            ElseIf remaining(key) = 0 Then
                context.Response.StatusCode = 429
            Else
                remaining(key) -= 1
                context.Response.StatusCode = 200
                body = "{""date"":""" & Date.Today.ToString("yyyy-MM-dd") & """}"
            End If
            Console.WriteLine(context.Request.Url.PathAndQuery & " -> " & context.Response.StatusCode)
            Dim bytes = Text.Encoding.UTF8.GetBytes(body)
            context.Response.ContentType = "application/json"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub
End Module
