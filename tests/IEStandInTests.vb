Imports System.Net
Imports System.Threading

''' <summary>
''' The mshtml stand-in as the program reads it: pages served on loopback, navigated by a stand-in
''' browser, then read through the program's wrappers and Tools.
''' </summary>
Public Class IEStandInTests

    ''' <summary>
    ''' Serves the pages (path to HTML) on a free loopback port.
    ''' </summary>
    Private Shared Function serve(ByVal pages As Dictionary(Of String, String)) As TestServer
        ' Pages are keyed by the request's AbsolutePath, so keys need the leading slash and no
        ' query. The path argument of the handler is not used, and unknown paths are served with
        ' empty content.
        Return New TestServer(Function(path, req) TestServer.Page(If(pages.ContainsKey(req.Url.AbsolutePath), pages(req.Url.AbsolutePath), "")))
    End Function

    ''' <summary>
    ''' Navigates the browser and waits for its own DocumentComplete, pumping the thread that made it.
    ''' </summary>
    Private Shared Function open(ByVal ie As SHDocVw.InternetExplorerClass, ByVal url As String) As mshtml.HTMLDocument
        ' The event is polled with WaitOne(0) inside WaitFor, so the waiting thread never blocks.
        ' This lets events of the browser created on this thread reach the handler. Each call adds
        ' a handler to the browser, and these tests call open once per browser.
        Dim complete As New ManualResetEvent(False)
        AddHandler ie.DocumentComplete, Sub(pDisp As Object, ByRef address As Object)
                                            If pDisp Is ie Then complete.Set()
                                        End Sub
        ie.Navigate2(url)
        Assert.True(TestServer.WaitFor(Function() complete.WaitOne(0)))
        Return ie.Document
    End Function

    Private Shared Function firstOfTag(ByVal doc As mshtml.HTMLDocument, ByVal tag As String) As mshtml.IHTMLElement
        ' Walks doc.all in document order and compares tagName exactly. mshtml reports tag names
        ' in upper case, so callers pass "P" and "IMG". Returns Nothing if no element matches.
        For Each e As mshtml.IHTMLElement In doc.all
            If e.tagName = tag Then Return e
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub WrappersAndToolsReadElementsOfTheNavigatedPage()
        Dim pages As New Dictionary(Of String, String)
        pages("/dir/page.html") = "<html><head><title>T</title></head><body>" &
            "<p id='intro' class='c'>Hi</p><a href='../index.html?q=1#top' target='_blank'>Home</a>" &
            "<img src='img/logo.gif'></body></html>"
        Dim server As TestServer = serve(pages)
        Dim root As String = server.BaseUrl
        Dim ie As New SHDocVw.InternetExplorerClass
        Try
            Dim doc As mshtml.HTMLDocument = open(ie, root & "dir/page.html")

            ' The page's only link is resolved against /dir/page.html: "../index.html?q=1#top"
            ' becomes root & "index.html?q=1#top". Its search part is the query with its leading
            ' "?".
            Dim anchor As New webdoctor.wrappers.HtmlAnchorProperties(doc.links.item(0))
            Assert.Equal(root & "index.html?q=1#top", anchor.href)
            Assert.Equal("?q=1", anchor.search)
            Assert.Equal("_blank", anchor.target)

            Dim intro As New webdoctor.wrappers.HtmlElementProperties(firstOfTag(doc, "P"))
            Assert.Equal("intro", intro.id)
            Assert.Equal("c", intro.className)

            Dim img As mshtml.IHTMLElement = firstOfTag(doc, "IMG")
            ' "img/logo.gif" is resolved against the directory of /dir/page.html, giving root &
            ' "dir/img/logo.gif"; the image wrapper's src must give the same absolute address.
            Assert.Equal(root & "dir/img/logo.gif", webdoctor.Tools.HTTP.getAbsoluteUrl(img, "img/logo.gif"))
            Assert.Equal(root & "dir/img/logo.gif", New webdoctor.wrappers.HtmlImgProperties(img).src)
            ' selectElement reports its outcome as a status sentence naming the tag.
            Assert.Equal("Element A selected.", webdoctor.Tools.HTML.selectElement(firstOfTag(doc, "A")))
        Finally
            ie.Quit()
            server.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A frames page: the frame wrapper reaches the frame's loaded page, and selecting an element
    ''' reports that a frameset has no text range.
    ''' </summary>
    <Fact>
    Public Sub FrameWrapperReachesTheFramePageAndFramesetsHaveNoTextRange()
        Dim pages As New Dictionary(Of String, String)
        ' The frameset splits the window into 30% and the rest; the first FRAME in doc.all is the
        ' one named menu.
        pages("/frames.html") = "<html><frameset cols='30%,*'><frame name='menu' src='menu.html'><frame name='main' src='main.html'></frameset></html>"
        pages("/menu.html") = "<html><body>menu</body></html>"
        pages("/main.html") = "<html><body>main</body></html>"
        Dim server As TestServer = serve(pages)
        Dim root As String = server.BaseUrl
        Dim ie As New SHDocVw.InternetExplorerClass
        Try
            Dim doc As mshtml.HTMLDocument = open(ie, root & "frames.html")
            Dim frame As mshtml.IHTMLElement = firstOfTag(doc, "FRAME")

            Dim props As New webdoctor.wrappers.HtmlFrameProperties(frame)
            Assert.Equal("menu", props.name)
            ' documentURL is the address of the page loaded in the frame, which is menu.html
            ' resolved against the root.
            Assert.Equal(root & "menu.html", props.documentURL)
            ' A FRAME element yields no text range, so selectElement returns the message naming
            ' FRAME.
            Assert.Equal("No text range for element FRAME.", webdoctor.Tools.HTML.selectElement(frame))
        Finally
            ie.Quit()
            server.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A STYLE element's rules, one per selector, read and edited through the rule wrapper.
    ''' </summary>
    <Fact>
    Public Sub StylesheetRuleWrapperReadsAndWritesTheRule()
        Dim pages As New Dictionary(Of String, String)
        ' The sheet has a comment, an @import and one rule with two selectors. mshtml lists a
        ' grouped selector as one rule per selector and the @import not as a rule, so rules.length
        ' is 2 and item(1) is the "p" rule.
        pages("/style.html") = "<html><head><style>/* c */ @import url(x.css); h1, p { background-color: #fff; text-decoration: underline }</style></head><body></body></html>"
        Dim server As TestServer = serve(pages)
        Dim root As String = server.BaseUrl
        Dim ie As New SHDocVw.InternetExplorerClass
        Try
            Dim doc As mshtml.HTMLDocument = open(ie, root & "style.html")
            Dim sheet As mshtml.IHTMLStyleSheet = doc.styleSheets.item(0)
            Assert.Equal(2, sheet.rules.length)

            Dim rule As New webdoctor.wrappers.HtmlStylesheetRuleProperties(sheet.rules.item(1))
            Assert.Equal("p", rule.selectorText)
            Assert.Equal("#fff", rule.backgroundColor)
            Assert.True(rule.textDecorationUnderline)
            ' Setting color through the wrapper adds the declaration to the rule. The STYLE
            ' element's innerHTML then holds the rewritten rule text, which Contains matches as a
            ' substring.
            rule.color = "red"
            Assert.Contains("p { background-color: #fff; text-decoration: underline; color: red }", firstOfTag(doc, "STYLE").innerHTML)
        Finally
            ie.Quit()
            server.Dispose()
        End Try
    End Sub

End Class
