' Presents one inline frame element as .NET properties that read or write the live element on
' every access. The constructor stores the object under five interface views. The frame-base
' regions mirror the frame wrapper, while the last two regions add the inline frame's own layout
' members. documentURL reaches past the element into the document it has loaded.
Namespace wrappers
Public Class HtmlIFrameProperties
#Region " Constructor "
    Private f1 As mshtml.IHTMLFrameBase
    Private f2 As mshtml.IHTMLFrameBase2
    Private f3 As mshtml.IHTMLFrameBase3
    Private f4 As mshtml.IHTMLIFrameElement
    Private f5 As mshtml.IHTMLIFrameElement2

    ''' <summary>
    ''' Every field refers to the same object. The casts are resolved at run time, so an object
    ''' lacking any of the five interfaces makes the constructor throw InvalidCastException. No
    ''' property ever sees a half-built wrapper.
    ''' </summary>
    Public Sub New(ByVal e As mshtml.HTMLIFrame)
        f1 = CType(e, mshtml.IHTMLFrameBase)
        f2 = CType(e, mshtml.IHTMLFrameBase2)
        f3 = CType(e, mshtml.IHTMLFrameBase3)
        f4 = e
        f5 = e
    End Sub
#End Region

#Region " IHTMLFrameBase "

#Region " Properties "
    Public Property border() As String
        Get
            Return f1.border
        End Get
        Set(ByVal Value As String)
            f1.border = Value
        End Set
    End Property

    Public Property frameBorder() As String
        Get
            Return f1.frameBorder
        End Get
        Set(ByVal Value As String)
            f1.frameBorder = Value
        End Set
    End Property

    Public Property frameSpacing() As String
        Get
            Return f1.frameSpacing
        End Get
        Set(ByVal Value As String)
            f1.frameSpacing = Value
        End Set
    End Property

    Public Property marginHeight() As String
        Get
            Return f1.marginHeight
        End Get
        Set(ByVal Value As String)
            f1.marginHeight = Value
        End Set
    End Property

    Public Property marginWidth() As String
        Get
            Return f1.marginWidth
        End Get
        Set(ByVal Value As String)
            f1.marginWidth = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return f1.name
        End Get
        Set(ByVal Value As String)
            f1.name = Value
        End Set
    End Property

    Public Property noResize() As Boolean
        Get
            Return f1.noResize
        End Get
        Set(ByVal Value As Boolean)
            f1.noResize = Value
        End Set
    End Property

    Public Property scrolling() As String
        Get
            Return f1.scrolling
        End Get
        Set(ByVal Value As String)
            f1.scrolling = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning src rewrites the attribute and makes the inline frame load that address. Reading
    ''' it returns the attribute, not the address currently shown.
    ''' </summary>
    Public Property src() As String
        Get
            Return f1.src
        End Get
        Set(ByVal Value As String)
            f1.src = Value
        End Set
    End Property

#End Region

#End Region

#Region " IHTMLFrameBase2 "

#Region " Properties "

    Public Property allowTransparency() As Boolean
        Get
            Return f2.allowTransparency
        End Get
        Set(ByVal Value As Boolean)
            f2.allowTransparency = Value
        End Set
    End Property

    ''' <summary>
    ''' Typed String here, unlike the Object readyState on the general element wrapper.
    ''' </summary>
    Public ReadOnly Property readyState() As String
        Get
            Return f2.readyState
        End Get
    End Property

    ''' <summary>
    ''' Follows the frame to its content window and then to that window's document to read its
    ''' address. There is no error handling, so any failure while reaching the document, for example
    ''' an unloaded frame or refused access, goes straight to the caller.
    ''' </summary>
    Public ReadOnly Property documentURL() As String
        Get
            Return f2.contentWindow.document.url
        End Get
    End Property

#End Region

#End Region

#Region " IHTMLFrameBase3 "

#Region " Properties "

    Public Property longDesc() As String
        Get
            Return f3.longDesc
        End Get
        Set(ByVal Value As String)
            f3.longDesc = Value
        End Set
    End Property

#End Region

#End Region

#Region " IHTMLIFrameElement "

#Region " Properties "
    Public Property align() As String
        Get
            Return f4.align
        End Get
        Set(ByVal Value As String)
            f4.align = Value
        End Set
    End Property

    ''' <summary>
    ''' hspace and vspace are whole pixel margins: hspace sets the space left and right of the
    ''' frame, vspace the space above and below. Compare height and width below, which are strings.
    ''' </summary>
    Public Property hspace() As Integer
        Get
            Return f4.hspace
        End Get
        Set(ByVal Value As Integer)
            f4.hspace = Value
        End Set
    End Property

    Public Property vspace() As Integer
        Get
            Return f4.vspace
        End Get
        Set(ByVal Value As Integer)
            f4.vspace = Value
        End Set
    End Property
#End Region

#End Region

#Region " IHTMLIFrameElement2 "

#Region " Properties "

    ''' <summary>
    ''' Strings, so pixel counts such as "300" and percentages such as "100%" pass through as
    ''' written.
    ''' </summary>
    Public Property height() As String
        Get
            Return f5.height
        End Get
        Set(ByVal Value As String)
            f5.height = Value
        End Set
    End Property

    Public Property width() As String
        Get
            Return f5.width
        End Get
        Set(ByVal Value As String)
            f5.width = Value
        End Set
    End Property

#End Region

#End Region

End Class
End Namespace
