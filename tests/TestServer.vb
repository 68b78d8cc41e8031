Imports System.Net

''' <summary>
''' Serves pages on 127.0.0.1 for the tests: each request's path (with its query) is answered by
''' the given function, which returns status, content type and body.
''' </summary>
Public Class TestServer
    Implements IDisposable

    Public Delegate Function Responder(ByVal path As String, ByVal request As HttpListenerRequest) As Tuple(Of Integer, String, String)

    Private mListener As HttpListener
    Public ReadOnly BaseUrl As String
    ''' <summary>The cookie that the answer to a path sets (Set-Cookie), by path.</summary>
    Public ReadOnly Cookies As New Collections.Generic.Dictionary(Of String, String)

    Public Sub New(ByVal respond As Responder)
        Dim port As Integer = FreePort()
        BaseUrl = "http://127.0.0.1:" & port & "/"
        mListener = New HttpListener
        mListener.Prefixes.Add(BaseUrl)
        mListener.Start()
        Dim th As New Threading.Thread(Sub() Serve(respond))
        th.IsBackground = True
        th.Start()
    End Sub

    Private Sub Serve(ByVal respond As Responder)
        While mListener.IsListening
            Try
                Dim ctx As HttpListenerContext = mListener.GetContext()
                Dim path As String = ctx.Request.Url.PathAndQuery
                Dim answer As Tuple(Of Integer, String, String) = respond(path, ctx.Request)
                Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes(answer.Item3)
                ctx.Response.StatusCode = answer.Item1
                If Cookies.ContainsKey(path) Then ctx.Response.AppendHeader("Set-Cookie", Cookies(path))
                ctx.Response.ContentType = answer.Item2
                ctx.Response.ContentLength64 = bytes.Length
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                ctx.Response.Close()
            Catch ex As Exception
            End Try
        End While
    End Sub

    Public Shared Function Page(ByVal html As String) As Tuple(Of Integer, String, String)
        Return Tuple.Create(200, "text/html; charset=utf-8", html)
    End Function

    Private Shared Function FreePort() As Integer
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>
    ''' Pumps the test thread's messages until done returns True or the time runs out.
    ''' </summary>
    Public Shared Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 15) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        While Now < limit
            Application.DoEvents()
            If done() Then Return True
            Threading.Thread.Sleep(20)
        End While
        Return done()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Under Mono, Close alone leaves IsListening True and Serve spinning on the closed
        ' listener, a thread that makes mono abort when the runner ends; Stop clears it.
        mListener.Stop()
        mListener.Close()
    End Sub
End Class
