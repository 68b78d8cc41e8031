' Exposes a window's location, the page address split into its parts, as .NET properties. Every
' getter and setter casts the stored object to IHTMLLocation at the moment of that call instead of
' keeping the cast result in a field. The cast, and any InvalidCastException it raises, therefore
' happens on each access rather than once in the constructor.
Namespace wrappers
Public Class HtmlLocationProperties
#Region " Constructor "
    Private l As mshtml.HTMLLocation

    Public Sub New(ByVal value As mshtml.HTMLLocation)
        l = value
    End Sub
#End Region

#Region " Properties "

    Public Property hash() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).hash
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).hash = Value
        End Set
    End Property

    ''' <summary>
    ''' The parts follow the DOM location object. For an address on port 8080, host reads as the
    ''' host name followed by ":8080" and hostname omits the port. port reads "8080", search keeps
    ''' its leading "?", and hash keeps its leading "#".
    ''' </summary>
    Public Property host() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).host
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).host = Value
        End Set
    End Property

    Public Property hostname() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).hostname
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).hostname = Value
        End Set
    End Property

    ''' <summary>
    ''' As with the DOM location object, assigning href sends the window to the new address. The
    ''' other setters change a single part and navigate the same way, except that a new hash only
    ''' moves within the current page.
    ''' </summary>
    Public Property href() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).href
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).href = Value
        End Set
    End Property

    Public Property pathname() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).pathname
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).pathname = Value
        End Set
    End Property

    Public Property port() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).port
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).port = Value
        End Set
    End Property

    Public Property protocol() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).protocol
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).protocol = Value
        End Set
    End Property

    Public Property search() As String
        Get
            Return CType(l, mshtml.IHTMLLocation).search
        End Get
        Set(ByVal Value As String)
            CType(l, mshtml.IHTMLLocation).search = Value
        End Set
    End Property

#End Region

End Class
End Namespace
