' Stand-in for the MSHTML interop (mshtml): the document of a page (coclass HTMLDocument).

Namespace mshtml

    ''' <summary>
    ''' The document of one page that a browser of this process loaded.
    ''' </summary>
    Public Class HTMLDocumentClass
        Implements HTMLDocument, IHTMLDocument2, IHTMLDocument3

        Private mBrowser As Object
        Private mCookie As String = ""

        ''' <summary>
        ''' browser is the SHDocVw browser object (or frame browser object) whose page this is.
        ''' </summary>
        Public Sub New(ByVal browser As Object, ByVal url As String, ByVal html As String)
            mBrowser = browser
        End Sub

        Public ReadOnly Property all() As IHTMLElementCollection Implements DispHTMLDocument.all, IHTMLDocument2.all
            Get
            End Get
        End Property

        Public ReadOnly Property body() As IHTMLElement Implements DispHTMLDocument.body, IHTMLDocument2.body
            Get
            End Get
        End Property

        Public ReadOnly Property images() As IHTMLElementCollection Implements DispHTMLDocument.images, IHTMLDocument2.images
            Get
            End Get
        End Property

        Public ReadOnly Property applets() As IHTMLElementCollection Implements DispHTMLDocument.applets
            Get
            End Get
        End Property

        Public ReadOnly Property links() As IHTMLElementCollection Implements DispHTMLDocument.links, IHTMLDocument2.links
            Get
            End Get
        End Property

        Public ReadOnly Property forms() As IHTMLElementCollection Implements DispHTMLDocument.forms, IHTMLDocument2.forms
            Get
            End Get
        End Property

        Public ReadOnly Property anchors() As IHTMLElementCollection Implements DispHTMLDocument.anchors, IHTMLDocument2.anchors
            Get
            End Get
        End Property

        Public Property title() As String Implements DispHTMLDocument.title, IHTMLDocument2.title
            Get
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public ReadOnly Property scripts() As IHTMLElementCollection Implements DispHTMLDocument.scripts, IHTMLDocument2.scripts
            Get
            End Get
        End Property

        Public ReadOnly Property readyState() As String Implements DispHTMLDocument.readyState, IHTMLDocument2.readyState
            Get
            End Get
        End Property

        Public ReadOnly Property frames() As FramesCollection Implements DispHTMLDocument.frames, IHTMLDocument2.frames
            Get
            End Get
        End Property

        Public ReadOnly Property plugins() As IHTMLElementCollection Implements DispHTMLDocument.plugins, IHTMLDocument2.plugins
            Get
            End Get
        End Property

        Public Property alinkColor() As Object Implements DispHTMLDocument.alinkColor
            Get
            End Get
            Set(ByVal value As Object)
            End Set
        End Property

        Public Property bgColor() As Object Implements DispHTMLDocument.bgColor
            Get
            End Get
            Set(ByVal value As Object)
            End Set
        End Property

        Public Property fgColor() As Object Implements DispHTMLDocument.fgColor
            Get
            End Get
            Set(ByVal value As Object)
            End Set
        End Property

        Public Property linkColor() As Object Implements DispHTMLDocument.linkColor
            Get
            End Get
            Set(ByVal value As Object)
            End Set
        End Property

        Public Property vlinkColor() As Object Implements DispHTMLDocument.vlinkColor
            Get
            End Get
            Set(ByVal value As Object)
            End Set
        End Property

        Public ReadOnly Property referrer() As String Implements DispHTMLDocument.referrer, IHTMLDocument2.referrer
            Get
            End Get
        End Property

        Public ReadOnly Property location() As HTMLLocation Implements DispHTMLDocument.location, IHTMLDocument2.location
            Get
            End Get
        End Property

        Public ReadOnly Property lastModified() As String Implements DispHTMLDocument.lastModified, IHTMLDocument2.lastModified
            Get
            End Get
        End Property

        Public Property url() As String Implements DispHTMLDocument.url, IHTMLDocument2.url
            Get
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Property domain() As String Implements DispHTMLDocument.domain, IHTMLDocument2.domain
            Get
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Property cookie() As String Implements DispHTMLDocument.cookie, IHTMLDocument2.cookie
            Get
                Return mCookie
            End Get
            Set(ByVal value As String)
                mCookie = value
            End Set
        End Property

        Public Property defaultCharset() As String Implements DispHTMLDocument.defaultCharset
            Get
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public ReadOnly Property mimeType() As String Implements DispHTMLDocument.mimeType
            Get
            End Get
        End Property

        Public ReadOnly Property fileSize() As String Implements DispHTMLDocument.fileSize
            Get
            End Get
        End Property

        Public ReadOnly Property fileCreatedDate() As String Implements DispHTMLDocument.fileCreatedDate
            Get
            End Get
        End Property

        Public ReadOnly Property fileModifiedDate() As String Implements DispHTMLDocument.fileModifiedDate
            Get
            End Get
        End Property

        Public ReadOnly Property fileUpdatedDate() As String Implements DispHTMLDocument.fileUpdatedDate
            Get
            End Get
        End Property

        Public ReadOnly Property security() As String Implements DispHTMLDocument.security
            Get
            End Get
        End Property

        Public ReadOnly Property protocol() As String Implements DispHTMLDocument.protocol
            Get
            End Get
        End Property

        Public ReadOnly Property nameProp() As String Implements DispHTMLDocument.nameProp
            Get
            End Get
        End Property

        Public ReadOnly Property parentWindow() As IHTMLWindow2 Implements DispHTMLDocument.parentWindow, IHTMLDocument2.parentWindow
            Get
            End Get
        End Property

        Public ReadOnly Property styleSheets() As IHTMLStyleSheetsCollection Implements DispHTMLDocument.styleSheets, IHTMLDocument2.styleSheets
            Get
            End Get
        End Property

        Public Overrides Function ToString() As String Implements DispHTMLDocument.toString, IHTMLDocument2.toString
            Return Nothing
        End Function

        Public ReadOnly Property documentElement() As IHTMLElement Implements DispHTMLDocument.documentElement, IHTMLDocument3.documentElement
            Get
            End Get
        End Property

        Public ReadOnly Property URLUnencoded() As String Implements DispHTMLDocument.URLUnencoded
            Get
            End Get
        End Property

        Public Property dir() As String Implements DispHTMLDocument.dir
            Get
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Function getElementsByName(ByVal v As String) As IHTMLElementCollection Implements DispHTMLDocument.getElementsByName, IHTMLDocument3.getElementsByName
            Return Nothing
        End Function

        Public Function getElementById(ByVal v As String) As IHTMLElement Implements DispHTMLDocument.getElementById, IHTMLDocument3.getElementById
            Return Nothing
        End Function

        Public Function getElementsByTagName(ByVal v As String) As IHTMLElementCollection Implements DispHTMLDocument.getElementsByTagName, IHTMLDocument3.getElementsByTagName
            Return Nothing
        End Function

        Public Property media() As String Implements DispHTMLDocument.media
            Get
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public ReadOnly Property compatMode() As String Implements DispHTMLDocument.compatMode
            Get
            End Get
        End Property

        Public ReadOnly Property nodeName() As String Implements DispHTMLDocument.nodeName
            Get
            End Get
        End Property
    End Class

End Namespace
