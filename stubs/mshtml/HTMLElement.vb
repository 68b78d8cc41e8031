' Stand-in for the MSHTML interop (mshtml): the element objects of a page (IHTMLElement,
' IHTMLElement2, IHTMLElement3), the generic element and BODY coclasses, element collections and
' the text range. Each element reads and writes one node of the page parsed by HtmlAgilityPack.
' What only a renderer knows (offsets, client and scroll sizes) is 0.

Imports HtmlAgilityPack

Namespace mshtml

    ''' <summary>
    ''' What every element of a page has. The classes per tag family inherit it and add their own
    ''' coclass interfaces, so a cast to a wrong family fails as with IE.
    ''' </summary>
    Public MustInherit Class HTMLElementBase
        Implements IHTMLElement, IHTMLElement2, IHTMLElement3

        Protected mDoc As HTMLDocumentClass
        Protected mNode As HtmlNode
        ''' <summary>
        ''' The sheet of a STYLE or LINK element, once asked for.
        ''' </summary>
        Friend styleSheet As HTMLStyleSheetClass

        Protected Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            mDoc = doc
            mNode = node
        End Sub

#Region " Attributes "

        ''' <summary>
        ''' The attribute's text, or Nothing when the element has no such attribute.
        ''' </summary>
        Protected Function attr(ByVal name As String) As String
            Dim a As HtmlAttribute = mNode.Attributes(name.ToLower())
            If a Is Nothing Then Return Nothing
            Return HtmlEntity.DeEntitize(a.Value)
        End Function

        Protected Sub setAttr(ByVal name As String, ByVal value As Object)
            If value Is Nothing Then
                mNode.Attributes.Remove(name.ToLower())
            Else
                mNode.SetAttributeValue(name.ToLower(), HtmlAgilityPack.HtmlDocument.HtmlEncode(CStr(value)))
            End If
        End Sub

        Protected Function str(ByVal name As String) As String
            Dim v As String = attr(name)
            If v Is Nothing Then Return ""
            Return v
        End Function

        Protected Function int(ByVal name As String, Optional ByVal def As Integer = 0) As Integer
            Dim v As Integer
            If Integer.TryParse(str(name).Trim(), v) Then Return v
            Return def
        End Function

        Protected Function bool(ByVal name As String) As Boolean
            Return attr(name) IsNot Nothing
        End Function

        Protected Sub setBool(ByVal name As String, ByVal value As Boolean)
            If value Then
                setAttr(name, name.ToLower())
            Else
                setAttr(name, Nothing)
            End If
        End Sub

        ''' <summary>
        ''' The attribute as an absolute address (against the page's base), "" when it is absent.
        ''' </summary>
        Protected Function absUrl(ByVal name As String) As String
            Dim v As String = attr(name)
            If v Is Nothing Then Return ""
            Return mDoc.resolve(v)
        End Function

        Friend ReadOnly Property node() As HtmlNode
            Get
                Return mNode
            End Get
        End Property

        ''' <summary>
        ''' lFlags is ignored and the name is always lowercased, while IE, with its default lFlags
        ''' of 1, matches the attribute name case-sensitively.
        ''' </summary>
        Public Sub setAttribute(ByVal strAttributeName As String, ByVal AttributeValue As Object, Optional ByVal lFlags As Integer = 1) Implements IHTMLElement.setAttribute
            setAttr(strAttributeName, AttributeValue)
        End Sub

        ''' <summary>
        ''' As IE does with lFlags 0, href and src come back absolute on the elements whose
        ''' property is absolute (A, AREA, IMG); lFlags 2 gives them as written.
        ''' </summary>
        Public Function getAttribute(ByVal strAttributeName As String, Optional ByVal lFlags As Integer = 0) As Object Implements IHTMLElement.getAttribute
            Dim name As String = strAttributeName.ToLower()
            If (lFlags And 2) = 0 AndAlso attr(name) IsNot Nothing Then
                If (name = "href" AndAlso (TypeOf Me Is HTMLAnchorElement OrElse TypeOf Me Is HTMLAreaElement)) _
                   OrElse (name = "src" AndAlso TypeOf Me Is HTMLImg) Then
                    Return absUrl(name)
                End If
            End If
            Return attr(name)
        End Function

        ''' <summary>
        ''' Here too lFlags is ignored and the name is lowercased, unlike IE, where lFlags 1 makes
        ''' the match case-sensitive.
        ''' </summary>
        Public Function removeAttribute(ByVal strAttributeName As String, Optional ByVal lFlags As Integer = 1) As Boolean Implements IHTMLElement.removeAttribute
            If attr(strAttributeName) Is Nothing Then Return False
            setAttr(strAttributeName, Nothing)
            Return True
        End Function

#End Region

#Region " IHTMLElement "

        Public Property className() As String Implements IHTMLElement.className
            Get
                Return str("class")
            End Get
            Set(ByVal value As String)
                setAttr("class", value)
            End Set
        End Property

        Public Property id() As String Implements IHTMLElement.id
            Get
                Return str("id")
            End Get
            Set(ByVal value As String)
                setAttr("id", value)
            End Set
        End Property

        Public ReadOnly Property tagName() As String Implements IHTMLElement.tagName
            Get
                Return mNode.Name.ToUpper()
            End Get
        End Property

        Public ReadOnly Property parentElement() As IHTMLElement Implements IHTMLElement.parentElement
            Get
                Return mDoc.wrap(mNode.ParentNode)
            End Get
        End Property

        Public Property title() As String Implements IHTMLElement.title
            Get
                Return str("title")
            End Get
            Set(ByVal value As String)
                setAttr("title", value)
            End Set
        End Property

        Public Property language() As String Implements IHTMLElement.language
            Get
                Return str("language")
            End Get
            Set(ByVal value As String)
                setAttr("language", value)
            End Set
        End Property

        Public Property lang() As String Implements IHTMLElement.lang
            Get
                Return str("lang")
            End Get
            Set(ByVal value As String)
                setAttr("lang", value)
            End Set
        End Property

        Public ReadOnly Property offsetLeft() As Integer Implements IHTMLElement.offsetLeft
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property offsetTop() As Integer Implements IHTMLElement.offsetTop
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property offsetWidth() As Integer Implements IHTMLElement.offsetWidth
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property offsetHeight() As Integer Implements IHTMLElement.offsetHeight
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property offsetParent() As IHTMLElement Implements IHTMLElement.offsetParent
            Get
                Return Nothing
            End Get
        End Property

        Public Property innerHTML() As String Implements IHTMLElement.innerHTML
            Get
                Return mNode.InnerHtml
            End Get
            Set(ByVal value As String)
                mNode.InnerHtml = value
            End Set
        End Property

        Public Property innerText() As String Implements IHTMLElement.innerText
            Get
                Return HtmlEntity.DeEntitize(mNode.InnerText)
            End Get
            Set(ByVal value As String)
                mNode.RemoveAllChildren()
                mNode.AppendChild(mNode.OwnerDocument.CreateTextNode(HtmlAgilityPack.HtmlDocument.HtmlEncode(value)))
            End Set
        End Property

        Public Property outerHTML() As String Implements IHTMLElement.outerHTML
            Get
                Return mNode.OuterHtml
            End Get
            Set(ByVal value As String)
                Dim holder As HtmlNode = mNode.OwnerDocument.CreateElement("div")
                holder.InnerHtml = value
                For Each n As HtmlNode In holder.ChildNodes
                    mNode.ParentNode.InsertBefore(n.CloneNode(True), mNode)
                Next
                mNode.Remove()
            End Set
        End Property

        Public Property outerText() As String Implements IHTMLElement.outerText
            Get
                Return innerText
            End Get
            Set(ByVal value As String)
                mNode.ParentNode.ReplaceChild(mNode.OwnerDocument.CreateTextNode(HtmlAgilityPack.HtmlDocument.HtmlEncode(value)), mNode)
            End Set
        End Property

        Public ReadOnly Property isTextEdit() As Boolean Implements IHTMLElement.isTextEdit
            Get
                Select Case tagName
                    Case "BODY", "INPUT", "TEXTAREA", "BUTTON"
                        Return True
                End Select
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Empty in this base class, so a click on an element without an override runs no onclick
        ''' handler and no default action, whereas IE fires the click event for every element.
        ''' </summary>
        Public Overridable Sub click() Implements IHTMLElement.click
        End Sub

        Public Sub scrollIntoView(Optional ByVal varargStart As Object = Nothing) Implements IHTMLElement.scrollIntoView
        End Sub

        Public Function contains(ByVal pChild As IHTMLElement) As Boolean Implements IHTMLElement.contains
            Dim n As HtmlNode = CType(pChild, HTMLElementBase).node
            While n IsNot Nothing
                If n Is mNode Then Return True
                n = n.ParentNode
            End While
            Return False
        End Function

        Public ReadOnly Property sourceIndex() As Integer Implements IHTMLElement.sourceIndex
            Get
                Return mDoc.elements().IndexOf(Me)
            End Get
        End Property

        Public ReadOnly Property recordNumber() As Object Implements IHTMLElement.recordNumber
            Get
                Return Nothing
            End Get
        End Property

        Public Overrides Function ToString() As String Implements IHTMLElement.toString
            Return "[object]"
        End Function

        Public ReadOnly Property children() As Object Implements IHTMLElement.children
            Get
                Dim items As New ArrayList
                For Each n As HtmlNode In mNode.ChildNodes
                    If n.NodeType = HtmlNodeType.Element Then items.Add(mDoc.wrap(n))
                Next
                Return New HTMLElementCollectionClass(items)
            End Get
        End Property

        Public ReadOnly Property all() As Object Implements IHTMLElement.all
            Get
                Return New HTMLElementCollectionClass(mDoc.elements(mNode))
            End Get
        End Property

        Public ReadOnly Property document() As Object Implements IHTMLElement.document
            Get
                Return mDoc
            End Get
        End Property

#End Region

#Region " IHTMLElement2 "

        Public ReadOnly Property scopeName() As String Implements IHTMLElement2.scopeName
            Get
                Return "HTML"
            End Get
        End Property

        Public ReadOnly Property clientHeight() As Integer Implements IHTMLElement2.clientHeight
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property clientWidth() As Integer Implements IHTMLElement2.clientWidth
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property clientTop() As Integer Implements IHTMLElement2.clientTop
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property clientLeft() As Integer Implements IHTMLElement2.clientLeft
            Get
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Always "complete", where IE reports the loading states of elements such as IMG or SCRIPT
        ''' until their content has arrived.
        ''' </summary>
        Public ReadOnly Property readyState() As Object Implements IHTMLElement2.readyState
            Get
                Return "complete"
            End Get
        End Property

        Public Property dir() As String Implements IHTMLElement2.dir
            Get
                Return str("dir")
            End Get
            Set(ByVal value As String)
                setAttr("dir", value)
            End Set
        End Property

        Public ReadOnly Property scrollHeight() As Integer Implements IHTMLElement2.scrollHeight
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property scrollWidth() As Integer Implements IHTMLElement2.scrollWidth
            Get
                Return 0
            End Get
        End Property

        ''' <summary>
        ''' Nothing scrolls without a renderer: the position stays 0.
        ''' </summary>
        Public Property scrollTop() As Integer Implements IHTMLElement2.scrollTop
            Get
                Return 0
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property scrollLeft() As Integer Implements IHTMLElement2.scrollLeft
            Get
                Return 0
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property tabIndex() As Short Implements IHTMLElement2.tabIndex
            Get
                Return CShort(int("tabindex"))
            End Get
            Set(ByVal value As Short)
                setAttr("tabindex", value)
            End Set
        End Property

        ''' <summary>
        ''' Does nothing: no element gains focus and no onfocus handler runs, whereas IE moves the
        ''' focus and fires the focus events.
        ''' </summary>
        Public Sub focus() Implements IHTMLElement2.focus
        End Sub

        Public Property accessKey() As String Implements IHTMLElement2.accessKey
            Get
                Return str("accesskey")
            End Get
            Set(ByVal value As String)
                setAttr("accesskey", value)
            End Set
        End Property

        ''' <summary>
        ''' Does nothing: no onblur handler runs, whereas IE takes the focus away and fires the blur
        ''' event.
        ''' </summary>
        Public Sub blur() Implements IHTMLElement2.blur
        End Sub

        ''' <summary>
        ''' No style is computed here: the current style holds the declarations of the element's
        ''' own style attribute.
        ''' </summary>
        Public ReadOnly Property currentStyle() As IHTMLCurrentStyle Implements IHTMLElement2.currentStyle
            Get
                Return New HTMLRuleStyleClass(New CssDeclarations(str("style"), Nothing))
            End Get
        End Property

        Public Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection Implements IHTMLElement2.getElementsByTagName
            Return New HTMLElementCollectionClass(mDoc.elements(mNode, v))
        End Function

        Public Property tagUrn() As String Implements IHTMLElement2.tagUrn
            Get
                Return str("urn")
            End Get
            Set(ByVal value As String)
                setAttr("urn", value)
            End Set
        End Property

        Public ReadOnly Property canHaveChildren() As Boolean Implements IHTMLElement2.canHaveChildren
            Get
                Return Not HtmlNode.IsEmptyElement(mNode.Name)
            End Get
        End Property

#End Region

#Region " IHTMLElement3 "

        Public ReadOnly Property isMultiLine() As Boolean Implements IHTMLElement3.isMultiLine
            Get
                Return canHaveChildren
            End Get
        End Property

        Public ReadOnly Property canHaveHTML() As Boolean Implements IHTMLElement3.canHaveHTML
            Get
                Return canHaveChildren
            End Get
        End Property

        Public Property contentEditable() As String Implements IHTMLElement3.contentEditable
            Get
                If attr("contenteditable") Is Nothing Then Return "inherit"
                Return str("contenteditable")
            End Get
            Set(ByVal value As String)
                setAttr("contenteditable", value)
            End Set
        End Property

        Public ReadOnly Property isContentEditable() As Boolean Implements IHTMLElement3.isContentEditable
            Get
                Return contentEditable.ToLower() = "true"
            End Get
        End Property

        Public Property hideFocus() As Boolean Implements IHTMLElement3.hideFocus
            Get
                Return bool("hidefocus")
            End Get
            Set(ByVal value As Boolean)
                setBool("hidefocus", value)
            End Set
        End Property

        Public Property disabled() As Boolean Implements IHTMLElement3.disabled
            Get
                Return bool("disabled")
            End Get
            Set(ByVal value As Boolean)
                setBool("disabled", value)
            End Set
        End Property

        Public ReadOnly Property isDisabled() As Boolean Implements IHTMLElement3.isDisabled
            Get
                Return disabled
            End Get
        End Property

#End Region

    End Class

    ''' <summary>
    ''' Any element without a class of its own.
    ''' </summary>
    Public Class HTMLGenericElementClass
        Inherits HTMLElementBase

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub
    End Class

    Public Class HTMLBodyClass
        Inherits HTMLElementBase
        Implements IHTMLBodyElement

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Public Function createTextRange() As IHTMLTxtRange Implements IHTMLBodyElement.createTextRange
            Return New HTMLTxtRangeClass()
        End Function
    End Class

    ''' <summary>
    ''' A text range that selects nothing visible: there is no rendered text to select.
    ''' </summary>
    Public Class HTMLTxtRangeClass
        Implements IHTMLTxtRange

        Public Sub moveToElementText(ByVal element As IHTMLElement) Implements IHTMLTxtRange.moveToElementText
        End Sub

        Public Sub scrollIntoView(Optional ByVal fStart As Boolean = True) Implements IHTMLTxtRange.scrollIntoView
        End Sub

        Public Sub [select]() Implements IHTMLTxtRange.select
        End Sub
    End Class

    ''' <summary>
    ''' A list of elements; item takes an index, or an id or name (with an index among several
    ''' that match).
    ''' </summary>
    Public Class HTMLElementCollectionClass
        Implements IHTMLElementCollection

        Private mItems As ArrayList

        Friend Sub New(ByVal items As ArrayList)
            mItems = items
        End Sub

        ''' <summary>
        ''' Setting the length changes nothing here.
        ''' </summary>
        Public Property length() As Integer Implements IHTMLElementCollection.length
            Get
                Return mItems.Count
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Function item(Optional ByVal name As Object = Nothing, Optional ByVal index As Object = Nothing) As Object Implements IHTMLElementCollection.item
            If name Is Nothing Then name = 0
            If Not TypeOf name Is String Then
                If CInt(name) < 0 OrElse CInt(name) >= mItems.Count Then Return Nothing
                Return mItems(CInt(name))
            End If
            Dim found As New ArrayList
            For Each e As HTMLElementBase In mItems
                If e.id = name OrElse e.getAttribute("name") = name Then found.Add(e)
            Next
            If index IsNot Nothing Then
                If CInt(index) < found.Count Then Return found(CInt(index))
                Return Nothing
            End If
            If found.Count = 0 Then Return Nothing
            If found.Count = 1 Then Return found(0)
            Return New HTMLElementCollectionClass(found)
        End Function

        Public Function tags(ByVal tagName As Object) As Object Implements IHTMLElementCollection.tags
            Dim found As New ArrayList
            For Each e As HTMLElementBase In mItems
                If e.tagName = CStr(tagName).ToUpper() Then found.Add(e)
            Next
            Return New HTMLElementCollectionClass(found)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

End Namespace
