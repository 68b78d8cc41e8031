Namespace wrappers
Public Class HtmlDocumentProperties
    ''' <summary>
    ''' The single document every property reads from and writes to; it is set once in the
    ''' constructor and never replaced.
    ''' </summary>
    Private doc As mshtml.HTMLDocument
    ''' <summary>
    ''' One converter is shared by all instances and used by every color getter below.
    ''' </summary>
    Private Shared mCC As System.Drawing.ColorConverter = New System.Drawing.ColorConverter()

    ''' <summary>
    ''' The reference is kept as given; a Nothing value is only noticed when a property is first
    ''' read or written.
    ''' </summary>
    Public Sub New(ByVal value As mshtml.HTMLDocument)
        doc = value
    End Sub

    ' Colors ' ' ' ' ' ' ' '

    <System.ComponentModel.CategoryAttribute("Appearance")> _
    <System.ComponentModel.EditorAttribute(GetType(System.Drawing.Design.ColorEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property alinkColor() As System.Drawing.Color
        Get
            ' The document holds colors as HTML text, either a name or "#rrggbb", and the
            ' converter parses both; CType unboxes the Object that ConvertFromString returns.
            Return CType(mCC.ConvertFromString(doc.alinkColor), System.Drawing.Color)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' Writes the color back into the document as HTML writes one, "#rrggbb"; Color.Red is
            ' stored as "#FF0000".
            doc.alinkColor = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(Value.ToArgb()))
        End Set
    End Property

    ''' <summary>
    ''' The ColorEditor attribute gives the grid a color picker for this property, and the Category
    ''' attribute files it under Appearance; the order of the two attributes makes no difference.
    ''' </summary>
    <System.ComponentModel.EditorAttribute(GetType(System.Drawing.Design.ColorEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    <System.ComponentModel.CategoryAttribute("Appearance")> _
    Public Property linkColor() As System.Drawing.Color
        Get
            ' Parsed the same way as the other color getters, through the shared converter.
            Return CType(mCC.ConvertFromString(doc.linkColor), System.Drawing.Color)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' FromArgb(Value.ToArgb()) rebuilds the color from its raw ARGB value and drops any
            ' known-color identity, so ToHtml emits hex. Without it, ToHtml(Color.Red) yields
            ' "Red" instead of "#FF0000". Alpha is not kept, since ToHtml writes only red, green
            ' and blue.
            doc.linkColor = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(Value.ToArgb()))
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Appearance")> _
    <System.ComponentModel.EditorAttribute(GetType(System.Drawing.Design.ColorEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property bgColor() As System.Drawing.Color
        Get
            ' The background color, read with the same string-to-Color conversion as the link
            ' colors.
            Return CType(mCC.ConvertFromString(doc.bgColor), System.Drawing.Color)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            doc.bgColor = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(Value.ToArgb()))
        End Set
    End Property

    <System.ComponentModel.EditorAttribute(GetType(System.Drawing.Design.ColorEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    <System.ComponentModel.CategoryAttribute("Appearance")> _
    Public Property fgColor() As System.Drawing.Color
        Get
            Return CType(mCC.ConvertFromString(doc.fgColor), System.Drawing.Color)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            ' The text color is written back as "#rrggbb" text, like the other color setters.
            doc.fgColor = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(Value.ToArgb()))
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Appearance")> _
    <System.ComponentModel.EditorAttribute(GetType(System.Drawing.Design.ColorEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property vlinkColor() As System.Drawing.Color
        Get
            ' The visited-link color follows the same read and write path as linkColor.
            Return CType(mCC.ConvertFromString(doc.vlinkColor), System.Drawing.Color)
        End Get
        Set(ByVal Value As System.Drawing.Color)
            doc.vlinkColor = System.Drawing.ColorTranslator.ToHtml(System.Drawing.Color.FromArgb(Value.ToArgb()))
        End Set
    End Property

    '                    end of colors                       '
    ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' ' '

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileCreatedDate() As String
        Get
            ' The file dates come back as the document's own text and are not parsed into Date
            ' values here.
            Return doc.fileCreatedDate
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileModifiedDate() As String
        Get
            Return doc.fileModifiedDate
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileUpdatedDate() As String
        Get
            Return doc.fileUpdatedDate
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileSize() As String
        Get
            ' The size is passed on as the document's text, not as a number.
            Return doc.fileSize
        End Get
    End Property

    ''' <summary>
    ''' Each Counters property reads the length of a live document collection on every access and
    ''' returns it as text; a page with three frames gives "3".
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Counters")> _
     Public ReadOnly Property frames() As String
        Get
            Return CType(doc.frames.length, String)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Counters")> _
    Public ReadOnly Property images() As String
        Get
            ' The count is taken at the moment of the read, so it grows while the page is still
            ' loading images.
            Return CType(doc.images.length, String)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Counters")> _
    Public ReadOnly Property links() As String
        Get
            Return CType(doc.links.length, String)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Counters")> _
    Public ReadOnly Property plugins() As String
        Get
            ' The plugins count is turned into text just like the other counters.
            Return CType(doc.plugins.length, String)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Counters")> _
    Public ReadOnly Property scripts() As String
        Get
            Return CType(doc.scripts.length, String)
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("Counters")> _
    Public ReadOnly Property styleSheets() As String
        Get
            Return CType(doc.styleSheets.length, String)
        End Get
    End Property

    ''' <summary>
    ''' This and the following properties have no Category attribute, so a property grid places them
    ''' in its default group.
    ''' </summary>
    Public Property defautCharset() As String
        Get
            Return doc.defaultCharset
        End Get
        Set(ByVal Value As String)
            doc.defaultCharset = Value
        End Set
    End Property

    Public Property dir() As String
        Get
            Return doc.dir
        End Get
        Set(ByVal Value As String)
            doc.dir = Value
        End Set
    End Property

    ''' <summary>
    ''' The value reaches the document unchanged, with no checks in this wrapper.
    ''' </summary>
    Public Property domain() As String
        Get
            Return doc.domain
        End Get
        Set(ByVal Value As String)
            doc.domain = Value
        End Set
    End Property

    Public ReadOnly Property compatMode() As String
        Get
            Return doc.compatMode
        End Get
    End Property

    ''' <summary>
    ''' The cookie is read as one string and any string written is handed to the document as is.
    ''' </summary>
    Public Property cookie() As String
        Get
            Return doc.cookie
        End Get
        Set(ByVal Value As String)
            doc.cookie = Value
        End Set
    End Property

    Public ReadOnly Property lastModified() As String
        Get
            Return doc.lastModified
        End Get
    End Property

    ''' <summary>
    ''' location is an object on the document; toString renders it as URL text, and no setter is
    ''' offered here.
    ''' </summary>
    Public ReadOnly Property location() As String
        Get
            Return doc.location.toString()
        End Get
    End Property

    Public Property media() As String
        Get
            Return doc.media
        End Get
        Set(ByVal Value As String)
            doc.media = Value
        End Set
    End Property

    Public ReadOnly Property mimeType() As String
        Get
            Return doc.mimeType
        End Get
    End Property

    Public ReadOnly Property nameProp() As String
        Get
            Return doc.nameProp
        End Get
    End Property

    Public ReadOnly Property nodeName() As String
        Get
            Return doc.nodeName
        End Get
    End Property

    Public ReadOnly Property protocol() As String
        Get
            Return doc.protocol
        End Get
    End Property

    ''' <summary>
    ''' This reflects the document's load state at the moment of the read, so repeated reads can
    ''' differ.
    ''' </summary>
    Public ReadOnly Property readyState() As String
        Get
            Return doc.readyState
        End Get
    End Property

    Public ReadOnly Property referrer() As String
        Get
            Return doc.referrer
        End Get
    End Property

    Public ReadOnly Property security() As String
        Get
            Return doc.security
        End Get
    End Property

    Public Property title() As String
        Get
            Return doc.title
        End Get
        Set(ByVal Value As String)
            doc.title = Value
        End Set
    End Property

    Public Property url() As String
        Get
            Return doc.url
        End Get
        Set(ByVal Value As String)
            ' Assigning a URL passes it directly to the document's own url property.
            doc.url = Value
        End Set
    End Property

    Public ReadOnly Property URLUnencoded() As String
        Get
            ' This is the document's URLUnencoded value, returned alongside url as a separate
            ' read-only property.
            Return doc.URLUnencoded
        End Get
    End Property

End Class
End Namespace
