Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' Takes the program's hits on 127.0.0.1, as the analytics collector does, keeping each hit's
''' fields; the program is pointed at it through UA_COLLECT_URL.
''' </summary>
Public Class Collector
    Implements IDisposable

    ''' <summary>
    ''' Each POST body becomes one dictionary of field name to unescaped value. Receive runs as a
    ''' listener callback, so it adds under a lock on this list.
    ''' </summary>
    Public ReadOnly Hits As New List(Of Dictionary(Of String, String))
    ReadOnly listener As New HttpListener

    Public Sub New()
        ' Binding to port 0 lets the system choose a free port. The probe is stopped so that the
        ' HttpListener can take that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        listener.BeginGetContext(AddressOf Receive, Nothing)
        ' This variable applies to the whole process and Dispose leaves it set. A post made after
        ' disposal therefore reaches a closed port and fails.
        Environment.SetEnvironmentVariable("UA_COLLECT_URL", "http://127.0.0.1:" & port & "/collect")
    End Sub

    Private Sub Receive(result As IAsyncResult)
        Dim context As HttpListenerContext
        Try
            ' EndGetContext throws once Dispose has closed the listener, and the pending callback
            ' then just returns.
            context = listener.EndGetContext(result)
        Catch ex As Exception
            Return
        End Try
        ' The next wait is started before this body is read, so another hit can be accepted while
        ' this one is parsed.
        listener.BeginGetContext(AddressOf Receive, Nothing)
        Using reader As New StreamReader(context.Request.InputStream)
            ' A body "v=1&t=screenview" splits into {"v","1"} and {"t","screenview"}. A repeated
            ' field name makes ToDictionary throw.
            Dim fields = reader.ReadToEnd().Split("&"c).Select(Function(field) field.Split("="c))
            SyncLock Hits
                Hits.Add(fields.ToDictionary(Function(field) field(0), Function(field) Uri.UnescapeDataString(field(1))))
            End SyncLock
        End Using
        context.Response.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub
End Class
