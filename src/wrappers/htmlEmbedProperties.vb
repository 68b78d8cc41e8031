' Exposes an embed element as .NET properties, reading or writing the live element on every access
' through the one interface field set by the constructor.
Namespace wrappers
Public Class htmlEmbedProperties
#Region " Constructor "
    Private e As mshtml.IHTMLEmbedElement

    Public Sub New(ByVal value As mshtml.IHTMLEmbedElement)
        e = value
    End Sub
#End Region

#Region " Properties "
    ''' <summary>
    ''' height and width are Object because the interface uses variants. Whatever the caller
    ''' assigns, a number or a string such as "50%", is passed on unconverted.
    ''' </summary>
    Public Property height() As Object
        Get
            Return e.height
        End Get
        Set(ByVal Value As Object)
            e.height = Value
        End Set
    End Property

    Public Property width() As Object
        Get
            Return e.width
        End Get
        Set(ByVal Value As Object)
            e.width = Value
        End Set
    End Property

    Public Property hidden() As String
        Get
            Return e.hidden
        End Get
        Set(ByVal Value As String)
            e.hidden = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return e.name
        End Get
        Set(ByVal Value As String)
            e.name = Value
        End Set
    End Property

    ''' <summary>
    ''' palette and pluginspage are read-only here, so neither can be changed through this wrapper.
    ''' </summary>
    Public ReadOnly Property palette() As String
        Get
            Return e.palette
        End Get
    End Property

    Public ReadOnly Property pluginspage() As String
        Get
            Return e.pluginspage
        End Get
    End Property

    ''' <summary>
    ''' Assigning src writes the embedded content's source attribute. The value is handed over as
    ''' given, with no check on the address.
    ''' </summary>
    Public Property src() As String
        Get
            Return e.src
        End Get
        Set(ByVal Value As String)
            e.src = Value
        End Set
    End Property

    Public Property units() As String
        Get
            Return e.units
        End Get
        Set(ByVal Value As String)
            e.units = Value
        End Set
    End Property

#End Region

End Class
End Namespace
