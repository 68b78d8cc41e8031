' Exposes one MSHTML element as plain .NET properties. Each getter reads the live element and each
' setter writes to it on every access, and nothing is cached between calls. The constructor stores
' the one object it receives under three interface views. Each region below uses the view whose
' interface declares its members. CategoryAttribute tags group the layout numbers under Offset,
' Client and Scroll, and a few text members under Content, when the object is shown in a property
' browser such as the WinForms PropertyGrid. Members without a tag fall into that browser's
' default category.
Namespace wrappers
Public Class HtmlElementProperties

    ''' <summary>
    ''' The element seen as IHTMLElement. Every member in the first region goes through it.
    ''' </summary>
    Private e As mshtml.IHTMLElement
    ''' <summary>
    ''' The same object as e, seen as IHTMLElement2 for the second region.
    ''' </summary>
    Private e2 As mshtml.IHTMLElement2
    ''' <summary>
    ''' The same object again, seen as IHTMLElement3 for the third region.
    ''' </summary>
    Private e3 As mshtml.IHTMLElement3

    ''' <summary>
    ''' All three fields end up pointing at the one object passed in. The second and third
    ''' assignments convert to a different interface and are checked at run time. An object that
    ''' lacks IHTMLElement2 or IHTMLElement3 therefore fails here with InvalidCastException, not
    ''' later in a getter. A Nothing argument leaves all three fields Nothing, so every member then
    ''' throws on first use.
    ''' </summary>
    Public Sub New(ByVal value As mshtml.IHTMLElement)
        e = value
        e2 = value
        e3 = value
    End Sub

