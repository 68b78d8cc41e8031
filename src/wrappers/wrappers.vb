Namespace wrappers

    ''' <summary>
    ''' Exposes an anchor's properties for editing. Each getter and setter goes straight to the live
    ''' element, so an edit changes the loaded page at once. With a Nothing anchor every access
    ''' throws.
    ''' </summary>
    Public Class HtmlAnchorProperties

        ''' <summary>
        ''' The only state: a reference to the live element, kept for the wrapper's lifetime. No
        ''' value is cached, so each read reflects edits made elsewhere on the page since the
        ''' wrapper was built.
        ''' </summary>
        Private anchor As mshtml.HTMLAnchorElement

        ''' <summary>
        ''' Takes the reference without a check, so a Nothing anchor is accepted here and the
        ''' failure appears only on the first property access.
        ''' </summary>
        Public Sub New(ByVal value As mshtml.HTMLAnchorElement)
            anchor = value
        End Sub

        ''' <summary>
        ''' Maps to innerText, so setting it replaces the anchor's child markup with plain text.
        ''' </summary>
        Public Property text() As String
            Get
                ' Reading returns the rendered text of the anchor and its descendants without
                ' tags, so writing back the same value still drops inner elements such as images.
                Return anchor.innerText
            End Get
            Set(ByVal Value As String)
                anchor.innerText = Value
            End Set
        End Property

        Public Property accessKey() As String
            Get
                ' Passed through as a string; no length or character check is made here, so any
                ' validation is the element's.
                Return anchor.accessKey
            End Get
            Set(ByVal Value As String)
                anchor.accessKey = Value
            End Set
        End Property

        ''' <summary>
        ''' hash, host, hostname, pathname, port, protocol and search are parts of href. Writing any
        ''' of them rewrites href.
        ''' </summary>
        Public Property hash() As String
            Get
                Return anchor.hash
            End Get
            Set(ByVal Value As String)
                anchor.hash = Value
            End Set
        End Property

        Public Property host() As String
            Get
                Return anchor.host
            End Get
            Set(ByVal Value As String)
                ' Setting host, which can carry a port, also changes what hostname and port
                ' return.
                anchor.host = Value
            End Set
        End Property

        Public Property hostname() As String
            Get
                Return anchor.hostname
            End Get
            Set(ByVal Value As String)
                anchor.hostname = Value
            End Set
        End Property

        ''' <summary>
        ''' Since the part properties derive from href, setting it changes what hash, host,
        ''' hostname, pathname, port, protocol and search return on the next read.
        ''' </summary>
        Public Property href() As String
            Get
                Return anchor.href
            End Get
            Set(ByVal Value As String)
                anchor.href = Value
            End Set
        End Property

        ''' <summary>
        ''' Read-only properties have no setter, so a property grid shows them without allowing
        ''' edits.
        ''' </summary>
        Public ReadOnly Property mimeType() As String
            Get
                Return anchor.mimeType
            End Get
        End Property

        ''' <summary>
        ''' Forwards to the interop member Methods with the casing it has there.
        ''' </summary>
        Public Property methods() As String
            Get
                Return anchor.Methods
            End Get
            Set(ByVal Value As String)
                ' The setter likewise writes the interop Methods member; this wrapper adds no
                ' mapping between the two spellings.
                anchor.Methods = Value
            End Set
        End Property

        Public Property name() As String
            Get
                Return anchor.name
            End Get
            Set(ByVal Value As String)
                ' Writes the element's name, so other code that finds the anchor by name sees the
                ' new value at once.
                anchor.name = Value
            End Set
        End Property

        ''' <summary>
        ''' Read-only like mimeType and protocolLong, and read again from the element on every call,
        ''' so it follows later edits to the anchor.
        ''' </summary>
        Public ReadOnly Property nameProp() As String
            Get
                Return anchor.nameProp
            End Get
        End Property

        Public Property pathname() As String
            Get
                Return anchor.pathname
            End Get
            Set(ByVal Value As String)
                anchor.pathname = Value
            End Set
        End Property

        Public Property port() As String
            Get
                ' Port is a string here as in the interop type, so a value such as "8080" is not
                ' parsed or range-checked before it reaches the element.
                Return anchor.port
            End Get
            Set(ByVal Value As String)
                anchor.port = Value
            End Set
        End Property

        Public Property protocol() As String
            Get
                Return anchor.protocol
            End Get
            Set(ByVal Value As String)
                anchor.protocol = Value
            End Set
        End Property

        Public ReadOnly Property protocolLong() As String
            Get
                Return anchor.protocolLong
            End Get
        End Property

        ''' <summary>
        ''' Free text passed through unchanged; no token list is split or validated here, and the
        ''' same holds for rev.
        ''' </summary>
        Public Property rel() As String
            Get
                Return anchor.rel
            End Get
            Set(ByVal Value As String)
                anchor.rel = Value
            End Set
        End Property

        Public Property rev() As String
            Get
                Return anchor.rev
            End Get
            Set(ByVal Value As String)
                anchor.rev = Value
            End Set
        End Property

        Public Property search() As String
            Get
                Return anchor.search
            End Get
            Set(ByVal Value As String)
                anchor.search = Value
            End Set
        End Property

        ''' <summary>
        ''' Short matches the interop type, so only values from -32768 to 32767 fit.
        ''' </summary>
        Public Property tabIndex() As Short
            Get
                Return anchor.tabIndex
            End Get
            Set(ByVal Value As Short)
                ' Because the parameter is Short, a caller converting 40000 with CShort gets an
                ' OverflowException before this setter runs.
                anchor.tabIndex = Value
            End Set
        End Property

        Public Property target() As String
            Get
                Return anchor.target
            End Get
            Set(ByVal Value As String)
                ' Passed through unchanged; a frame or window name is not checked to exist.
                anchor.target = Value
            End Set
        End Property

        Public Property urn() As String
            Get
                ' Stored on the element as given; nothing here parses or resolves it.
                Return anchor.urn
            End Get
            Set(ByVal Value As String)
                anchor.urn = Value
            End Set
        End Property

        Public Property charset() As String
            Get
                ' Forwarded as text; no encoding is validated or applied here.
                Return anchor.charset
            End Get
            Set(ByVal Value As String)
                anchor.charset = Value
            End Set
        End Property

        Public Property coords() As String
            Get
                ' Kept as one raw string such as "0,0,10,10"; no splitting into numbers happens,
                ' so agreement between shape and coordinates is left to the element.
                Return anchor.coords
            End Get
            Set(ByVal Value As String)
                anchor.coords = Value
            End Set
        End Property

        Public Property hreflang() As String
            Get
                Return anchor.hreflang
            End Get
            Set(ByVal Value As String)
                anchor.hreflang = Value
            End Set
        End Property

        Public Property shape() As String
            Get
                Return anchor.shape
            End Get
            Set(ByVal Value As String)
                anchor.shape = Value
            End Set
        End Property

        Public Property type() As String
            Get
                ' Passed through as-is; it is a separate string from the read-only mimeType above.
                Return anchor.type
            End Get
            Set(ByVal Value As String)
                anchor.type = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps an HTMLObjectElement and passes every property straight through to the live element,
    ''' like the anchor wrapper.
    ''' </summary>
    Public Class HtmlAppletProperties

        ''' <summary>
        ''' Same single-reference design as the anchor wrapper: the only state, read on every
        ''' access, and Nothing until the constructor stores a value.
        ''' </summary>
        Private e As mshtml.HTMLObjectElement

        ''' <summary>
        ''' Stores the reference unchecked; a Nothing element makes later property accesses throw
        ''' rather than this constructor.
        ''' </summary>
        Public Sub New(ByVal value As mshtml.HTMLObjectElement)
            e = value
        End Sub

        Public Property classid() As String
            Get
                ' Passed straight through; how a loaded element reacts to a changed classid is up
                ' to the element, not this wrapper.
                Return e.classid
            End Get
            Set(ByVal Value As String)
                e.classid = Value
            End Set
        End Property

        Public ReadOnly Property data() As String
            Get
                ' Exposed without a setter, so data can be inspected but not changed through this
                ' wrapper.
                Return e.data
            End Get
        End Property

        ''' <summary>
        ''' The state number exactly as the element reports it.
        ''' </summary>
        Public ReadOnly Property readyState() As Integer
            Get
                Return e.readyState
            End Get
        End Property

        Public Property align() As String
            Get
                Return e.align
            End Get
            Set(ByVal Value As String)
                e.align = Value
            End Set
        End Property

        ''' <summary>
        ''' Trimmed only on read. A set value is stored untrimmed, and a Nothing altHtml makes Trim
        ''' throw here.
        ''' </summary>
        Public Property altHtml() As String
            Get
                Return e.altHtml.Trim
            End Get
            Set(ByVal Value As String)
                e.altHtml = Value
            End Set
        End Property

        Public ReadOnly Property baseHref() As String
            Get
                ' Forwards to the interop member BaseHref with its own casing; like data and
                ' readyState it has no setter.
                Return e.BaseHref
            End Get
        End Property

        Public Property code() As String
            Get
                ' Set separately from codeBase below; combining code with codeBase into a location
                ' is left to the element.
                Return e.code
            End Get
            Set(ByVal Value As String)
                e.code = Value
            End Set
        End Property

        Public Property codeBase() As String
            Get
                Return e.codeBase
            End Get
            Set(ByVal Value As String)
                e.codeBase = Value
            End Set
        End Property

        Public Property codeType() As String
            Get
                Return e.codeType
            End Get
            Set(ByVal Value As String)
                e.codeType = Value
            End Set
        End Property

        ''' <summary>
        ''' A string, so values such as "50%" pass through unchanged. hspace and vspace are
        ''' integers.
        ''' </summary>
        Public Property height() As String
            Get
                Return e.height
            End Get
            Set(ByVal Value As String)
                e.height = Value
            End Set
        End Property

        Public Property hspace() As Integer
            Get
                ' An Integer passed to the element unconverted, so no range check happens here.
                Return e.hspace
            End Get
            Set(ByVal Value As Integer)
                e.hspace = Value
            End Set
        End Property

        Public Property name() As String
            Get
                Return e.name
            End Get
            Set(ByVal Value As String)
                e.name = Value
            End Set
        End Property

        Public Property type() As String
            Get
                Return e.type
            End Get
            Set(ByVal Value As String)
                ' Separate from codeType above; both are forwarded independently with no check
                ' that they agree.
                e.type = Value
            End Set
        End Property

        Public Property vspace() As Integer
            Get
                Return e.vspace
            End Get
            Set(ByVal Value As Integer)
                e.vspace = Value
            End Set
        End Property

        Public Property width() As String
            Get
                Return e.width
            End Get
            Set(ByVal Value As String)
                e.width = Value
            End Set
        End Property

        ''' <summary>
        ''' Named isDeclare because Declare is a Visual Basic keyword. It maps to the element's
        ''' declare property.
        ''' </summary>
        Public Property isDeclare() As Boolean
            Get
                Return e.declare
            End Get
            Set(ByVal Value As Boolean)
                e.declare = Value
            End Set
        End Property

        Public Property alt() As String
            Get
                ' Plain alt text, separate from altHtml above; unlike altHtml it is returned
                ' untrimmed.
                Return e.alt
            End Get
            Set(ByVal Value As String)
                e.alt = Value
            End Set
        End Property

        Public Property archive() As String
            Get
                ' Raw string passed through; any list of archive entries is not split or checked
                ' here.
                Return e.archive
            End Get
            Set(ByVal Value As String)
                e.archive = Value
            End Set
        End Property

        Public Property border() As String
            Get
                ' Border is a string, so values with units or empty text reach the element
                ' unchanged.
                Return e.border
            End Get
            Set(ByVal Value As String)
                e.border = Value
            End Set
        End Property

        Public Property standby() As String
            Get
                ' Text forwarded unchanged; whether and when it is shown is up to the element.
                Return e.standby
            End Get
            Set(ByVal Value As String)
                e.standby = Value
            End Set
        End Property

        Public Property useMap() As String
            Get
                ' Passed through unchanged, so a map reference like "#m" is not resolved against
                ' any document here.
                Return e.useMap
            End Get
            Set(ByVal Value As String)
                e.useMap = Value
            End Set
        End Property
    End Class
End Namespace
