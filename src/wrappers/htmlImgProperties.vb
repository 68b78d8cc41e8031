' Exposes an img element as .NET properties. Each member reads or writes the live image through
' the field set by the constructor. File tags group the file facts and Size tags group the pixel
' dimensions and margins in a property browser, while the remaining members fall into that
' browser's default category.
Namespace wrappers
''' <summary>
''' Wraps an img element.
''' </summary>
Public Class HtmlImgProperties
#Region " Constructor "
    ''' <summary>
    ''' Held as the HTMLImg interop type, so every member is a direct call with no separate
    ''' interface cast.
    ''' </summary>
    Private i As mshtml.HTMLImg

    Public Sub New(ByVal value As mshtml.HTMLImg)
        i = value
    End Sub
#End Region

#Region " Properties "

    Public Property align() As String
        Get
            Return i.align
        End Get
        Set(ByVal Value As String)
            i.align = Value
        End Set
    End Property

    Public Property alt() As String
        Get
            Return i.alt
        End Get
        Set(ByVal Value As String)
            i.alt = Value
        End Set
    End Property

    Public Property border() As String
        Get
            Return i.border
        End Get
        Set(ByVal Value As String)
            i.border = Value
        End Set
    End Property

    ''' <summary>
    ''' True once the image has finished loading. It is read fresh on every access, so it can change
    ''' while the wrapper is shown.
    ''' </summary>
    Public ReadOnly Property complete() As Boolean
        Get
            Return i.complete
        End Get
    End Property

    Public Property dynsrc() As String
        Get
            Return i.dynsrc
        End Get
        Set(ByVal Value As String)
            i.dynsrc = Value
        End Set
    End Property

    ''' <summary>
    ''' The File values are strings exactly as the engine reports them. Nothing here parses them
    ''' into dates or numbers.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileCreatedDate() As String
        Get
            Return i.fileCreatedDate
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileModifiedDate() As String
        Get
            Return i.fileModifiedDate
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileSize() As String
        Get
            Return i.fileSize
        End Get
    End Property

    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property fileUpdatedDate() As String
        Get
            Return i.fileUpdatedDate
        End Get
    End Property

    ''' <summary>
    ''' Grouped with the file details and read-only: the image's resolved address, which cannot be
    ''' set from here.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("File")> _
    Public ReadOnly Property href() As String
        Get
            Return i.href
        End Get
    End Property

    ''' <summary>
    ''' The Size values are whole pixels. A new height or width is written straight to the element
    ''' and resizes the picture on the page.
    ''' </summary>
    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property height() As Integer
        Get
            Return i.height
        End Get
        Set(ByVal Value As Integer)
            i.height = Value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property width() As Integer
        Get
            Return i.width
        End Get
        Set(ByVal Value As Integer)
            i.width = Value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property hspace() As Integer
        Get
            Return i.hspace
        End Get
        Set(ByVal Value As Integer)
            i.hspace = Value
        End Set
    End Property

    <System.ComponentModel.CategoryAttribute("Size")> _
    Public Property vspace() As Integer
        Get
            Return i.vspace
        End Get
        Set(ByVal Value As Integer)
            i.vspace = Value
        End Set
    End Property

    ''' <summary>
    ''' When true, clicks on the image report their coordinates as a server-side image map.
    ''' </summary>
    Public Property isMap() As Boolean
        Get
            Return i.isMap
        End Get
        Set(ByVal Value As Boolean)
            i.isMap = Value
        End Set
    End Property

    ''' <summary>
    ''' lowsrc names a lower-quality image to show while src loads. Both are address strings written
    ''' as given.
    ''' </summary>
    Public Property lowsrc() As String
        Get
            Return i.lowsrc
        End Get
        Set(ByVal Value As String)
            i.lowsrc = Value
        End Set
    End Property

    Public ReadOnly Property mimeType() As String
        Get
            Return i.mimeType
        End Get
    End Property

    Public Property name() As String
        Get
            Return i.name
        End Get
        Set(ByVal Value As String)
            i.name = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only: the file name part of the image's address, as the engine extracts it.
    ''' </summary>
    Public ReadOnly Property nameProp() As String
        Get
            Return i.nameProp
        End Get
    End Property

    Public ReadOnly Property protocol() As String
        Get
            Return i.protocol
        End Get
    End Property

    Public ReadOnly Property readyState() As String
        Get
            Return i.readyState
        End Get
    End Property

    Public Property src() As String
        Get
            Return i.src
        End Get
        Set(ByVal Value As String)
            i.src = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps to the interop member Start. Visual Basic ignores case, so start and Start refer to the
    ''' same name.
    ''' </summary>
    Public Property start() As String
        Get
            Return i.Start
        End Get
        Set(ByVal Value As String)
            i.Start = Value
        End Set
    End Property

    ''' <summary>
    ''' useMap holds a reference to a client-side map, such as "#menu", pointing at a map element
    ''' named menu.
    ''' </summary>
    Public Property useMap() As String
        Get
            Return i.useMap
        End Get
        Set(ByVal Value As String)
            i.useMap = Value
        End Set
    End Property

    Public Property vrml() As String
        Get
            Return i.vrml
        End Get
        Set(ByVal Value As String)
            i.vrml = Value
        End Set
    End Property

    ''' <summary>
    ''' longDesc holds the address of a longer description of the image, written to the attribute
    ''' unchanged.
    ''' </summary>
    Public Property longDesc() As String
        Get
            Return i.longDesc
        End Get
        Set(ByVal Value As String)
            i.longDesc = Value
        End Set
    End Property

#End Region

End Class
End Namespace
