' Exposes one style sheet as .NET properties, reading or writing the live sheet on every access
' through the field set by the constructor.
Namespace wrappers
Public Class HtmlStylesheetProperties
#Region " Constructor "
    Private e As mshtml.IHTMLStyleSheet

    Public Sub New(ByVal value As mshtml.IHTMLStyleSheet)
        e = value
    End Sub
#End Region

#Region " Properties "

    ''' <summary>
    ''' ReadOnly is a Visual Basic keyword, so the sheet's readOnly flag appears here under the name
    ''' isReadOnly.
    ''' </summary>
    Public ReadOnly Property isReadOnly() As Boolean
        Get
            Return e.readOnly
        End Get
    End Property

    ''' <summary>
    ''' Setting disabled switches the whole sheet off or on. The page's rules from this sheet stop
    ''' or resume applying at once.
    ''' </summary>
    Public Property disabled() As Boolean
        Get
            Return e.disabled
        End Get
        Set(ByVal Value As Boolean)
            e.disabled = Value
        End Set
    End Property

    Public Property href() As String
        Get
            Return e.href
        End Get
        Set(ByVal Value As String)
            e.href = Value
        End Set
    End Property

    ''' <summary>
    ''' id and type are exposed read-only here, so a property browser shows them without letting
    ''' them be edited.
    ''' </summary>
    Public ReadOnly Property id() As String
        Get
            Return e.id
        End Get
    End Property

    Public Property media() As String
        Get
            Return e.media
        End Get
        Set(ByVal Value As String)
            e.media = Value
        End Set
    End Property

    Public Property title() As String
        Get
            Return e.title
        End Get
        Set(ByVal Value As String)
            e.title = Value
        End Set
    End Property

    Public ReadOnly Property type() As String
        Get
            Return e.type
        End Get
    End Property

#End Region

End Class
End Namespace
