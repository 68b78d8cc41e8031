' Presents one frame element as .NET properties that read or write the live element on every
' access. The constructor takes the object once and keeps it under five interface views. Each
' region below uses only the view whose interface declares its members. documentURL goes further
' than the frame itself, reaching into the document the frame has loaded.
Namespace wrappers
Public Class HtmlFrameProperties
#Region " Constructor "
    Private f1 As mshtml.IHTMLFrameBase
    Private f2 As mshtml.IHTMLFrameBase2
    Private f3 As mshtml.IHTMLFrameBase3
    Private f4 As mshtml.IHTMLFrameElement
    Private f5 As mshtml.IHTMLFrameElement2

    ''' <summary>
    ''' All five fields refer to the same object. The explicit CType calls and the implicit
    ''' conversions both cast at run time. An object missing any of the five interfaces therefore
    ''' stops construction with InvalidCastException before any property can be read.
    ''' </summary>
    Public Sub New(ByVal e As mshtml.HTMLFrameElement)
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
    ''' Setting src rewrites the source attribute, which makes the frame load the new address.
    ''' Reading src returns the attribute, which can differ from documentURL once the frame has
    ''' navigated by itself.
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
    ''' Goes from the frame to its content window, then to that window's document, and returns the
    ''' document's address. Nothing is caught along the way. Any failure on that path, such as a
    ''' frame with no loaded window or refused access to its document, reaches the caller as an
    ''' exception.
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

#Region " IHTMLFrameElement "

#Region " Properties "

    Public Property borderColor() As String
        Get
            Return f4.borderColor
        End Get
        Set(ByVal Value As String)
            f4.borderColor = Value
        End Set
    End Property

#End Region

#End Region

#Region " IHTMLFrameElement2 "

#Region " Properties "

    ''' <summary>
    ''' height and width are strings, so both pixel counts such as "100" and percentages such as
    ''' "50%" pass through unchanged.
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