#Region " IHTMLElement "

    Public Property className() As String
        Get
            Return e.className
        End Get
        Set(ByVal Value As String)
            e.className = Value
        End Set
    End Property

    Public Property id() As String
        Get
            Return e.id
        End Get
        Set(ByVal Value As String)
            e.id = Value
        End Set
    End Property

    Public Property lang() As String
        Get
            Return e.lang
        End Get
        Set(ByVal Value As String)
            e.lang = Value
        End Set
    End Property

    Public Property language() As String
        Get
            Return e.language
        End Get
        Set(ByVal Value As String)
            e.language = Value
        End Set
    End Property

    Public ReadOnly Property isTextEdit() As Boolean
        Get
            Return e.isTextEdit
        End Get
    End Property

    ''' <summary>
    ''' The four Offset values are read-only pixel numbers from the current layout. offsetLeft and
    ''' offsetTop are measured from the element's offset parent, not from the page. For example, a
    ''' box 20 pixels inside its positioned parent reads offsetLeft 20 wherever that parent sits.
    ''' They change after the page reflows, and none of them can be set through this wrapper.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Offset")> _
    Public ReadOnly Property offsetHeight() As Integer
        Get
            Return e.offsetHeight
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Offset")> _
    Public ReadOnly Property offsetLeft() As Integer
        Get
            Return e.offsetLeft
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Offset")> _
    Public ReadOnly Property offsetTop() As Integer
        Get
            Return e.offsetTop
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Offset")> _
    Public ReadOnly Property offsetWidth() As Integer
        Get
            Return e.offsetWidth
        End Get
    End Property

    ''' <summary>
    ''' Typed Object because the interface member returns a variant. No conversion is done here, so
    ''' callers must check the runtime type themselves.
    ''' </summary>
    Public ReadOnly Property recordNumber() As Object
        Get
            Return e.recordNumber
        End Get
    End Property

    ''' <summary>
    ''' The element's ordinal position in document order, as the engine reports it. Inserting or
    ''' removing an earlier element shifts this number.
    ''' </summary>
    Public ReadOnly Property sourceIndex() As Integer
        Get
            Return e.sourceIndex
        End Get
    End Property

    Public ReadOnly Property tagName() As String
        Get
            Return e.tagName
        End Get
    End Property

    ''' <summary>
    ''' Grouped under Content. A new value is written straight to the element's title attribute.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Content")> _
    Public Property title() As String
        Get
            Return e.title
        End Get
        Set(ByVal Value As String)
            e.title = Value
        End Set
    End Property

#End Region

#Region " IHTMLElement2 "

    Public Property accessKey() As String
        Get
            Return e2.accessKey
        End Get
        Set(ByVal Value As String)
            e2.accessKey = Value
        End Set
    End Property

    Public ReadOnly Property canHaveChildren() As Boolean
        Get
            Return e2.canHaveChildren
        End Get
    End Property

    ''' <summary>
    ''' The four Client values are read-only pixel measurements of the element's inner box, taken
    ''' from the live layout.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Client")> _
    Public ReadOnly Property clientHeight() As Integer
        Get
            Return e2.clientHeight
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Client")> _
    Public ReadOnly Property clientTop() As Integer
        Get
            Return e2.clientTop
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Client")> _
    Public ReadOnly Property clientWidth() As Integer
        Get
            Return e2.clientWidth
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Client")> _
    Public ReadOnly Property clientLeft() As Integer
        Get
            Return e2.clientLeft
        End Get
    End Property

    Public Property dir() As String
        Get
            Return e2.dir
        End Get
        Set(ByVal Value As String)
            e2.dir = Value
        End Set
    End Property

    Public ReadOnly Property readyState() As Object
        Get
            Return e2.readyState
        End Get
    End Property

    Public ReadOnly Property scopeName() As String
        Get
            Return e2.scopeName
        End Get
    End Property

    ''' <summary>
    ''' The Scroll values are read fresh on each access, so they follow the user's scrolling and any
    ''' content change. None of them can be set through this wrapper.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Scroll")> _
    Public ReadOnly Property scrollHeight() As Integer
        Get
            Return e2.scrollHeight
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scroll")> _
    Public ReadOnly Property scrollTop() As Integer
        Get
            Return e2.scrollTop
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scroll")> _
    Public ReadOnly Property scrollWidth() As Integer
        Get
            Return e2.scrollWidth
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Scroll")> _
    Public ReadOnly Property scrollLeft() As Integer
        Get
            Return e2.scrollLeft
        End Get
    End Property

    Public Property tagUrn() As String
        Get
            Return e2.tagUrn
        End Get
        Set(ByVal Value As String)
            e2.tagUrn = Value
        End Set
    End Property

    ''' <summary>
    ''' Short matches the interface's 16-bit type, so a tab order outside -32768 to 32767 can't be
    ''' passed in.
    ''' </summary>
    Public Property tabIndex() As Short
        Get
            Return e2.tabIndex
        End Get
        Set(ByVal Value As Short)
            e2.tabIndex = Value
        End Set
    End Property

#End Region

#Region " IHTMLElement3 "

    Public ReadOnly Property canHaveHTML() As Boolean
        Get
            Return e3.canHaveHTML
        End Get
    End Property

    ''' <summary>
    ''' A String, not a Boolean, because the attribute takes the keywords true, false or inherit.
    ''' isContentEditable below reports the resolved yes or no.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Content")> _
    Public Property contentEditable() As String
        Get
            Return e3.contentEditable
        End Get
        Set(ByVal Value As String)
            e3.contentEditable = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the element's own disabled flag. isDisabled further down is only ever read.
    ''' </summary>
    Public Property disabled() As Boolean
        Get
            Return e3.disabled
        End Get
        Set(ByVal Value As Boolean)
            e3.disabled = Value
        End Set
    End Property

    Public Property hideFocus() As Boolean
        Get
            Return e3.hideFocus
        End Get
        Set(ByVal Value As Boolean)
            e3.hideFocus = Value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Content")> _
    Public ReadOnly Property isContentEditable() As Boolean
        Get
            Return e3.isContentEditable
        End Get
    End Property

    Public ReadOnly Property isDisabled() As Boolean
        Get
            Return e3.isDisabled
        End Get
    End Property

    Public ReadOnly Property isMultiLine() As Boolean
        Get
            Return e3.isMultiLine
        End Get
    End Property

#End Region

End Class
End Namespace
