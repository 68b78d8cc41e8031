Namespace wrappers
''' <summary>
''' Wraps an img element. Each access casts the stored object to DispHTMLImg again, so an object
''' without that interface fails on its first read, not in the constructor.
''' </summary>
Public Class HtmlImgProperties
#Region " Constructor "
    Private i As mshtml.HTMLImg

    Public Sub New(ByVal value As mshtml.HTMLImg)
        i = value
    End Sub
#End Region

#Region " Properties "

    Public Property align() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).align
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).align = Value
        End Set
    End Property

    Public Property alt() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).alt
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).alt = Value
        End Set
    End Property

    Public Property border() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).border
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).border = Value
        End Set
    End Property

    ''' <summary>
    ''' True once the image has finished loading. readyState reports the same progress as a string.
    ''' </summary>
    Public ReadOnly Property complete() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLImg).complete
        End Get
    End Property

    Public Property dynsrc() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).dynsrc
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).dynsrc = Value
        End Set
    End Property

    ''' <summary>
    ''' The file values arrive as strings, and fileSize is text as well. Sorting or comparing them
    ''' as numbers or dates needs a conversion first.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileCreatedDate() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).fileCreatedDate
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileModifiedDate() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).fileModifiedDate
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileSize() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).fileSize
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileUpdatedDate() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).fileUpdatedDate
        End Get
    End Property

    ''' <summary>
    ''' Read-only here. To change the image, edit src below.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property href() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).href
        End Get
    End Property

    ''' <summary>
    ''' Pixels, as integers, so a percentage cannot be entered here.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property height() As Integer
        Get
            Return CType(i, mshtml.DispHTMLImg).height
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLImg).height = Value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property width() As Integer
        Get
            Return CType(i, mshtml.DispHTMLImg).width
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLImg).width = Value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property hspace() As Integer
        Get
            Return CType(i, mshtml.DispHTMLImg).hspace
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLImg).hspace = Value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property vspace() As Integer
        Get
            Return CType(i, mshtml.DispHTMLImg).vspace
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLImg).vspace = Value
        End Set
    End Property

    ''' <summary>
    ''' When true, the image acts as a server-side map and a click sends the clicked coordinates
    ''' with the link.
    ''' </summary>
    Public Property isMap() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLImg).isMap
        End Get
        Set(ByVal Value As Boolean)
            CType(i, mshtml.DispHTMLImg).isMap = Value
        End Set
    End Property

    ''' <summary>
    ''' lowsrc names a lower-quality image to show before src has loaded.
    ''' </summary>
    Public Property lowsrc() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).lowsrc
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).lowsrc = Value
        End Set
    End Property

    Public ReadOnly Property mimeType() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).mimeType
        End Get
    End Property

    Public Property name() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).name
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).name = Value
        End Set
    End Property

    ''' <summary>
    ''' The file-name part of the image address. For example, a src ending in "/images/logo.gif"
    ''' gives "logo.gif".
    ''' </summary>
    Public ReadOnly Property nameProp() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).nameProp
        End Get
    End Property

    Public ReadOnly Property protocol() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).protocol
        End Get
    End Property

    Public ReadOnly Property readyState() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).readyState
        End Get
    End Property

    Public Property src() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).src
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).src = Value
        End Set
    End Property

    ''' <summary>
    ''' start, dynsrc and vrml only matter when dynsrc names a clip to play. The grid shows them for
    ''' every image.
    ''' </summary>
    Public Property start() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).Start
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).Start = Value
        End Set
    End Property

    ''' <summary>
    ''' Names a client-side map as "#mapname". isMap above is for server-side maps.
    ''' </summary>
    Public Property useMap() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).useMap
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).useMap = Value
        End Set
    End Property

    Public Property vrml() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).vrml
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).vrml = Value
        End Set
    End Property

    Public Property longDesc() As String
        Get
            Return CType(i, mshtml.DispHTMLImg).longDesc
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLImg).longDesc = Value
        End Set
    End Property

#End Region

End Class
End Namespace
