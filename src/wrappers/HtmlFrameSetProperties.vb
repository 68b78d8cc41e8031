' Exposes a frameset's attributes as .NET properties. Each one reads or writes the live object
' through the single field set by the constructor.
Namespace wrappers
''' <summary>
''' Wraps a frameset.
''' </summary>
Public Class HtmlFrameSetProperties
#Region " Constructor "
    ''' <summary>
    ''' Stored exactly as given. No interface cast is made, so the constructor itself cannot fail on
    ''' type.
    ''' </summary>
    Private f As mshtml.HTMLFrameSetSite

    Public Sub New(ByVal value As mshtml.HTMLFrameSetSite)
        f = value
    End Sub
#End Region

#Region " Properties "

    Public Property border() As String
        Get
            Return f.border
        End Get
        Set(ByVal Value As String)
            f.border = Value
        End Set
    End Property

    Public Property borderColor() As String
        Get
            Return f.borderColor
        End Get
        Set(ByVal Value As String)
            f.borderColor = Value
        End Set
    End Property

    ''' <summary>
    ''' cols and rows hold the frameset's comma-separated size lists, passed through unparsed. For
    ''' example, cols "100,*" gives the first column 100 pixels and the second column whatever width
    ''' remains.
    ''' </summary>
    Public Property cols() As String
        Get
            Return f.cols
        End Get
        Set(ByVal Value As String)
            f.cols = Value
        End Set
    End Property

    Public Property frameBorder() As String
        Get
            Return f.frameBorder
        End Get
        Set(ByVal Value As String)
            f.frameBorder = Value
        End Set
    End Property

    Public Property frameSpacing() As String
        Get
            Return f.frameSpacing
        End Get
        Set(ByVal Value As String)
            f.frameSpacing = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return f.name
        End Get
        Set(ByVal Value As String)
            f.name = Value
        End Set
    End Property

    Public Property rows() As String
        Get
            Return f.rows
        End Get
        Set(ByVal Value As String)
            f.rows = Value
        End Set
    End Property

#End Region

End Class
End Namespace
