Imports System.Net
Imports webdoctor
Imports webdoctor.wrappers

' The four inspector windows (browser properties, document, HTML window, location) opened on a
' stand-in browser that shows pages served here on 127.0.0.1.
Public Class InspectorsTests

    Private Shared Function serve(ByVal pages As Dictionary(Of String, String), ByRef prefix As String) As HttpListener
        Dim l As New HttpListener
        Dim port As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        prefix = "http://127.0.0.1:" & port & "/"
        l.Prefixes.Add(prefix)
        l.Start()
        Dim t As New Threading.Thread(Sub()
                                          While l.IsListening
                                              Try
                                                  Dim c = l.GetContext()
                                                  Dim body As String = Nothing
                                                  If Not pages.TryGetValue(c.Request.Url.AbsolutePath, body) Then
                                                      c.Response.StatusCode = 404
                                                      body = "<html><body>missing</body></html>"
                                                  End If
                                                  Dim b = Text.Encoding.UTF8.GetBytes(body)
                                                  c.Response.ContentType = "text/html; charset=utf-8"
                                                  c.Response.OutputStream.Write(b, 0, b.Length)
                                                  c.Response.Close()
                                              Catch
                                              End Try
                                          End While
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Return l
    End Function

    Private Shared Sub pumpUntil(ByVal done As Func(Of Boolean))
        Dim limit = Date.Now.AddSeconds(10)
        While Not done() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(done(), "timed out")
    End Sub

    Private Shared Function browse(ByVal url As String) As SHDocVw.InternetExplorer
        Dim ie As SHDocVw.InternetExplorer = New SHDocVw.InternetExplorerClass
        ie.Navigate2(url)
        pumpUntil(Function() ie.ReadyState = SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE AndAlso ie.LocationURL = url)
        Return ie
    End Function

    Private Shared Function grid(ByVal frm As Form) As Object
        Return frm.Controls.OfType(Of PropertyGrid)().First().SelectedObject
    End Function

    <Fact>
    Public Sub EachInspectorShowsThePageOfTheBrowser()
        Dim prefix As String = Nothing
        Dim pages As New Dictionary(Of String, String)
        pages("/dir/page.html") = "<html><head><title>Inspect me</title></head><body>" &
            "<iframe src=""/a.html""></iframe><iframe src=""/b.html""></iframe></body></html>"
        Dim server = serve(pages, prefix)
        Dim shells As New frmShells
        WindowsManager.mainWindow = shells
        Dim ie As SHDocVw.InternetExplorer = Nothing
        Try
            Dim url = prefix & "dir/page.html"
            ie = browse(url)
            Dim windows As ListView = shells.Controls.Find("lvWindows", True)(0)
            Dim before = windows.Items.Count

            Dim fIe As New frmInternetExplorer
            fIe.show(ie)
            Assert.Equal(url, CType(grid(fIe), IEProperties).LocationURL)

            Dim fDoc As New frmHtmlDocument
            fDoc.show(ie)
            Dim docProps As HtmlDocumentProperties = grid(fDoc)
            Assert.Equal("Inspect me", docProps.title)
            Assert.Equal(url, docProps.url)

            Dim doc As mshtml.HTMLDocument = ie.Document
            Dim fWin As New frmHtmlWindow
            fWin.show(ie, doc.parentWindow)
            Assert.Equal(2, CType(grid(fWin), htmlWindowProperties).length)

            Dim fLoc As New frmHtmlLocation
            fLoc.show(ie, doc.location)
            Dim locProps As HtmlLocationProperties = grid(fLoc)
            Assert.Equal(New Uri(prefix).Authority, locProps.host)
            Assert.Equal("/dir/page.html", locProps.pathname)

            ' Each window is listed on the Windows tab while it is open.
            Assert.Equal(before + 4, windows.Items.Count)
            fIe.Close() : fDoc.Close() : fWin.Close() : fLoc.Close()
            Assert.Equal(before, windows.Items.Count)
        Finally
            If ie IsNot Nothing Then ie.Quit()
            shells.Dispose()
            server.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SettingHrefInTheLocationWindowNavigatesTheBrowser()
        Dim prefix As String = Nothing
        Dim pages As New Dictionary(Of String, String)
        pages("/one.html") = "<html><head><title>One</title></head><body></body></html>"
        pages("/two.html") = "<html><head><title>Two</title></head><body></body></html>"
        Dim server = serve(pages, prefix)
        Dim shells As New frmShells
        WindowsManager.mainWindow = shells
        Dim ie As SHDocVw.InternetExplorer = Nothing
        Try
            ie = browse(prefix & "one.html")
            Dim doc As mshtml.HTMLDocument = ie.Document
            Dim fLoc As New frmHtmlLocation
            fLoc.show(ie, doc.location)
            CType(grid(fLoc), HtmlLocationProperties).href = prefix & "two.html"
            pumpUntil(Function() ie.ReadyState = SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE AndAlso ie.LocationURL = prefix & "two.html")
            Assert.Equal("Two", CType(ie.Document, mshtml.HTMLDocument).title)
            fLoc.Close()
        Finally
            If ie IsNot Nothing Then ie.Quit()
            shells.Dispose()
            server.Close()
        End Try
    End Sub

End Class
