' Stand-in for the analytics collector (a web service this machine can't reach). It listens on
' 127.0.0.1 at the port given on its command line, answers each POST with 200, and prints each
' hit it receives, one line a hit.
Imports System.IO
Imports System.Net

Module Collector

    Sub Main(ByVal args() As String)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Collector listening on http://127.0.0.1:" & args(0) & "/")

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            If context.Request.HttpMethod = "POST" Then
                Using reader As New StreamReader(context.Request.InputStream)
                    Console.WriteLine(reader.ReadToEnd())
                End Using
                context.Response.StatusCode = 200
            Else
                context.Response.StatusCode = 405
            End If
            context.Response.Close()
        Loop
    End Sub

End Module
