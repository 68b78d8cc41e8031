' Stand-in for the MSHTML interop (mshtml): the document of a page (coclass HTMLDocument), parsed
' with HtmlAgilityPack. The document and its elements read and write the parsed page; navigation
' (location, window.navigate, a click on a link) goes back to the browser that loaded the page.

Imports HtmlAgilityPack

Namespace mshtml

    ''' <summary>
    ''' The document of one page that a browser of this process loaded.
    ''' </summary>
    Public Class HTMLDocumentClass
        Implements HTMLDocument, IHTMLDocument2, IHTMLDocument3

        Private mBrowser As Object
        Private mUrl As String
        Private mPage As New HtmlAgilityPack.HtmlDocument
        Private mElements As New Dictionary(Of HtmlNode, HTMLElementBase)
        Private mCookies As New List(Of String)
        Private mLocation As HTMLLocationClass
        Private mWindow As HTMLWindow2Class
        Private mLoaded As Date = Now
        Private mSize As Integer
        Private mDomain As String
        Private mCharset As String = "iso-8859-1"
        Private mMedia As String = ""

        ''' <summary>
        ''' browser is the SHDocVw browser object (or frame browser object) whose page this is;
        ''' Nothing for a page no browser shows.
        ''' </summary>
        Public Sub New(ByVal browser As Object, ByVal url As String, ByVal html As String)
            mBrowser = browser
            mUrl = url
            mPage.LoadHtml(html)
            mSize = System.Text.Encoding.UTF8.GetByteCount(html)
            mLocation = New HTMLLocationClass(Me)
            mWindow = New HTMLWindow2Class(Me)
        End Sub

#Region " Parsed page "

        ''' <summary>
        ''' The one element object of a node of the page, made on first use by the node's tag.
        ''' </summary>
        Friend Function wrap(ByVal node As HtmlNode) As HTMLElementBase
            If node Is Nothing OrElse node.NodeType <> HtmlNodeType.Element Then Return Nothing
            Dim e As HTMLElementBase = Nothing
            If mElements.TryGetValue(node, e) Then Return e
            Select Case node.Name.ToUpper()
                Case "A" : e = New HTMLAnchorElementClass(Me, node)
                Case "AREA" : e = New HTMLAreaElementClass(Me, node)
                Case "IMG" : e = New HTMLImgClass(Me, node)
                Case "INPUT" : e = New HTMLInputElementClass(Me, node)
                Case "FORM" : e = New HTMLFormElementClass(Me, node)
                Case "SELECT" : e = New HTMLSelectElementClass(Me, node)
                Case "OPTION" : e = New HTMLOptionElementClass(Me, node)
                Case "SCRIPT" : e = New HTMLScriptElementClass(Me, node)
                Case "OBJECT", "APPLET" : e = New HTMLObjectElementClass(Me, node)
                Case "EMBED" : e = New HTMLEmbedClass(Me, node)
                Case "FRAME" : e = New HTMLFrameElementClass(Me, node)
                Case "IFRAME" : e = New HTMLIFrameClass(Me, node)
                Case "FRAMESET" : e = New HTMLFrameSetSiteClass(Me, node)
                Case "BODY" : e = New HTMLBodyClass(Me, node)
                Case Else : e = New HTMLGenericElementClass(Me, node)
            End Select
            mElements(node) = e
            Return e
        End Function

        ''' <summary>
        ''' The elements under root (the whole page by default) in document order, all of them or
        ''' those of one tag.
        ''' </summary>
        Friend Function elements(Optional ByVal root As HtmlNode = Nothing, Optional ByVal tag As String = "*") As ArrayList
            If root Is Nothing Then root = mPage.DocumentNode
            Dim items As New ArrayList
            For Each n As HtmlNode In root.Descendants()
                If n.NodeType = HtmlNodeType.Element AndAlso (tag = "*" OrElse n.Name.ToUpper() = tag.ToUpper()) Then
                    items.Add(wrap(n))
                End If
            Next
            Return items
        End Function

        Private Function collection(ByVal ParamArray tags() As String) As HTMLElementCollectionClass
            Dim items As New ArrayList
            For Each e As HTMLElementBase In elements()
                If Array.IndexOf(tags, e.tagName) >= 0 Then items.Add(e)
            Next
            Return New HTMLElementCollectionClass(items)
        End Function

        Private Function firstElement(ByVal tag As String) As HTMLElementBase
            Dim items As ArrayList = elements(Nothing, tag)
            If items.Count = 0 Then Return Nothing
            Return items(0)
        End Function

        ''' <summary>
        ''' An address of the page made absolute against its base (a BASE element, else its url).
        ''' </summary>
        Friend Function resolve(ByVal relative As String) As String
            Dim base As String = mUrl
            Dim b As HTMLElementBase = firstElement("BASE")
            If b IsNot Nothing AndAlso b.getAttribute("href") IsNot Nothing Then base = b.getAttribute("href")
            Try
                Return New Uri(New Uri(base), relative.Trim()).AbsoluteUri
            Catch ex As UriFormatException
                Return relative
            End Try
        End Function

        ''' <summary>
        ''' Has the browser load url into the target (Nothing: this page's own browser or frame).
        ''' </summary>
        Friend Sub navigate(ByVal url As String, ByVal target As String)
            If mBrowser IsNot Nothing Then mBrowser.Navigate2(resolve(url), Nothing, target)
        End Sub

        ''' <summary>
        ''' The page its browser shows now: this one, or the one loaded since.
        ''' </summary>
        Friend Function current() As HTMLDocumentClass
            If mBrowser Is Nothing Then Return Me
            Return mBrowser.Document
        End Function

        ''' <summary>
        ''' The browser (or frame browser) whose page this is, Nothing for a page no browser shows.
        ''' </summary>
        Friend ReadOnly Property browser() As SHDocVw.InternetExplorerClass
            Get
                Return mBrowser
            End Get
        End Property

        ''' <summary>
        ''' Moves the address without loading anything (a new hash).
        ''' </summary>
        Friend Sub setUrl(ByVal url As String)
            mUrl = url
        End Sub

        Private Function bodyAttr(ByVal name As String, ByVal def As String) As Object
            Dim b As IHTMLElement = body
            If b Is Nothing OrElse b.getAttribute(name) Is Nothing Then Return def
            Return b.getAttribute(name)
        End Function

        Private Sub setBodyAttr(ByVal name As String, ByVal value As Object)
            body.setAttribute(name, value)
        End Sub

#End Region

#Region " Collections "

        Public ReadOnly Property all() As IHTMLElementCollection Implements DispHTMLDocument.all, IHTMLDocument2.all
            Get
                Return New HTMLElementCollectionClass(elements())
            End Get
        End Property

        ''' <summary>
        ''' The BODY element, or the FRAMESET of a frames page.
        ''' </summary>
        Public ReadOnly Property body() As IHTMLElement Implements DispHTMLDocument.body, IHTMLDocument2.body
            Get
                Dim b As HTMLElementBase = firstElement("BODY")
                If b Is Nothing Then b = firstElement("FRAMESET")
                Return b
            End Get
        End Property

        Public ReadOnly Property images() As IHTMLElementCollection Implements DispHTMLDocument.images, IHTMLDocument2.images
            Get
                Return collection("IMG")
            End Get
        End Property

        Public ReadOnly Property applets() As IHTMLElementCollection Implements DispHTMLDocument.applets
            Get
                Return collection("APPLET", "OBJECT")
            End Get
        End Property

        ''' <summary>
        ''' The A and AREA elements that have an href.
        ''' </summary>
        Public ReadOnly Property links() As IHTMLElementCollection Implements DispHTMLDocument.links, IHTMLDocument2.links
            Get
                Dim items As New ArrayList
                For Each e As HTMLElementBase In collection("A", "AREA")
                    If e.getAttribute("href") IsNot Nothing Then items.Add(e)
                Next
                Return New HTMLElementCollectionClass(items)
            End Get
        End Property

        Public ReadOnly Property forms() As IHTMLElementCollection Implements DispHTMLDocument.forms, IHTMLDocument2.forms
            Get
                Return collection("FORM")
            End Get
        End Property

        ''' <summary>
        ''' The A elements that have a name.
        ''' </summary>
        Public ReadOnly Property anchors() As IHTMLElementCollection Implements DispHTMLDocument.anchors, IHTMLDocument2.anchors
            Get
                Dim items As New ArrayList
                For Each e As HTMLElementBase In collection("A")
                    If e.getAttribute("name") IsNot Nothing Then items.Add(e)
                Next
                Return New HTMLElementCollectionClass(items)
            End Get
        End Property

        Public ReadOnly Property scripts() As IHTMLElementCollection Implements DispHTMLDocument.scripts, IHTMLDocument2.scripts
            Get
                Return collection("SCRIPT")
            End Get
        End Property

        ''' <summary>
        ''' The windows of the page's FRAME and IFRAME elements.
        ''' </summary>
        Public ReadOnly Property frames() As FramesCollection Implements DispHTMLDocument.frames, IHTMLDocument2.frames
            Get
                Return New FramesCollectionClass(collection("FRAME", "IFRAME"))
            End Get
        End Property

        Public ReadOnly Property plugins() As IHTMLElementCollection Implements DispHTMLDocument.plugins, IHTMLDocument2.plugins
            Get
                Return collection("EMBED")
            End Get
        End Property

        ''' <summary>
        ''' The STYLE elements and the LINK elements to style sheets.
        ''' </summary>
        Public ReadOnly Property styleSheets() As IHTMLStyleSheetsCollection Implements DispHTMLDocument.styleSheets, IHTMLDocument2.styleSheets
            Get
                Dim items As New ArrayList
                For Each e As HTMLElementBase In collection("STYLE", "LINK")
                    If e.tagName = "STYLE" OrElse ("" & e.getAttribute("rel")).ToLower().Trim() = "stylesheet" Then
                        items.Add(HTMLStyleSheetClass.ofElement(e))
                    End If
                Next
                Return New HTMLStyleSheetsCollectionClass(items)
            End Get
        End Property

        Public Function getElementsByName(ByVal v As String) As IHTMLElementCollection Implements DispHTMLDocument.getElementsByName, IHTMLDocument3.getElementsByName
            Dim items As New ArrayList
            For Each e As HTMLElementBase In elements()
                If e.getAttribute("name") = v Then items.Add(e)
            Next
            Return New HTMLElementCollectionClass(items)
        End Function

        ''' <summary>
        ''' The first element with that id, else (as IE) the first with that name.
        ''' </summary>
        Public Function getElementById(ByVal v As String) As IHTMLElement Implements DispHTMLDocument.getElementById, IHTMLDocument3.getElementById
            For Each e As HTMLElementBase In elements()
                If e.id = v Then Return e
            Next
            Return getElementsByName(v).item(0)
        End Function

        Public Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection Implements DispHTMLDocument.getElementsByTagName, IHTMLDocument3.getElementsByTagName
            Return New HTMLElementCollectionClass(elements(Nothing, v))
        End Function

        Public ReadOnly Property documentElement() As IHTMLElement Implements DispHTMLDocument.documentElement, IHTMLDocument3.documentElement
            Get
                For Each n As HtmlNode In mPage.DocumentNode.ChildNodes
                    If n.NodeType = HtmlNodeType.Element Then Return wrap(n)
                Next
                Return Nothing
            End Get
        End Property

#End Region

#Region " Page "

        Public Property title() As String Implements DispHTMLDocument.title, IHTMLDocument2.title
            Get
                Dim t As HTMLElementBase = firstElement("TITLE")
                If t Is Nothing Then Return ""
                Return t.innerText.Trim()
            End Get
            Set(ByVal value As String)
                Dim t As HTMLElementBase = firstElement("TITLE")
                If t Is Nothing Then
                    Dim head As HtmlNode = mPage.DocumentNode.SelectSingleNode("//head")
                    If head Is Nothing Then head = mPage.DocumentNode
                    t = wrap(head.AppendChild(mPage.CreateElement("title")))
                End If
                t.innerText = value
                If browser IsNot Nothing Then browser.titleChanged(Me)
            End Set
        End Property

        Public ReadOnly Property readyState() As String Implements DispHTMLDocument.readyState, IHTMLDocument2.readyState
            Get
                ' Always "complete", even right after the page was parsed; IE passes through
                ' "loading" and "interactive" before it reaches "complete".
                Return "complete"
            End Get
        End Property

        ''' <summary>
        ''' The page colours are the BODY's attributes, IE's defaults when it has none.
        ''' </summary>
        Public Property alinkColor() As Object Implements DispHTMLDocument.alinkColor
            Get
                Return bodyAttr("alink", "#0000ff")
            End Get
            Set(ByVal value As Object)
                setBodyAttr("alink", value)
            End Set
        End Property

        Public Property bgColor() As Object Implements DispHTMLDocument.bgColor
            Get
                Return bodyAttr("bgcolor", "#ffffff")
            End Get
            Set(ByVal value As Object)
                setBodyAttr("bgcolor", value)
            End Set
        End Property

        Public Property fgColor() As Object Implements DispHTMLDocument.fgColor
            Get
                Return bodyAttr("text", "#000000")
            End Get
            Set(ByVal value As Object)
                setBodyAttr("text", value)
            End Set
        End Property

        Public Property linkColor() As Object Implements DispHTMLDocument.linkColor
            Get
                Return bodyAttr("link", "#0000ff")
            End Get
            Set(ByVal value As Object)
                setBodyAttr("link", value)
            End Set
        End Property

        Public Property vlinkColor() As Object Implements DispHTMLDocument.vlinkColor
            Get
                Return bodyAttr("vlink", "#800080")
            End Get
            Set(ByVal value As Object)
                setBodyAttr("vlink", value)
            End Set
        End Property

        Public ReadOnly Property referrer() As String Implements DispHTMLDocument.referrer, IHTMLDocument2.referrer
            Get
                ' Always empty, where IE gives the address of the page that led to this one when
                ' there is such a page.
                Return ""
            End Get
        End Property

        Public ReadOnly Property location() As HTMLLocation Implements DispHTMLDocument.location, IHTMLDocument2.location
            Get
                Return mLocation
            End Get
        End Property

        Public ReadOnly Property lastModified() As String Implements DispHTMLDocument.lastModified, IHTMLDocument2.lastModified
            Get
                ' The time this object was built, in IE's date format; IE uses the server's
                ' Last-Modified date when the response carries one.
                Return mLoaded.ToString("MM/dd/yyyy HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
            End Get
        End Property

        ''' <summary>
        ''' Setting the url loads that address.
        ''' </summary>
        Public Property url() As String Implements DispHTMLDocument.url, IHTMLDocument2.url
            Get
                Return mUrl
            End Get
            Set(ByVal value As String)
                navigate(value, Nothing)
            End Set
        End Property

        Public ReadOnly Property URLUnencoded() As String Implements DispHTMLDocument.URLUnencoded
            Get
                Return Uri.UnescapeDataString(mUrl)
            End Get
        End Property

        ''' <summary>
        ''' The host of the page; it can be set to that host or a domain it belongs to.
        ''' </summary>
        Public Property domain() As String Implements DispHTMLDocument.domain, IHTMLDocument2.domain
            Get
                If mDomain Is Nothing Then Return mLocation.hostname
                Return mDomain
            End Get
            Set(ByVal value As String)
                Dim host As String = mLocation.hostname.ToLower()
                If host <> value.ToLower() AndAlso Not host.EndsWith("." & value.ToLower()) Then
                    Throw New ArgumentException("Invalid argument.")
                End If
                mDomain = value
            End Set
        End Property

        ''' <summary>
        ''' Reads as "a=1; b=2". Setting adds each name=value of the text, or replaces the cookie of
        ''' that name; the attributes of a cookie (path, expires, ...) are dropped. So both
        ''' "a=1; path=/" and the browser's "a=1; b=2" set their cookies.
        ''' </summary>
        Public Property cookie() As String Implements DispHTMLDocument.cookie, IHTMLDocument2.cookie
            Get
                Return String.Join("; ", mCookies.ToArray())
            End Get
            Set(ByVal value As String)
                ' The cookies live only in this one document object, so the next page of the same
                ' site starts with none, and an expires or max-age in the past never removes a
                ' cookie. In IE, the pages of a site share one cookie store, and that store drops
                ' expired cookies.
                Dim attributes() As String = {"path", "domain", "expires", "max-age", "secure", "httponly", "samesite"}
                For Each c As String In value.Split(";"c)
                    Dim name As String = c.Split("="c)(0).Trim()
                    If c.Contains("=") AndAlso Array.IndexOf(attributes, name.ToLower()) < 0 Then
                        mCookies.RemoveAll(Function(x) x.Split("="c)(0) = name)
                        mCookies.Add(c.Trim())
                    End If
                Next
            End Set
        End Property

        Public Property defaultCharset() As String Implements DispHTMLDocument.defaultCharset
            Get
                Return mCharset
            End Get
            Set(ByVal value As String)
                mCharset = value
            End Set
        End Property

        Public ReadOnly Property mimeType() As String Implements DispHTMLDocument.mimeType
            Get
                Return "HTML Document"
            End Get
        End Property

        Public ReadOnly Property fileSize() As String Implements DispHTMLDocument.fileSize
            Get
                ' This is the UTF-8 byte count of the html text given, which equals what IE
                ' reports only when the page was actually sent in UTF-8.
                Return CStr(mSize)
            End Get
        End Property

        ''' <summary>
        ''' The page is not read from a file: the file dates are empty.
        ''' </summary>
        Public ReadOnly Property fileCreatedDate() As String Implements DispHTMLDocument.fileCreatedDate
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property fileModifiedDate() As String Implements DispHTMLDocument.fileModifiedDate
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property fileUpdatedDate() As String Implements DispHTMLDocument.fileUpdatedDate
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property security() As String Implements DispHTMLDocument.security
            Get
                ' The same text for every page, even one loaded over HTTPS, where IE describes the
                ' page's certificate instead.
                Return "This type of document does not have a security certificate."
            End Get
        End Property

        Public ReadOnly Property protocol() As String Implements DispHTMLDocument.protocol
            Get
                Return UrlParts.protocolName(mUrl)
            End Get
        End Property

        Public ReadOnly Property nameProp() As String Implements DispHTMLDocument.nameProp
            Get
                Return title
            End Get
        End Property

        Public ReadOnly Property parentWindow() As IHTMLWindow2 Implements DispHTMLDocument.parentWindow, IHTMLDocument2.parentWindow
            Get
                Return mWindow
            End Get
        End Property

        Public Overrides Function ToString() As String Implements DispHTMLDocument.toString, IHTMLDocument2.toString
            Return "[object]"
        End Function

        Public Property dir() As String Implements DispHTMLDocument.dir
            Get
                Return documentElement.getAttribute("dir") & ""
            End Get
            Set(ByVal value As String)
                documentElement.setAttribute("dir", value)
            End Set
        End Property

        Public Property media() As String Implements DispHTMLDocument.media
            Get
                Return mMedia
            End Get
            Set(ByVal value As String)
                mMedia = value
            End Set
        End Property

        ''' <summary>
        ''' Standards mode when the page names a document type.
        ''' </summary>
        Public ReadOnly Property compatMode() As String Implements DispHTMLDocument.compatMode
            Get
                For Each n As HtmlNode In mPage.DocumentNode.ChildNodes
                    If n.NodeType = HtmlNodeType.Comment AndAlso n.OuterHtml.ToUpper().StartsWith("<!DOCTYPE") Then Return "CSS1Compat"
                Next
                Return "BackCompat"
            End Get
        End Property

        Public ReadOnly Property nodeName() As String Implements DispHTMLDocument.nodeName
            Get
                Return "#document"
            End Get
        End Property

#End Region

    End Class

End Namespace
