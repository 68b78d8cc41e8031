' Stand-in for the MSHTML interop (mshtml): FRAME and IFRAME elements (coclasses HTMLFrameBase,
' HTMLFrameElement, HTMLIFrame). The properties are the element's attributes on the parsed page;
' the frame's own page is the document the browser loads into it (ContentDocument).

Imports HtmlAgilityPack

Namespace mshtml

    ''' <summary>
    ''' A FRAME or IFRAME element. ContentDocument is the stand-in's own: the browser sets it when it
    ''' has loaded the frame's page; until then the frame has no window.
    ''' </summary>
    Public MustInherit Class HTMLFrameBaseClass
        Inherits HTMLElementBase
        Implements HTMLFrameElement, IHTMLFrameBase, IHTMLFrameBase2, IHTMLFrameBase3

        Private mContentDocument As HTMLDocumentClass

        Protected Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        ''' <summary>
        ''' The frame's window takes the frame's name and has this page's window as parent.
        ''' </summary>
        Public Property ContentDocument() As HTMLDocumentClass
            Get
                Return mContentDocument
            End Get
            Set(ByVal value As HTMLDocumentClass)
                mContentDocument = value
                If value IsNot Nothing Then
                    Dim w As HTMLWindow2Class = value.parentWindow
                    w.name = name
                    w.parentWindow = mDoc.parentWindow
                End If
            End Set
        End Property

        Public ReadOnly Property contentWindow() As IHTMLWindow2 Implements IHTMLFrameBase2.contentWindow
            Get
                If mContentDocument Is Nothing Then Return Nothing
                Return mContentDocument.parentWindow
            End Get
        End Property

        Private ReadOnly Property readyState_() As String Implements IHTMLFrameBase2.readyState
            Get
                ' This stub gives readyState only two values: "uninitialized" until
                ' ContentDocument is set, and "complete" after that. MSHTML also reports "loading"
                ' and "interactive" while the frame's page is still loading.
                If mContentDocument Is Nothing Then Return "uninitialized"
                Return "complete"
            End Get
        End Property

        Private ReadOnly Property tagName_() As String Implements DispHTMLFrameElement.tagName
            Get
                Return tagName
            End Get
        End Property

        Private ReadOnly Property document_() As Object Implements DispHTMLFrameElement.document
            Get
                Return document
            End Get
        End Property

        Public Property scrolling() As String Implements IHTMLFrameBase.scrolling
            Get
                If attr("scrolling") Is Nothing Then Return "auto"
                Return str("scrolling")
            End Get
            Set(ByVal value As String)
                setAttr("scrolling", value)
            End Set
        End Property

        Public Property src() As String Implements IHTMLFrameBase.src, DispHTMLFrameElement.src
            Get
                Return str("src")
            End Get
            Set(ByVal value As String)
                ' With no ContentDocument set, a new src is only stored as the attribute and
                ' nothing is navigated, unlike MSHTML, where assigning src starts loading the
                ' frame.
                setAttr("src", value)
                ' The frame loads the new address, which becomes its ContentDocument.
                If mContentDocument IsNot Nothing Then mContentDocument.navigate(mDoc.resolve(value), Nothing)
            End Set
        End Property

        Public Property name() As String Implements IHTMLFrameBase.name, DispHTMLFrameElement.name
            Get
                Return str("name")
            End Get
            Set(ByVal value As String)
                setAttr("name", value)
            End Set
        End Property

        Public Property border() As Object Implements IHTMLFrameBase.border
            Get
                Return str("border")
            End Get
            Set(ByVal value As Object)
                setAttr("border", value)
            End Set
        End Property

        Public Property frameBorder() As String Implements IHTMLFrameBase.frameBorder
            Get
                Return str("frameborder")
            End Get
            Set(ByVal value As String)
                setAttr("frameborder", value)
            End Set
        End Property

        Public Property frameSpacing() As Object Implements IHTMLFrameBase.frameSpacing
            Get
                Return str("framespacing")
            End Get
            Set(ByVal value As Object)
                setAttr("framespacing", value)
            End Set
        End Property

        Public Property marginWidth() As Object Implements IHTMLFrameBase.marginWidth
            Get
                Return str("marginwidth")
            End Get
            Set(ByVal value As Object)
                setAttr("marginwidth", value)
            End Set
        End Property

        Public Property marginHeight() As Object Implements IHTMLFrameBase.marginHeight
            Get
                Return str("marginheight")
            End Get
            Set(ByVal value As Object)
                setAttr("marginheight", value)
            End Set
        End Property

        Public Property noResize() As Boolean Implements IHTMLFrameBase.noResize
            Get
                Return bool("noresize")
            End Get
            Set(ByVal value As Boolean)
                setBool("noresize", value)
            End Set
        End Property

        Public Property allowTransparency() As Boolean Implements IHTMLFrameBase2.allowTransparency
            Get
                Return bool("allowtransparency")
            End Get
            Set(ByVal value As Boolean)
                setBool("allowtransparency", value)
            End Set
        End Property

        Public Property longDesc() As String Implements IHTMLFrameBase3.longDesc
            Get
                Return str("longdesc")
            End Get
            Set(ByVal value As String)
                setAttr("longdesc", value)
            End Set
        End Property

    End Class

    Public Class HTMLFrameElementClass
        Inherits HTMLFrameBaseClass
        Implements IHTMLFrameElement, IHTMLFrameElement2

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Public Property borderColor() As Object Implements IHTMLFrameElement.borderColor
            Get
                Return str("bordercolor")
            End Get
            Set(ByVal value As Object)
                setAttr("bordercolor", value)
            End Set
        End Property

        Public Property height() As Object Implements IHTMLFrameElement2.height
            Get
                Return str("height")
            End Get
            Set(ByVal value As Object)
                setAttr("height", value)
            End Set
        End Property

        Public Property width() As Object Implements IHTMLFrameElement2.width
            Get
                Return str("width")
            End Get
            Set(ByVal value As Object)
                setAttr("width", value)
            End Set
        End Property

    End Class

    Public Class HTMLIFrameClass
        Inherits HTMLFrameBaseClass
        Implements HTMLIFrame, IHTMLIFrameElement, IHTMLIFrameElement2

        Friend Sub New(ByVal doc As HTMLDocumentClass, ByVal node As HtmlNode)
            MyBase.New(doc, node)
        End Sub

        Private ReadOnly Property tagName_() As String Implements DispHTMLIFrame.tagName
            Get
                Return tagName
            End Get
        End Property

        Private ReadOnly Property document_() As Object Implements DispHTMLIFrame.document
            Get
                Return document
            End Get
        End Property

        Private Property src_() As String Implements DispHTMLIFrame.src
            Get
                Return src
            End Get
            Set(ByVal value As String)
                src = value
            End Set
        End Property

        Private Property name_() As String Implements DispHTMLIFrame.name
            Get
                Return name
            End Get
            Set(ByVal value As String)
                name = value
            End Set
        End Property

        Public Property vspace() As Integer Implements IHTMLIFrameElement.vspace
            Get
                Return int("vspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("vspace", value)
            End Set
        End Property

        Public Property hspace() As Integer Implements IHTMLIFrameElement.hspace
            Get
                Return int("hspace")
            End Get
            Set(ByVal value As Integer)
                setAttr("hspace", value)
            End Set
        End Property

        Public Property align() As String Implements IHTMLIFrameElement.align
            Get
                Return str("align")
            End Get
            Set(ByVal value As String)
                setAttr("align", value)
            End Set
        End Property

        Public Property height() As Object Implements IHTMLIFrameElement2.height
            Get
                Return str("height")
            End Get
            Set(ByVal value As Object)
                setAttr("height", value)
            End Set
        End Property

        Public Property width() As Object Implements IHTMLIFrameElement2.width
            Get
                Return str("width")
            End Get
            Set(ByVal value As Object)
                setAttr("width", value)
            End Set
        End Property

    End Class

End Namespace
