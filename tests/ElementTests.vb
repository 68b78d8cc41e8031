Imports webdoctor

''' <summary>
''' The HTML element window opened on a served page's documentElement, as the main window's Edit HTML
''' element opens it, and the element editors reached from it.
''' </summary>
Public Class ElementTests
    Implements IDisposable

    ''' <summary>
    ''' The page has a STYLE element with two rules, an anchor with an id, an image with a name, a
    ''' form with INPUT and SELECT, an IFRAME and an EMBED. Only "/" serves it; every other path,
    ''' such as frame.html, gets a bare body page.
    ''' </summary>
    Const PAGE As String = "<html><head><title>t</title>" &
        "<style id=""st"">.warn { color: red } #home { font-weight: bold }</style>" &
        "<script>var x = 1;</script></head><body>" &
        "<a id=""home"" href=""sub/page.html"">link</a><img name=""pic"" src=""pic.gif"">" &
        "<form name=""f"" action=""/go""><input name=""q"" value=""v""><select name=""s""><option>one</option></select></form>" &
        "<iframe src=""frame.html""></iframe><embed src=""movie.swf""></body></html>"

    ' One server serves the page to every test of the class.
    Private Shared server As New TestServer(Function(path, request) TestServer.Page(If(path = "/", PAGE, "<html><body>x</body></html>")))
    Private ie As SHDocVw.InternetExplorer
    Private frm As frmHtmlElement

    ''' <summary>
    ''' A fresh main window is set for each test before the element window is created. The handler
    ''' checks pDisp against the top browser because the iframe raises its own DocumentComplete;
    ''' without the check, the wait could end while the top page is still loading.
    ''' </summary>
    Public Sub New()
        WindowsManager.mainWindow = New frmShells
        ie = New SHDocVw.InternetExplorerClass
        Dim done As Boolean = False
        AddHandler ie.DocumentComplete, Sub(pDisp As Object, ByRef URL As Object)
                                            If pDisp Is ie Then done = True
                                        End Sub
        ie.Navigate2(server.BaseUrl)
        Assert.True(TestServer.WaitFor(Function() done), "page not loaded")
        frm = New frmHtmlElement
        frm.show(ie, CType(ie.Document, mshtml.HTMLDocument).documentElement)
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Takes a snapshot of the open forms with ToArray, because closing a form changes
        ' Application.OpenForms while it is being enumerated. This also closes editors that a test
        ' opened.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
        ie.Quit()
        WindowsManager.mainWindow.Dispose()
    End Sub

    ''' <summary>The element nodes (not the style rules' nodes) in tree order.</summary>
    Private Function elementNodes(ByVal nodes As TreeNodeCollection) As List(Of TreeNode)
        ' Walks the tree in pre-order and keeps only nodes tagged with an mshtml element. Children
        ' of skipped nodes are still searched, so rule nodes are dropped but any elements under
        ' them are kept.
        Dim all As New List(Of TreeNode)
        For Each n As TreeNode In nodes
            If TypeOf n.Tag Is mshtml.IHTMLElement Then all.Add(n)
            all.AddRange(elementNodes(n.Nodes))
        Next
        Return all
    End Function

    Private Function node(ByVal tag As String) As TreeNode
        ' Node text starts with the tag name, for example "A (home)" gives "A"; First throws if no
        ' element node has that tag.
        Return elementNodes(frm.TreeView1.Nodes).First(Function(n) n.Text.Split(" "c)(0) = tag)
    End Function

    <Fact>
    Public Sub TreeHoldsThePageTagsInDocumentOrder()
        Dim tags = elementNodes(frm.TreeView1.Nodes).Select(Function(n) n.Text.Split(" "c)(0)).ToArray()
        ' The expected order is the document's element order; the iframe's own page is not part of
        ' the tree.
        Assert.Equal(New String() {"HTML", "HEAD", "TITLE", "STYLE", "SCRIPT", "BODY", "A", "IMG", "FORM", "INPUT", "SELECT", "OPTION", "IFRAME", "EMBED"}, tags)
        ' A node shows the element's id or name in parentheses: the anchor has id home and the
        ' image has name pic.
        Assert.Equal("A (home)", node("A").Text)
        Assert.Equal("IMG (pic)", node("IMG").Text)
        Assert.StartsWith("HTML element (HTML) ", frm.Text)
    End Sub

    <Fact>
    Public Sub AnchorNodeOpensTheAnchorEditorOnItsAbsoluteHref()
        frm.TreeView1.SelectedNode = node("A")
        Assert.IsType(Of wrappers.HtmlElementProperties)(frm.PropertyGrid1.SelectedObject)
        frm.mnuEditElement.PerformClick()
        Dim anchor As frmHtmlAnchor = Application.OpenForms.OfType(Of frmHtmlAnchor).Single()
        ' The anchor editor shows the href resolved against the page: "sub/page.html" on the base
        ' URL becomes BaseUrl & "sub/page.html".
        Assert.Equal(server.BaseUrl & "sub/page.html", anchor.lnkUrl.Text)
    End Sub

    <Fact>
    Public Sub StyleNodeHoldsItsSheetAndOneNodePerRule()
        Dim style As TreeNode = node("STYLE")
        ' The STYLE node has one child per rule, in source order, each titled with its selector.
        Assert.Equal(New String() {".warn", "#home"}, style.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        frm.TreeView1.SelectedNode = style
        Assert.IsType(Of wrappers.HtmlStylesheetProperties)(frm.PropertyGrid1.SelectedObject)
        frm.TreeView1.SelectedNode = style.Nodes(1)
        ' Selecting a rule node puts a rule wrapper in the grid; the second child is the #home
        ' rule.
        Assert.Equal("#home", CType(frm.PropertyGrid1.SelectedObject, wrappers.HtmlStylesheetRuleProperties).selectorText)
    End Sub

    <Fact>
    Public Sub FormNodeHasItsWrapperAndNoTagEditor()
        frm.TreeView1.SelectedNode = node("FORM")
        Assert.IsType(Of wrappers.htmlFormProperties)(frm.PropertyGrid1.SelectedObject)
        ' A form node gets its own wrapper, but Edit element stays disabled. The form count before
        ' and after the click shows that no editor window opened.
        Assert.False(frm.mnuEditElement.Enabled)
        Dim before As Integer = Application.OpenForms.Count
        frm.mnuEditElement.PerformClick()
        Assert.Equal(before, Application.OpenForms.Count)
    End Sub

End Class
