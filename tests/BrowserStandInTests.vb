Imports System.Net
Imports System.Threading

''' <summary>
''' The browser and MIME database stand-ins as the program reads them: a browser's properties through
''' wrappers.IEProperties after it loaded a page served on loopback, and Tools.HTTP's extension
''' lookup after stubs/mimedb.sh filled the registry (tests/run.sh runs it first).
''' </summary>
Public Class BrowserStandInTests

    <Fact>
    Public Sub IEPropertiesReadsTheNavigatedPage()
        Dim server As New TestServer(Function(path, req) TestServer.Page("<html><head><title>Stand-in page</title></head><body><a href='next.html'>next</a></body></html>"))
        Dim url As String = server.BaseUrl & "page.html"
        Dim ie As New SHDocVw.InternetExplorerClass
        Try
            Dim complete As New ManualResetEvent(False)
            AddHandler ie.DocumentComplete, Sub(pDisp As Object, ByRef address As Object)
                                                If pDisp Is ie Then complete.Set()
                                            End Sub
            ie.Navigate2(url)
            Assert.True(TestServer.WaitFor(Function() complete.WaitOne(0)))

            Dim props As New webdoctor.wrappers.IEProperties(ie)
            Assert.Equal(url, props.LocationURL)
            Assert.Equal("Stand-in page", props.LocationName)
            Assert.Equal("Complete", props.ReadyState)
            Assert.False(props.Busy)
        Finally
            ie.Quit()
            server.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MimeTypeExtensionComesFromTheRegistry()
        Assert.Equal(".html", webdoctor.Tools.HTTP.getMimeTypeExtension("text/html"))
        Assert.Null(webdoctor.Tools.HTTP.getMimeTypeExtension("application/x-no-such-type"))
    End Sub

End Class
