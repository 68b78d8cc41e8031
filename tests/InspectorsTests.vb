Imports webdoctor
Imports webdoctor.wrappers

' The inspector windows (browser properties, document, HTML window, location) opened on a
' stand-in browser showing a page served on 127.0.0.1.
Public Class InspectorsTests

    Private Shared Function browse(ByVal url As String) As SHDocVw.InternetExplorer
        ' Polls until the browser is complete and LocationURL equals the requested address
        ' exactly; a page that ends at another address fails the assertion after the wait.
        Dim ie As SHDocVw.InternetExplorer = New SHDocVw.InternetExplorerClass
        ie.Navigate2(url)
        Assert.True(TestServer.WaitFor(Function() ie.ReadyState = SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE AndAlso ie.LocationURL = url))
        Return ie
    End Function

    <Fact>
    Public Sub EachInspectorShowsThePageOfTheBrowser()
        ' Every path gets the same page, with two iframes, so the HTML window's length counts 2
        ' frames and the title is fixed.
        Using server As New TestServer(Function(path, req) TestServer.Page("<html><head><title>Inspect me</title></head><body>" &
                "<iframe src=""/a.html""></iframe><iframe src=""/b.html""></iframe></body></html>"))
            Dim shells As New frmShells
            ' The inspectors are shown only after a main window is set in WindowsManager.
            WindowsManager.mainWindow = shells
            Dim url As String = server.BaseUrl & "dir/page.html"
            Dim ie As SHDocVw.InternetExplorer = browse(url)
            Try
                Dim fIe As New frmInternetExplorer
                fIe.show(ie)
                Assert.Equal(url, CType(fIe.PropertyGrid1.SelectedObject, IEProperties).LocationURL)

                Dim fDoc As New frmHtmlDocument
                fDoc.show(ie)
                Dim docProps As HtmlDocumentProperties = fDoc.PropertyGrid1.SelectedObject
                Assert.Equal("Inspect me", docProps.title)
                Assert.Equal(url, docProps.url)
                ' A colour picked in the grid reaches the page as HTML writes one.
                docProps.bgColor = Drawing.Color.FromArgb(1, 2, 171)
                Assert.Equal("#0102AB", CType(ie.Document, mshtml.HTMLDocument).bgColor)

                Dim doc As mshtml.HTMLDocument = ie.Document
                Dim fWin As New frmHtmlWindow
                fWin.show(ie, doc.parentWindow)
                Assert.Equal(2, CType(fWin.PropertyGrid1.SelectedObject, htmlWindowProperties).length)

                Dim fLoc As New frmHtmlLocation
                fLoc.show(ie, doc.location)
                Dim locProps As HtmlLocationProperties = fLoc.PropertyGrid1.SelectedObject
                ' host is the authority of the served address, which includes the server's port.
                Assert.Equal(New Uri(url).Authority, locProps.host)
                Assert.Equal("/dir/page.html", locProps.pathname)
                Assert.Equal("Ready.", fLoc.StatusBar1.Text)

                ' The inspectors are closed only when every assertion passed; the Finally block
                ' always quits the browser and disposes the main window.
                fIe.Close() : fDoc.Close() : fWin.Close() : fLoc.Close()
            Finally
                ie.Quit()
                shells.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SettingHrefInTheLocationWindowNavigatesTheBrowser()
        ' Each page's title is its request path, so the title after navigation shows which page
        ' the server sent.
        Using server As New TestServer(Function(path, req) TestServer.Page("<html><head><title>" & path & "</title></head><body></body></html>"))
            Dim shells As New frmShells
            WindowsManager.mainWindow = shells
            Dim ie As SHDocVw.InternetExplorer = browse(server.BaseUrl & "one.html")
            Try
                Dim doc As mshtml.HTMLDocument = ie.Document
                Dim fLoc As New frmHtmlLocation
                fLoc.show(ie, doc.location)
                ' Writing href through the location wrapper navigates the same browser. The wait
                ' then requires the browser to be complete on two.html.
                CType(fLoc.PropertyGrid1.SelectedObject, HtmlLocationProperties).href = server.BaseUrl & "two.html"
                Assert.True(TestServer.WaitFor(Function() ie.ReadyState = SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE AndAlso ie.LocationURL = server.BaseUrl & "two.html"))
                Assert.Equal("/two.html", CType(ie.Document, mshtml.HTMLDocument).title)
                ' After navigation, the location window's object reports the new path without
                ' being shown again.
                Assert.Equal("/two.html", CType(fLoc.PropertyGrid1.SelectedObject, HtmlLocationProperties).pathname)
                fLoc.Close()
            Finally
                ie.Quit()
                shells.Dispose()
            End Try
        End Using
    End Sub

End Class
