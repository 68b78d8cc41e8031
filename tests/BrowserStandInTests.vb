Imports System.Net
Imports System.Threading

''' <summary>
''' The browser and MIME database stand-ins as the program reads them: a browser's properties through
''' wrappers.IEProperties after it loaded a page served on loopback, and Tools.HTTP's extension
''' lookup after stubs/mimedb.sh filled the registry (tests/run.sh runs it first).
''' </summary>
Public Class BrowserStandInTests

    ''' <summary>
    ''' Serves one page on a free loopback port and returns its address.
    ''' </summary>
    Private Shared Function servePage(ByVal listener As HttpListener, ByVal html As String) As String
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim prefix As String = "http://127.0.0.1:" & port & "/"
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim t As New Thread(Sub()
                                Try
                                    While listener.IsListening
                                        Dim context As HttpListenerContext = listener.GetContext()
                                        Dim body As Byte() = Text.Encoding.UTF8.GetBytes(html)
                                        context.Response.ContentType = "text/html; charset=utf-8"
                                        context.Response.OutputStream.Write(body, 0, body.Length)
                                        context.Response.Close()
                                    End While
                                Catch ex As Exception
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
        Return prefix & "page.html"
    End Function

    <Fact>
    Public Sub IEPropertiesReadsTheNavigatedPage()
        Dim listener As New HttpListener
        Dim url As String = servePage(listener, "<html><head><title>Stand-in page</title></head><body><a href='next.html'>next</a></body></html>")
        Dim ie As New SHDocVw.InternetExplorerClass
        Try
            Dim complete As New ManualResetEvent(False)
            AddHandler ie.DocumentComplete, Sub(pDisp As Object, ByRef address As Object)
                                                If pDisp Is ie Then complete.Set()
                                            End Sub
            ie.Navigate2(url)
            Assert.True(complete.WaitOne(15000))

            Dim props As New webdoctor.wrappers.IEProperties(ie)
            Assert.Equal(url, props.LocationURL)
            Assert.Equal("Stand-in page", props.LocationName)
            Assert.Equal("Complete", props.ReadyState)
            Assert.False(props.Busy)
        Finally
            ie.Quit()
            listener.Close()
        End Try
    End Sub

    <Fact>
    Public Sub MimeTypeExtensionComesFromTheRegistry()
        Assert.Equal(".html", webdoctor.Tools.HTTP.getMimeTypeExtension("text/html"))
        Assert.Null(webdoctor.Tools.HTTP.getMimeTypeExtension("application/x-no-such-type"))
    End Sub

End Class
