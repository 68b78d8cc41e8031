' Stand-in for the MSHTML interop (mshtml): the element coclasses of the tag families the program
' inspects (A, AREA, IMG, INPUT, FORM, SELECT, OPTION, SCRIPT, OBJECT/APPLET, EMBED, FRAMESET). Each
' property reads or writes the element's attribute on the parsed page; A, AREA and IMG addresses
' come back absolute, as IE gives them. What only a renderer or a loader knows is a plain default.

Imports HtmlAgilityPack

Namespace mshtml

    Public Class HTMLAnchorElementClass
        Inherits HTMLElementBase
        Implements HTMLAnchorElement, IHTMLAnchorElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        ''' <summary>
        ''' Follows the link: the browser loads href into the link's target.
        ''' </summary>
        Public Overrides Sub click() Implements DispHTMLAnchorElement.click
            ' Only the navigation happens here: no click event is fired and no onclick handler
            ' runs, whereas IE fires the element's click event first, and a handler can cancel the
            ' navigation.
            If attr("href") IsNot Nothing Then mDoc.navigate(href, attr("target"))
        End Sub

        Public Overrides Function ToString() As String
            Return href
        End Function

        Private Property innerText_() As String Implements DispHTMLAnchorElement.innerText
            Get
                Return innerText
            End Get
            Set(ByVal value As String)
                innerText = value
            End Set
        End Property

        Private Property accessKey_() As String Implements DispHTMLAnchorElement.accessKey, IHTMLAnchorElement.accessKey
            Get
                Return accessKey
            End Get
            Set(ByVal value As String)
                accessKey = value
            End Set
        End Property

        Private Property tabIndex_() As Short Implements DispHTMLAnchorElement.tabIndex, IHTMLAnchorElement.tabIndex
            Get
                Return tabIndex
            End Get
            Set(ByVal value As Short)
                tabIndex = value
            End Set
        End Property

        Private Sub focus_() Implements DispHTMLAnchorElement.focus, IHTMLAnchorElement.focus
            focus()
        End Sub

        Private Sub blur_() Implements DispHTMLAnchorElement.blur, IHTMLAnchorElement.blur
            blur()
        End Sub

        Public Property href() As String Implements DispHTMLAnchorElement.href, IHTMLAnchorElement.href
            Get
                Return absUrl("href")
            End Get
            Set(ByVal value As String)
                setAttr("href", value)
            End Set
        End Property

        Public Property target() As String Implements DispHTMLAnchorElement.target, IHTMLAnchorElement.target
            Get
                Return str("target")
            End Get
            Set(ByVal value As String)
                setAttr("target", value)
            End Set
        End Property

        Public Property rel() As String Implements DispHTMLAnchorElement.rel, IHTMLAnchorElement.rel
            Get
                Return str("rel")
            End Get
            Set(ByVal value As String)
                setAttr("rel", value)
            End Set
        End Property

        Public Property rev() As String Implements DispHTMLAnchorElement.rev, IHTMLAnchorElement.rev
            Get
                Return str("rev")
            End Get
            Set(ByVal value As String)
                setAttr("rev", value)
            End Set
        End Property

        Public Property urn() As String Implements DispHTMLAnchorElement.urn, IHTMLAnchorElement.urn
            Get
                Return str("urn")
            End Get
            Set(ByVal value As String)
                setAttr("urn", value)
            End Set
        End Property

        Public Property Methods() As String Implements DispHTMLAnchorElement.Methods, IHTMLAnchorElement.Methods
            Get
                Return str("methods")
            End Get
            Set(ByVal value As String)
                setAttr("methods", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLAnchorElement.name, IHTMLAnchorElement.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

        Public Property charset() As String Implements DispHTMLAnchorElement.charset
            Get
                Return str("charset")
            End Get
            Set(ByVal value As String)
                setAttr("charset", value)
            End Set
        End Property

        Public Property coords() As String Implements DispHTMLAnchorElement.coords
            Get
                Return str("coords")
            End Get
            Set(ByVal value As String)
                setAttr("coords", value)
            End Set
        End Property

        Public Property hreflang() As String Implements DispHTMLAnchorElement.hreflang
            Get
                Return str("hreflang")
            End Get
            Set(ByVal value As String)
                setAttr("hreflang", value)
            End Set
        End Property

        Public Property shape() As String Implements DispHTMLAnchorElement.shape
            Get
                Return str("shape")
            End Get
            Set(ByVal value As String)
                setAttr("shape", value)
            End Set
        End Property

        Public Property type() As String Implements DispHTMLAnchorElement.type
            Get
                Return str("type")
            End Get
            Set(ByVal value As String)
                setAttr("type", value)
            End Set
        End Property

        Public Property host() As String Implements DispHTMLAnchorElement.host, IHTMLAnchorElement.host
            Get
                Return UrlParts.part(href, "host")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "host", value)
            End Set
        End Property

        Public Property hostname() As String Implements DispHTMLAnchorElement.hostname, IHTMLAnchorElement.hostname
            Get
                Return UrlParts.part(href, "hostname")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "hostname", value)
            End Set
        End Property

        Public Property pathname() As String Implements DispHTMLAnchorElement.pathname, IHTMLAnchorElement.pathname
            Get
                Return UrlParts.part(href, "pathname")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "pathname", value)
            End Set
        End Property

        Public Property port() As String Implements DispHTMLAnchorElement.port, IHTMLAnchorElement.port
            Get
                Return UrlParts.part(href, "port")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "port", value)
            End Set
        End Property

        Public Property protocol() As String Implements DispHTMLAnchorElement.protocol, IHTMLAnchorElement.protocol
            Get
                Return UrlParts.part(href, "protocol")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "protocol", value)
            End Set
        End Property

        Public Property search() As String Implements DispHTMLAnchorElement.search, IHTMLAnchorElement.search
            Get
                Return UrlParts.part(href, "search")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "search", value)
            End Set
        End Property

        Public Property hash() As String Implements DispHTMLAnchorElement.hash, IHTMLAnchorElement.hash
            Get
                Return UrlParts.part(href, "hash")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "hash", value)
            End Set
        End Property

        Public ReadOnly Property protocolLong() As String Implements DispHTMLAnchorElement.protocolLong, IHTMLAnchorElement.protocolLong
            Get
                Return UrlParts.protocolName(href)
            End Get
        End Property

        ''' <summary>
        ''' The type of the linked file is not known without loading it: "".
        ''' </summary>
        Public ReadOnly Property mimeType() As String Implements DispHTMLAnchorElement.mimeType, IHTMLAnchorElement.mimeType
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property nameProp() As String Implements DispHTMLAnchorElement.nameProp, IHTMLAnchorElement.nameProp
            Get
                Return UrlParts.fileName(href)
            End Get
        End Property
    End Class

    Public Class HTMLAreaElementClass
        Inherits HTMLElementBase
        Implements HTMLAreaElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        ''' <summary>
        ''' Follows the link of the area, as a click on an A element does.
        ''' </summary>
        Public Overrides Sub click()
            ' As with the A element, no click event is fired before the navigation, unlike IE,
            ' where the area's click handlers run first and can cancel it.
            If attr("href") IsNot Nothing Then mDoc.navigate(href, attr("target"))
        End Sub

        Public Property href() As String Implements DispHTMLAreaElement.href
            Get
                Return absUrl("href")
            End Get
            Set(ByVal value As String)
                setAttr("href", value)
            End Set
        End Property

        Public Property target() As String Implements DispHTMLAreaElement.target
            Get
                Return str("target")
            End Get
            Set(ByVal value As String)
                setAttr("target", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' An image. It is not loaded: complete is False, the file values are empty and width and
    ''' height are the attributes' (0 without them).
    ''' </summary>
    Public Class HTMLImgClass
        Inherits HTMLElementBase
        Implements HTMLImg

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private Sub click_() Implements DispHTMLImg.click
            click()
        End Sub

        Private Sub focus_() Implements DispHTMLImg.focus
            focus()
        End Sub

        Private Sub blur_() Implements DispHTMLImg.blur
            blur()
        End Sub

        Public ReadOnly Property href() As String Implements DispHTMLImg.href
            Get
                Return src
            End Get
        End Property

        Public ReadOnly Property protocol() As String Implements DispHTMLImg.protocol
            Get
                Return UrlParts.protocolName(src)
            End Get
        End Property

        Public ReadOnly Property nameProp() As String Implements DispHTMLImg.nameProp
            Get
                Return UrlParts.fileName(src)
            End Get
        End Property

        Public ReadOnly Property complete() As Boolean Implements DispHTMLImg.complete
            Get
                Return False
            End Get
        End Property

        Private ReadOnly Property readyState_() As String Implements DispHTMLImg.readyState
            Get
                Return "uninitialized"
            End Get
        End Property

        Public ReadOnly Property mimeType() As String Implements DispHTMLImg.mimeType
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property fileSize() As String Implements DispHTMLImg.fileSize
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property fileCreatedDate() As String Implements DispHTMLImg.fileCreatedDate
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property fileModifiedDate() As String Implements DispHTMLImg.fileModifiedDate
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property fileUpdatedDate() As String Implements DispHTMLImg.fileUpdatedDate
            Get
                Return ""
            End Get
        End Property

        Public Property src() As String Implements DispHTMLImg.src
            Get
                Return absUrl("src")
            End Get
            Set(ByVal value As String)
                setAttr("src", value)
            End Set
        End Property

        Public Property isMap() As Boolean Implements DispHTMLImg.isMap
            Get
                Return bool("ismap")
            End Get
            Set(ByVal value As Boolean)
                setBool("ismap", value)
            End Set
        End Property

        Public Property useMap() As String Implements DispHTMLImg.useMap
            Get
                Return str("usemap")
            End Get
            Set(ByVal value As String)
                setAttr("usemap", value)
            End Set
        End Property

        Public Property border() As Object Implements DispHTMLImg.border
            Get
                Return str("border")
            End Get
            Set(ByVal value As Object)
                setAttr("border", value)
            End Set
        End Property

        Public Property vspace() As Integer Implements DispHTMLImg.vspace
            Get
                Return int("vspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("vspace", value)
            End Set
        End Property

        Public Property hspace() As Integer Implements DispHTMLImg.hspace
            Get
                Return int("hspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("hspace", value)
            End Set
        End Property

        Public Property alt() As String Implements DispHTMLImg.alt
            Get
                Return str("alt")
            End Get
            Set(ByVal value As String)
                setAttr("alt", value)
            End Set
        End Property

        Public Property lowsrc() As String Implements DispHTMLImg.lowsrc
            Get
                Return str("lowsrc")
            End Get
            Set(ByVal value As String)
                setAttr("lowsrc", value)
            End Set
        End Property

        Public Property vrml() As String Implements DispHTMLImg.vrml
            Get
                Return str("vrml")
            End Get
            Set(ByVal value As String)
                setAttr("vrml", value)
            End Set
        End Property

        Public Property dynsrc() As String Implements DispHTMLImg.dynsrc
            Get
                Return str("dynsrc")
            End Get
            Set(ByVal value As String)
                setAttr("dynsrc", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLImg.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

        Public Property width() As Integer Implements DispHTMLImg.width
            Get
                Return int("width")
            End Get
            Set(ByVal value As Integer)
                setAttr("width", value)
            End Set
        End Property

        Public Property height() As Integer Implements DispHTMLImg.height
            Get
                Return int("height")
            End Get
            Set(ByVal value As Integer)
                setAttr("height", value)
            End Set
        End Property

        Public Property Start() As String Implements DispHTMLImg.Start
            Get
                Return str("start")
            End Get
            Set(ByVal value As String)
                setAttr("start", value)
            End Set
        End Property

        Public Property align() As String Implements DispHTMLImg.align
            Get
                Return str("align")
            End Get
            Set(ByVal value As String)
                setAttr("align", value)
            End Set
        End Property

        Public Property longDesc() As String Implements DispHTMLImg.longDesc
            Get
                Return str("longdesc")
            End Get
            Set(ByVal value As String)
                setAttr("longdesc", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' An input of any type. The value and checked state are the attributes', so setting them
    ''' writes the page.
    ''' </summary>
    Public Class HTMLInputElementClass
        Inherits HTMLElementBase
        Implements HTMLInputElement

        Private mIndeterminate As Boolean

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private Sub click_() Implements DispHTMLInputElement.click
            click()
        End Sub

        Private Sub focus_() Implements DispHTMLInputElement.focus
            focus()
        End Sub

        Private Sub blur_() Implements DispHTMLInputElement.blur
            blur()
        End Sub

        Private Property disabled_() As Boolean Implements DispHTMLInputElement.disabled
            Get
                Return disabled
            End Get
            Set(ByVal value As Boolean)
                disabled = value
            End Set
        End Property

        Public Property type() As String Implements DispHTMLInputElement.type
            Get
                If attr("type") Is Nothing Then Return "text"
                Return str("type").ToLower()
            End Get
            Set(ByVal value As String)
                setAttr("type", value)
            End Set
        End Property

        Public Property status() As Boolean Implements DispHTMLInputElement.status
            Get
                Return checked
            End Get
            Set(ByVal value As Boolean)
                checked = value
            End Set
        End Property

        Public Property size() As Integer Implements DispHTMLInputElement.size
            Get
                Return int("size", 20)
            End Get
            Set(ByVal value As Integer)
                setAttr("size", value)
            End Set
        End Property

        Public Property maxLength() As Integer Implements DispHTMLInputElement.maxLength
            Get
                Return int("maxlength", Integer.MaxValue)
            End Get
            Set(ByVal value As Integer)
                setAttr("maxlength", value)
            End Set
        End Property

        ''' <summary>
        ''' Only drawn differently by IE; kept here, not written to the page.
        ''' </summary>
        Public Property indeterminate() As Boolean Implements DispHTMLInputElement.indeterminate
            Get
                Return mIndeterminate
            End Get
            Set(ByVal value As Boolean)
                mIndeterminate = value
            End Set
        End Property

        Public ReadOnly Property complete() As Boolean Implements DispHTMLInputElement.complete
            Get
                Return False
            End Get
        End Property

        Private ReadOnly Property readyState_() As String Implements DispHTMLInputElement.readyState
            Get
                Return "uninitialized"
            End Get
        End Property

        Public Property value() As String Implements DispHTMLInputElement.value
            Get
                Return str("value")
            End Get
            Set(ByVal value As String)
                setAttr("value", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLInputElement.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

        Public Property [readOnly]() As Boolean Implements DispHTMLInputElement.readOnly
            Get
                Return bool("readonly")
            End Get
            Set(ByVal value As Boolean)
                setBool("readonly", value)
            End Set
        End Property

        ''' <summary>
        ''' defaultChecked and checked read and write the same "checked" attribute here, so changing
        ''' one changes the other; in IE, setting checked leaves defaultChecked and the attribute as
        ''' they were.
        ''' </summary>
        Public Property defaultChecked() As Boolean Implements DispHTMLInputElement.defaultChecked
            Get
                Return bool("checked")
            End Get
            Set(ByVal value As Boolean)
                setBool("checked", value)
            End Set
        End Property

        Public Property checked() As Boolean Implements DispHTMLInputElement.checked
            Get
                Return bool("checked")
            End Get
            Set(ByVal value As Boolean)
                setBool("checked", value)
            End Set
        End Property

        Public Property border() As Object Implements DispHTMLInputElement.border
            Get
                Return str("border")
            End Get
            Set(ByVal value As Object)
                setAttr("border", value)
            End Set
        End Property

        Public Property vspace() As Integer Implements DispHTMLInputElement.vspace
            Get
                Return int("vspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("vspace", value)
            End Set
        End Property

        Public Property hspace() As Integer Implements DispHTMLInputElement.hspace
            Get
                Return int("hspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("hspace", value)
            End Set
        End Property

        Public Property alt() As String Implements DispHTMLInputElement.alt
            Get
                Return str("alt")
            End Get
            Set(ByVal value As String)
                setAttr("alt", value)
            End Set
        End Property

        Public Property src() As String Implements DispHTMLInputElement.src
            Get
                Return absUrl("src")
            End Get
            Set(ByVal value As String)
                setAttr("src", value)
            End Set
        End Property

        Public Property lowsrc() As String Implements DispHTMLInputElement.lowsrc
            Get
                Return str("lowsrc")
            End Get
            Set(ByVal value As String)
                setAttr("lowsrc", value)
            End Set
        End Property

        Public Property vrml() As String Implements DispHTMLInputElement.vrml
            Get
                Return str("vrml")
            End Get
            Set(ByVal value As String)
                setAttr("vrml", value)
            End Set
        End Property

        Public Property dynsrc() As String Implements DispHTMLInputElement.dynsrc
            Get
                Return str("dynsrc")
            End Get
            Set(ByVal value As String)
                setAttr("dynsrc", value)
            End Set
        End Property

        Public Property width() As Integer Implements DispHTMLInputElement.width
            Get
                Return int("width")
            End Get
            Set(ByVal value As Integer)
                setAttr("width", value)
            End Set
        End Property

        Public Property height() As Integer Implements DispHTMLInputElement.height
            Get
                Return int("height")
            End Get
            Set(ByVal value As Integer)
                setAttr("height", value)
            End Set
        End Property

        Public Property Start() As String Implements DispHTMLInputElement.Start
            Get
                Return str("start")
            End Get
            Set(ByVal value As String)
                setAttr("start", value)
            End Set
        End Property

        Public Property align() As String Implements DispHTMLInputElement.align
            Get
                Return str("align")
            End Get
            Set(ByVal value As String)
                setAttr("align", value)
            End Set
        End Property

        Public Property accept() As String Implements DispHTMLInputElement.accept
            Get
                Return str("accept")
            End Get
            Set(ByVal value As String)
                setAttr("accept", value)
            End Set
        End Property

        Public Property useMap() As String Implements DispHTMLInputElement.useMap
            Get
                Return str("usemap")
            End Get
            Set(ByVal value As String)
                setAttr("usemap", value)
            End Set
        End Property

    End Class

    Public Class HTMLFormElementClass
        Inherits HTMLElementBase
        Implements HTMLFormElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private Property dir_() As String Implements DispHTMLFormElement.dir
            Get
                Return dir
            End Get
            Set(ByVal value As String)
                dir = value
            End Set
        End Property

        ''' <summary>
        ''' The form's controls (INPUT, SELECT, TEXTAREA, BUTTON) in document order.
        ''' </summary>
        Public ReadOnly Property elements() As Object Implements DispHTMLFormElement.elements
            Get
                Dim items As New ArrayList
                For Each e As HTMLElementBase In mDoc.elements(mNode)
                    If Array.IndexOf(New String() {"INPUT", "SELECT", "TEXTAREA", "BUTTON"}, e.tagName) >= 0 Then items.Add(e)
                Next
                Return New HTMLElementCollectionClass(items)
            End Get
        End Property

        ''' <summary>
        ''' The number of controls; setting it changes nothing.
        ''' </summary>
        Public Property length() As Integer Implements DispHTMLFormElement.length
            Get
                Return elements.length
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property encoding() As String Implements DispHTMLFormElement.encoding
            Get
                If attr("enctype") Is Nothing Then Return "application/x-www-form-urlencoded"
                Return str("enctype")
            End Get
            Set(ByVal value As String)
                setAttr("enctype", value)
            End Set
        End Property

        Public Property method() As String Implements DispHTMLFormElement.method
            Get
                If attr("method") Is Nothing Then Return "get"
                Return str("method").ToLower()
            End Get
            Set(ByVal value As String)
                setAttr("method", value)
            End Set
        End Property

        Public Property action() As String Implements DispHTMLFormElement.action
            Get
                Return str("action")
            End Get
            Set(ByVal value As String)
                setAttr("action", value)
            End Set
        End Property

        Public Property target() As String Implements DispHTMLFormElement.target
            Get
                Return str("target")
            End Get
            Set(ByVal value As String)
                setAttr("target", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLFormElement.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

        Public Property acceptCharset() As String Implements DispHTMLFormElement.acceptCharset
            Get
                Return str("accept-charset")
            End Get
            Set(ByVal value As String)
                setAttr("accept-charset", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' A list. Without a selected option, a single-choice list has its first option selected.
    ''' </summary>
    Public Class HTMLSelectElementClass
        Inherits HTMLElementBase
        Implements HTMLSelectElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private Property disabled_() As Boolean Implements DispHTMLSelectElement.disabled
            Get
                Return disabled
            End Get
            Set(ByVal value As Boolean)
                disabled = value
            End Set
        End Property

        Public ReadOnly Property options() As Object Implements DispHTMLSelectElement.options
            Get
                Return New HTMLElementCollectionClass(mDoc.elements(mNode, "OPTION"))
            End Get
        End Property

        Public Property selectedIndex() As Integer Implements DispHTMLSelectElement.selectedIndex
            Get
                Dim opts As ArrayList = mDoc.elements(mNode, "OPTION")
                For i As Integer = 0 To opts.Count - 1
                    If CType(opts(i), HTMLOptionElement).defaultSelected Then Return i
                Next
                If multiple OrElse opts.Count = 0 Then Return -1
                Return 0
            End Get
            Set(ByVal value As Integer)
                Dim opts As ArrayList = mDoc.elements(mNode, "OPTION")
                For i As Integer = 0 To opts.Count - 1
                    If i = value OrElse Not multiple Then CType(opts(i), HTMLOptionElement).defaultSelected = (i = value)
                Next
            End Set
        End Property

        Public ReadOnly Property type() As String Implements DispHTMLSelectElement.type
            Get
                If multiple Then Return "select-multiple"
                Return "select-one"
            End Get
        End Property

        Public Property value() As String Implements DispHTMLSelectElement.value
            Get
                If selectedIndex < 0 Then Return ""
                Return CType(options.item(selectedIndex), HTMLOptionElement).value
            End Get
            Set(ByVal value As String)
                Dim opts As ArrayList = mDoc.elements(mNode, "OPTION")
                For i As Integer = 0 To opts.Count - 1
                    If CType(opts(i), HTMLOptionElement).value = value Then selectedIndex = i
                Next
            End Set
        End Property

        ''' <summary>
        ''' The number of options; a smaller number removes options from the end, a larger one
        ''' adds empty ones.
        ''' </summary>
        Public Property length() As Integer Implements DispHTMLSelectElement.length
            Get
                Return options.length
            End Get
            Set(ByVal value As Integer)
                Dim opts As ArrayList = mDoc.elements(mNode, "OPTION")
                For i As Integer = opts.Count - 1 To value Step -1
                    CType(opts(i), HTMLElementBase).node.Remove()
                Next
                For i As Integer = opts.Count To value - 1
                    mNode.AppendChild(mNode.OwnerDocument.CreateElement("option"))
                Next
            End Set
        End Property

        Public Property size() As Integer Implements DispHTMLSelectElement.size
            Get
                Return int("size")
            End Get
            Set(ByVal value As Integer)
                setAttr("size", value)
            End Set
        End Property

        Public Property multiple() As Boolean Implements DispHTMLSelectElement.multiple
            Get
                Return bool("multiple")
            End Get
            Set(ByVal value As Boolean)
                setBool("multiple", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLSelectElement.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

    End Class

    Public Class HTMLOptionElementClass
        Inherits HTMLElementBase
        Implements HTMLOptionElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private ReadOnly Property list() As HTMLSelectElementClass
            Get
                Dim n As HtmlNode = mNode.ParentNode
                While n IsNot Nothing AndAlso n.Name <> "select"
                    n = n.ParentNode
                End While
                Return mDoc.wrap(n)
            End Get
        End Property

        Public Property selected() As Boolean Implements DispHTMLOptionElement.selected
            Get
                If list Is Nothing Then Return defaultSelected
                Return list.selectedIndex = index OrElse (list.multiple AndAlso defaultSelected)
            End Get
            Set(ByVal value As Boolean)
                If list Is Nothing OrElse list.multiple OrElse Not value Then
                    defaultSelected = value
                Else
                    list.selectedIndex = index
                End If
            End Set
        End Property

        Public Property value() As String Implements DispHTMLOptionElement.value
            Get
                If attr("value") Is Nothing Then Return text
                Return str("value")
            End Get
            Set(ByVal value As String)
                setAttr("value", value)
            End Set
        End Property

        ''' <summary>
        ''' The option's place in its list; it cannot be set here.
        ''' </summary>
        Public Property index() As Integer Implements DispHTMLOptionElement.index
            Get
                If list Is Nothing Then Return 0
                Return mDoc.elements(list.node, "OPTION").IndexOf(Me)
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property text() As String Implements DispHTMLOptionElement.text
            Get
                Return innerText.Trim()
            End Get
            Set(ByVal value As String)
                innerText = value
            End Set
        End Property

        Public Property defaultSelected() As Boolean Implements DispHTMLOptionElement.defaultSelected
            Get
                Return bool("selected")
            End Get
            Set(ByVal value As Boolean)
                setBool("selected", value)
            End Set
        End Property

        Public Property label() As String Implements DispHTMLOptionElement.label
            Get
                Return str("label")
            End Get
            Set(ByVal value As String)
                setAttr("label", value)
            End Set
        End Property

    End Class

    Public Class HTMLScriptElementClass
        Inherits HTMLElementBase
        Implements HTMLScriptElement, IHTMLScriptElement, IHTMLScriptElement2

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        ''' <summary>
        ''' The script as written in the page. No script runs here.
        ''' </summary>
        Public Property text() As String Implements DispHTMLScriptElement.text, IHTMLScriptElement.text
            Get
                Return mNode.InnerHtml
            End Get
            Set(ByVal value As String)
                mNode.InnerHtml = value
            End Set
        End Property

        Private ReadOnly Property readyState_() As String Implements IHTMLScriptElement.readyState
            Get
                Return "complete"
            End Get
        End Property

        Public Property src() As String Implements DispHTMLScriptElement.src, IHTMLScriptElement.src
            Get
                Return str("src")
            End Get
            Set(ByVal value As String)
                setAttr("src", value)
            End Set
        End Property

        Public Property type() As String Implements DispHTMLScriptElement.type, IHTMLScriptElement.type
            Get
                Return str("type")
            End Get
            Set(ByVal value As String)
                setAttr("type", value)
            End Set
        End Property

        Public Property htmlFor() As String Implements IHTMLScriptElement.htmlFor
            Get
                Return str("for")
            End Get
            Set(ByVal value As String)
                setAttr("for", value)
            End Set
        End Property

        Public Property [event]() As String Implements IHTMLScriptElement.event
            Get
                Return str("event")
            End Get
            Set(ByVal value As String)
                setAttr("event", value)
            End Set
        End Property

        Public Property defer() As Boolean Implements IHTMLScriptElement.defer
            Get
                Return bool("defer")
            End Get
            Set(ByVal value As Boolean)
                setBool("defer", value)
            End Set
        End Property

        Public Property charset() As String Implements IHTMLScriptElement2.charset
            Get
                Return str("charset")
            End Get
            Set(ByVal value As String)
                setAttr("charset", value)
            End Set
        End Property

    End Class

    ''' <summary>
    ''' An OBJECT or APPLET. No control is loaded: readyState is 0.
    ''' </summary>
    Public Class HTMLObjectElementClass
        Inherits HTMLElementBase
        Implements HTMLObjectElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private ReadOnly Property readyState_() As Integer Implements DispHTMLObjectElement.readyState
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property BaseHref() As String Implements DispHTMLObjectElement.BaseHref
            Get
                Return mDoc.resolve("")
            End Get
        End Property

        ''' <summary>
        ''' The HTML shown in place of the object: its content.
        ''' </summary>
        Public Property altHtml() As String Implements DispHTMLObjectElement.altHtml
            Get
                Return mNode.InnerHtml
            End Get
            Set(ByVal value As String)
                mNode.InnerHtml = value
            End Set
        End Property

        Public Property code() As String Implements DispHTMLObjectElement.code
            Get
                Return str("code")
            End Get
            Set(ByVal value As String)
                setAttr("code", value)
            End Set
        End Property

        Public Property codeBase() As String Implements DispHTMLObjectElement.codeBase
            Get
                Return str("codebase")
            End Get
            Set(ByVal value As String)
                setAttr("codebase", value)
            End Set
        End Property

        Public Property codeType() As String Implements DispHTMLObjectElement.codeType
            Get
                Return str("codetype")
            End Get
            Set(ByVal value As String)
                setAttr("codetype", value)
            End Set
        End Property

        Public Property classid() As String Implements DispHTMLObjectElement.classid
            Get
                Return str("classid")
            End Get
            Set(ByVal value As String)
                setAttr("classid", value)
            End Set
        End Property

        Public Property data() As String Implements DispHTMLObjectElement.data
            Get
                Return str("data")
            End Get
            Set(ByVal value As String)
                setAttr("data", value)
            End Set
        End Property

        Public Property align() As String Implements DispHTMLObjectElement.align
            Get
                Return str("align")
            End Get
            Set(ByVal value As String)
                setAttr("align", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLObjectElement.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

        Public Property type() As String Implements DispHTMLObjectElement.type
            Get
                Return str("type")
            End Get
            Set(ByVal value As String)
                setAttr("type", value)
            End Set
        End Property

        Public Property width() As Object Implements DispHTMLObjectElement.width
            Get
                Return str("width")
            End Get
            Set(ByVal value As Object)
                setAttr("width", value)
            End Set
        End Property

        Public Property height() As Object Implements DispHTMLObjectElement.height
            Get
                Return str("height")
            End Get
            Set(ByVal value As Object)
                setAttr("height", value)
            End Set
        End Property

        Public Property vspace() As Integer Implements DispHTMLObjectElement.vspace
            Get
                Return int("vspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("vspace", value)
            End Set
        End Property

        Public Property hspace() As Integer Implements DispHTMLObjectElement.hspace
            Get
                Return int("hspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("hspace", value)
            End Set
        End Property

        Public Property [declare]() As Boolean Implements DispHTMLObjectElement.declare
            Get
                Return bool("declare")
            End Get
            Set(ByVal value As Boolean)
                setBool("declare", value)
            End Set
        End Property

        Public Property alt() As String Implements DispHTMLObjectElement.alt
            Get
                Return str("alt")
            End Get
            Set(ByVal value As String)
                setAttr("alt", value)
            End Set
        End Property

        Public Property archive() As String Implements DispHTMLObjectElement.archive
            Get
                Return str("archive")
            End Get
            Set(ByVal value As String)
                setAttr("archive", value)
            End Set
        End Property

        Public Property border() As Object Implements DispHTMLObjectElement.border
            Get
                Return str("border")
            End Get
            Set(ByVal value As Object)
                setAttr("border", value)
            End Set
        End Property

        Public Property standby() As String Implements DispHTMLObjectElement.standby
            Get
                Return str("standby")
            End Get
            Set(ByVal value As String)
                setAttr("standby", value)
            End Set
        End Property

        Public Property useMap() As String Implements DispHTMLObjectElement.useMap
            Get
                Return str("usemap")
            End Get
            Set(ByVal value As String)
                setAttr("usemap", value)
            End Set
        End Property

    End Class

    Public Class HTMLEmbedClass
        Inherits HTMLElementBase
        Implements HTMLEmbed, IHTMLEmbedElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private ReadOnly Property document_() As Object Implements DispHTMLEmbed.document
            Get
                Return document
            End Get
        End Property

        Private Sub click_() Implements DispHTMLEmbed.click
            click()
        End Sub

        Private Sub focus_() Implements DispHTMLEmbed.focus
            focus()
        End Sub

        Private Sub blur_() Implements DispHTMLEmbed.blur
            blur()
        End Sub

        Public Property src() As String Implements DispHTMLEmbed.src, IHTMLEmbedElement.src
            Get
                Return str("src")
            End Get
            Set(ByVal value As String)
                setAttr("src", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLEmbed.name, IHTMLEmbedElement.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

        Public Property hidden() As String Implements IHTMLEmbedElement.hidden
            Get
                Return str("hidden")
            End Get
            Set(ByVal value As String)
                setAttr("hidden", value)
            End Set
        End Property

        Public ReadOnly Property palette() As String Implements IHTMLEmbedElement.palette
            Get
                Return str("palette")
            End Get
        End Property

        Public ReadOnly Property pluginspage() As String Implements IHTMLEmbedElement.pluginspage
            Get
                Return str("pluginspage")
            End Get
        End Property

        Public Property units() As String Implements IHTMLEmbedElement.units
            Get
                Return str("units")
            End Get
            Set(ByVal value As String)
                setAttr("units", value)
            End Set
        End Property

        Public Property width() As Object Implements IHTMLEmbedElement.width
            Get
                Return str("width")
            End Get
            Set(ByVal value As Object)
                setAttr("width", value)
            End Set
        End Property

        Public Property height() As Object Implements IHTMLEmbedElement.height
            Get
                Return str("height")
            End Get
            Set(ByVal value As Object)
                setAttr("height", value)
            End Set
        End Property

    End Class

    Public Class HTMLFrameSetSiteClass
        Inherits HTMLElementBase
        Implements HTMLFrameSetSite

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Public Property rows() As String Implements DispHTMLFrameSetSite.rows
            Get
                Return str("rows")
            End Get
            Set(ByVal value As String)
                setAttr("rows", value)
            End Set
        End Property

        Public Property cols() As String Implements DispHTMLFrameSetSite.cols
            Get
                Return str("cols")
            End Get
            Set(ByVal value As String)
                setAttr("cols", value)
            End Set
        End Property

        Public Property border() As Object Implements DispHTMLFrameSetSite.border
            Get
                Return str("border")
            End Get
            Set(ByVal value As Object)
                setAttr("border", value)
            End Set
        End Property

        Public Property borderColor() As Object Implements DispHTMLFrameSetSite.borderColor
            Get
                Return str("bordercolor")
            End Get
            Set(ByVal value As Object)
                setAttr("bordercolor", value)
            End Set
        End Property

        Public Property frameBorder() As String Implements DispHTMLFrameSetSite.frameBorder
            Get
                Return str("frameborder")
            End Get
            Set(ByVal value As String)
                setAttr("frameborder", value)
            End Set
        End Property

        Public Property frameSpacing() As Object Implements DispHTMLFrameSetSite.frameSpacing
            Get
                Return str("framespacing")
            End Get
            Set(ByVal value As Object)
                setAttr("framespacing", value)
            End Set
        End Property

        Public Property name() As String Implements DispHTMLFrameSetSite.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

    End Class

End Namespace
