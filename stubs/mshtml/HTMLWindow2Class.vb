' Stand-in for the MSHTML interop (mshtml): the window of a page (coclass HTMLWindow2), its
' location (coclass HTMLLocation) and its frames (FramesCollection), over a document of this
' process. Setting an address part of a location has the browser load the new address.

Namespace mshtml

    ''' <summary>
    ''' The window of one document. A frame's window takes the frame's name and has the window of
    ''' the page holding the frame as parent.
    ''' </summary>
    Public Class HTMLWindow2Class
        Implements HTMLWindow2, IHTMLWindow2

        Private mDoc As HTMLDocumentClass
        Private mName As String = ""
        Private mStatus As String = ""
        Private mDefaultStatus As String = ""
        Friend parentWindow As HTMLWindow2Class

        Friend Sub New(ByVal doc As HTMLDocumentClass)
            mDoc = doc
        End Sub

        Public Function item(ByRef pvarIndex As Object) As Object Implements DispHTMLWindow2.item, IHTMLFramesCollection2.item
            Return frames.item(pvarIndex)
        End Function

        Public ReadOnly Property length() As Integer Implements DispHTMLWindow2.length, IHTMLFramesCollection2.length
            Get
                Return frames.length
            End Get
        End Property

        Public ReadOnly Property frames() As FramesCollection Implements DispHTMLWindow2.frames, IHTMLWindow2.frames
            Get
                Return mDoc.frames
            End Get
        End Property

        Public Property defaultStatus() As String Implements DispHTMLWindow2.defaultStatus, IHTMLWindow2.defaultStatus
            Get
                Return mDefaultStatus
            End Get
            Set(ByVal value As String)
                mDefaultStatus = value
                If mDoc.browser IsNot Nothing Then mDoc.browser.StatusText = value
            End Set
        End Property

        Public Property status() As String Implements DispHTMLWindow2.status, IHTMLWindow2.status
            Get
                Return mStatus
            End Get
            Set(ByVal value As String)
                mStatus = value
                If mDoc.browser IsNot Nothing Then mDoc.browser.StatusText = value
            End Set
        End Property

        Public ReadOnly Property location() As HTMLLocation Implements DispHTMLWindow2.location, IHTMLWindow2.location
            Get
                Return mDoc.location
            End Get
        End Property

        Public Property name() As String Implements DispHTMLWindow2.name, IHTMLWindow2.name
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property

        Public ReadOnly Property parent() As IHTMLWindow2 Implements DispHTMLWindow2.parent, IHTMLWindow2.parent
            Get
                If parentWindow Is Nothing Then Return Me
                Return parentWindow
            End Get
        End Property

        Public ReadOnly Property self() As IHTMLWindow2 Implements DispHTMLWindow2.self, IHTMLWindow2.self
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property top() As IHTMLWindow2 Implements DispHTMLWindow2.top, IHTMLWindow2.top
            Get
                If parentWindow Is Nothing Then Return Me
                Return parentWindow.top
            End Get
        End Property

        Public ReadOnly Property window() As IHTMLWindow2 Implements DispHTMLWindow2.window, IHTMLWindow2.window
            Get
                Return Me
            End Get
        End Property

        Public Sub navigate(ByVal url As String) Implements DispHTMLWindow2.navigate, IHTMLWindow2.navigate
            mDoc.navigate(url, Nothing)
        End Sub

        Public ReadOnly Property closed() As Boolean Implements DispHTMLWindow2.closed, IHTMLWindow2.closed
            Get
                ' Always False in this stub, unlike MSHTML, where a window that has been closed
                ' reports True.
                Return False
            End Get
        End Property

        Public ReadOnly Property document() As IHTMLDocument2 Implements DispHTMLWindow2.document, IHTMLWindow2.document
            Get
                Return mDoc
            End Get
        End Property

        ''' <summary>
        ''' Where the page's area is on the screen.
        ''' </summary>
        Public ReadOnly Property screenLeft() As Integer Implements DispHTMLWindow2.screenLeft
            Get
                Return mDoc.browser.pageOrigin().X
            End Get
        End Property

        Public ReadOnly Property screenTop() As Integer Implements DispHTMLWindow2.screenTop
            Get
                Return mDoc.browser.pageOrigin().Y
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return "[object]"
        End Function
    End Class

    ''' <summary>
    ''' The windows of a page's FRAME and IFRAME elements, by index or by frame name; a frame whose
    ''' page is not loaded yet has no window (Nothing).
    ''' </summary>
    Public Class FramesCollectionClass
        Implements FramesCollection

        Private mFrames As IHTMLElementCollection

        Friend Sub New(ByVal frameElements As IHTMLElementCollection)
            mFrames = frameElements
        End Sub

        Public Function item(ByRef pvarIndex As Object) As Object Implements IHTMLFramesCollection2.item
            Dim f As Object = mFrames.item(pvarIndex)
            If TypeOf f Is IHTMLElementCollection Then f = CType(f, IHTMLElementCollection).item(0)
            If f Is Nothing Then Return Nothing
            Return CType(f, IHTMLFrameBase2).contentWindow
        End Function

        Public ReadOnly Property length() As Integer Implements IHTMLFramesCollection2.length
            Get
                Return mFrames.length
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The address of a document, in parts.
    ''' </summary>
    Public Class HTMLLocationClass
        Implements HTMLLocation, IHTMLLocation

        Private mDoc As HTMLDocumentClass

        Friend Sub New(ByVal doc As HTMLDocumentClass)
            mDoc = doc
        End Sub

        ''' <summary>
        ''' The page the window shows now: the location belongs to the window, not to one page.
        ''' </summary>
        Private ReadOnly Property doc() As HTMLDocumentClass
            Get
                Return mDoc.current()
            End Get
        End Property

        Public Property href() As String Implements DispHTMLLocation.href, IHTMLLocation.href
            Get
                Return doc.url
            End Get
            Set(ByVal value As String)
                doc.navigate(value, Nothing)
            End Set
        End Property

        Public Property protocol() As String Implements DispHTMLLocation.protocol, IHTMLLocation.protocol
            Get
                Return UrlParts.part(href, "protocol")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "protocol", value)
            End Set
        End Property

        Public Property host() As String Implements DispHTMLLocation.host, IHTMLLocation.host
            Get
                Return UrlParts.part(href, "host")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "host", value)
            End Set
        End Property

        Public Property hostname() As String Implements DispHTMLLocation.hostname, IHTMLLocation.hostname
            Get
                Return UrlParts.part(href, "hostname")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "hostname", value)
            End Set
        End Property

        Public Property port() As String Implements DispHTMLLocation.port, IHTMLLocation.port
            Get
                Return UrlParts.part(href, "port")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "port", value)
            End Set
        End Property

        Public Property pathname() As String Implements DispHTMLLocation.pathname, IHTMLLocation.pathname
            Get
                Return UrlParts.part(href, "pathname")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "pathname", value)
            End Set
        End Property

        Public Property search() As String Implements DispHTMLLocation.search, IHTMLLocation.search
            Get
                Return UrlParts.part(href, "search")
            End Get
            Set(ByVal value As String)
                href = UrlParts.withPart(href, "search", value)
            End Set
        End Property

        ''' <summary>
        ''' A new hash moves the address within the page; nothing is loaded.
        ''' </summary>
        Public Property hash() As String Implements DispHTMLLocation.hash, IHTMLLocation.hash
            Get
                Return UrlParts.part(href, "hash")
            End Get
            Set(ByVal value As String)
                doc.setUrl(UrlParts.withPart(href, "hash", value))
            End Set
        End Property

        ''' <summary>
        ''' The flag is ignored here, so every reload goes through the same navigate call; in
        ''' MSHTML, True asks for the page to be fetched again from the server instead of the cache.
        ''' </summary>
        Public Sub reload(Optional ByVal flag As Boolean = False) Implements DispHTMLLocation.reload, IHTMLLocation.reload
            doc.navigate(href, Nothing)
        End Sub

        ''' <summary>
        ''' In this stub, replace navigates exactly as assign does; in IE, replace also takes the
        ''' current page out of the history, so Back does not return to it.
        ''' </summary>
        Public Sub replace(ByVal bstr As String) Implements DispHTMLLocation.replace, IHTMLLocation.replace
            doc.navigate(bstr, Nothing)
        End Sub

        Public Sub assign(ByVal bstr As String) Implements DispHTMLLocation.assign, IHTMLLocation.assign
            doc.navigate(bstr, Nothing)
        End Sub

        Public Overrides Function ToString() As String Implements DispHTMLLocation.toString, IHTMLLocation.toString
            Return href
        End Function
    End Class

    ''' <summary>
    ''' The parts of an address as IE names them: protocol "http:", host "name:port" (the port only
    ''' when it is not the default), hostname, port, pathname "/...", search "?...", hash "#...".
    ''' </summary>
    Friend Module UrlParts

        Friend Function part(ByVal url As String, ByVal name As String) As String
            Dim u As Uri = Nothing
            If Not Uri.TryCreate(url, UriKind.Absolute, u) Then Return ""
            Select Case name
                Case "protocol" : Return u.Scheme & ":"
                Case "host" : Return u.Authority
                Case "hostname" : Return u.Host
                Case "port" : If u.IsDefaultPort Then Return "" Else Return CStr(u.Port)
                Case "pathname" : Return u.AbsolutePath
                Case "search" : Return u.Query
                Case Else : Return u.Fragment
            End Select
        End Function

        Friend Function withPart(ByVal url As String, ByVal name As String, ByVal value As String) As String
            Dim b As New UriBuilder(url)
            Select Case name
                Case "protocol" : b.Scheme = value.TrimEnd(":"c)
                Case "host"
                    Dim hp() As String = value.Split(":"c)
                    b.Host = hp(0)
                    If hp.Length > 1 Then b.Port = CInt(hp(1)) Else b.Port = -1
                Case "hostname" : b.Host = value
                Case "port" : If value = "" Then b.Port = -1 Else b.Port = CInt(value)
                Case "pathname" : b.Path = value
                Case "search" : b.Query = value.TrimStart("?"c)
                Case Else : b.Fragment = value.TrimStart("#"c)
            End Select
            Return b.Uri.AbsoluteUri
        End Function

        ''' <summary>
        ''' The last segment of the address' path ("logo.gif").
        ''' </summary>
        Friend Function fileName(ByVal url As String) As String
            Dim path As String = part(url, "pathname")
            Return path.Substring(path.LastIndexOf("/") + 1)
        End Function

        ''' <summary>
        ''' The protocol's long name, as IE shows it.
        ''' </summary>
        Friend Function protocolName(ByVal url As String) As String
            Select Case part(url, "protocol")
                Case "http:" : Return "HyperText Transfer Protocol"
                Case "https:" : Return "HyperText Transfer Protocol with Privacy"
                Case "file:" : Return "File Protocol"
                Case "ftp:" : Return "File Transfer Protocol"
            End Select
            Return ""
        End Function

    End Module

End Namespace
