' Exposes a select list as .NET properties. Each member reads or writes the live element through
' the field set by the constructor, so every change appears on the page at once.
Namespace wrappers
''' <summary>
''' Wraps a select list.
''' </summary>
Public Class HtmlSelectProperties
#Region " Constructor "
    Private e As mshtml.HTMLSelectElement

    Public Sub New(ByVal value As mshtml.HTMLSelectElement)
        e = value
    End Sub
#End Region

#Region " Properties "
    Public Property disabled() As Boolean
        Get
            Return e.disabled
        End Get
        Set(ByVal Value As Boolean)
            e.disabled = Value
        End Set
    End Property

    ''' <summary>
    ''' In the DOM, length is the number of options. Assigning a smaller number drops options from
    ''' the end of the list.
    ''' </summary>
    Public Property length() As Integer
        Get
            Return e.length
        End Get
        Set(ByVal Value As Integer)
            e.length = Value
        End Set
    End Property

    Public Property multiple() As Boolean
        Get
            Return e.multiple
        End Get
        Set(ByVal Value As Boolean)
            e.multiple = Value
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
    ''' selectedIndex counts from 0 and reads -1 when no option is chosen. With multiple set, it
    ''' gives only the first chosen option.
    ''' </summary>
    Public Property selectedIndex() As Integer
        Get
            Return e.selectedIndex
        End Get
        Set(ByVal Value As Integer)
            e.selectedIndex = Value
        End Set
    End Property

    Public Property size() As Integer
        Get
            Return e.size
        End Get
        Set(ByVal Value As Integer)
            e.size = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only: the DOM reports "select-one" or "select-multiple" here, depending on multiple.
    ''' </summary>
    Public ReadOnly Property type() As String
        Get
            Return e.type
        End Get
    End Property

    ''' <summary>
    ''' Inside the setter, the parameter Value hides this property because Visual Basic ignores
    ''' case, so it always holds the incoming value.
    ''' </summary>
    Public Property value() As String
        Get
            Return e.value
        End Get
        Set(ByVal Value As String)
            e.value = Value
        End Set
    End Property

#End Region

End Class
End Namespace
