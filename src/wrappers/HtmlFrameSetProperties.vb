Namespace wrappers
''' <summary>
''' Wraps a frameset. Each access casts to DispHTMLFrameSetSite, so a cast failure appears on the
''' first read, not at construction.
''' </summary>
Public Class HtmlFrameSetProperties
#Region " Constructor "
    Private f As mshtml.HTMLFrameSetSite

    Public Sub New(ByVal value As mshtml.HTMLFrameSetSite)
        f = value
    End Sub
#End Region

#Region " Properties "

    Public Property border() As String
        Get
            Return CType(f, mshtml.DispHTMLFrameSetSite).border
        End Get
        Set(ByVal Value As String)
            CType(f, mshtml.DispHTMLFrameSetSite).border = Value
        End Set
    End Property

    Public Property borderColor() As String
        Get
            Return CType(f, mshtml.DispHTMLFrameSetSite).borderColor
        End Get
        Set(ByVal Value As String)
            CType(f, mshtml.DispHTMLFrameSetSite).borderColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Comma-separated sizes, one per column of frames. For example, "25%,*" gives the first frame
    ''' a quarter of the width and the second frame the rest.
    ''' </summary>
    Public Property cols() As String
        Get
            Return CType(f, mshtml.DispHTMLFrameSetSite).cols
        End Get
        Set(ByVal Value As String)
            CType(f, mshtml.DispHTMLFrameSetSite).cols = Value
        End Set
    End Property

    Public Property frameBorder() As String
        Get
            Return CType(f, mshtml.DispHTMLFrameSetSite).frameBorder
        End Get
        Set(ByVal Value As String)
            CType(f, mshtml.DispHTMLFrameSetSite).frameBorder = Value
        End Set
    End Property

    Public Property frameSpacing() As String
        Get
            Return CType(f, mshtml.DispHTMLFrameSetSite).frameSpacing
        End Get
        Set(ByVal Value As String)
            CType(f, mshtml.DispHTMLFrameSetSite).frameSpacing = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return CType(f, mshtml.DispHTMLFrameSetSite).name
        End Get
        Set(ByVal Value As String)
            CType(f, mshtml.DispHTMLFrameSetSite).name = Value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same format as cols, applied to heights. For example, "100,*" makes the top frame
    ''' 100 pixels high and gives the remaining height to the next frame.
    ''' </summary>
    Public Property rows() As String
        Get
            Return CType(f, mshtml.DispHTMLFrameSetSite).rows
        End Get
        Set(ByVal Value As String)
            CType(f, mshtml.DispHTMLFrameSetSite).rows = Value
        End Set
    End Property

#End Region

End Class
End Namespace
