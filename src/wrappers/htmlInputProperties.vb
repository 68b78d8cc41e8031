' Exposes one input element as .NET properties, reading or writing the live element on every
' access. All members go through the single HTMLInputElement field set by the constructor, so no
' interface cast can fail later. The properties are declared one after another with no grouping
' categories, so a property browser lists them all in its default category.
Namespace wrappers
''' <summary>
''' Wraps an input element of any type, so the grid lists every property whatever the type.
''' Properties that do not apply, such as checked on a text box, have no visible effect.
''' </summary>
Public Class HtmlInputProperties
#Region " Constructor "
    ''' <summary>
    ''' The only state. Every getter and setter below delegates to it directly.
    ''' </summary>
    Private i As mshtml.HTMLInputElement

    Public Sub New(ByVal value As mshtml.HTMLInputElement)
        i = value
    End Sub
#End Region

#Region " Properties "
    Public Property disabled() As Boolean
        Get
            Return i.disabled
        End Get
        Set(ByVal Value As Boolean)
            i.disabled = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return i.name
        End Get
        Set(ByVal Value As String)
            i.name = Value
        End Set
    End Property

    Public Property status() As String
        Get
            Return i.status
        End Get
        Set(ByVal Value As String)
            i.status = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only here: the input's type string, such as "text" or "checkbox", as the element
    ''' reports it.
    ''' </summary>
    Public ReadOnly Property type() As String
        Get
            Return i.type
        End Get
    End Property

    ''' <summary>
    ''' Inside the setter, the parameter named Value hides the property called value, because Visual
    ''' Basic ignores case. The bare Value there is always the incoming text, and i.value is the
    ''' element's member.
    ''' </summary>
    Public Property value() As String
        Get
            Return i.value
        End Get
        Set(ByVal Value As String)
            i.value = Value
        End Set
    End Property

    ''' <summary>
    ''' ReadOnly is a Visual Basic keyword, so the element's readOnly flag is exposed under the name
    ''' isReadOnly. Unlike the style sheet wrapper, this one has a setter.
    ''' </summary>
    Public Property isReadOnly() As Boolean
        Get
            Return i.readOnly
        End Get
        Set(ByVal Value As Boolean)
            i.readOnly = Value
        End Set
    End Property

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
    ''' checked is the current state. defaultChecked below is the starting state that a form reset
    ''' returns to. Changing one leaves the other as it was.
    ''' </summary>
    Public Property checked() As Boolean
        Get
            Return i.checked
        End Get
        Set(ByVal Value As Boolean)
            i.checked = Value
        End Set
    End Property

    Public ReadOnly Property complete() As Boolean
        Get
            Return i.complete
        End Get
    End Property

    Public Property defaultChecked() As Boolean
        Get
            Return i.defaultChecked
        End Get
        Set(ByVal Value As Boolean)
            i.defaultChecked = Value
        End Set
    End Property

    Public Property dynsrc() As String
        Get
            Return i.dynsrc
        End Get
        Set(ByVal Value As String)
            i.dynsrc = Value
        End Set
    End Property

    Public Property height() As Integer
        Get
            Return i.height
        End Get
        Set(ByVal Value As Integer)
            i.height = Value
        End Set
    End Property

    Public Property hspace() As Integer
        Get
            Return i.hspace
        End Get
        Set(ByVal Value As Integer)
            i.hspace = Value
        End Set
    End Property

    ''' <summary>
    ''' indeterminate shows a check box as neither checked nor unchecked. It is separate from
    ''' checked, which keeps its own value.
    ''' </summary>
    Public Property indeterminate() As Boolean
        Get
            Return i.indeterminate
        End Get
        Set(ByVal Value As Boolean)
            i.indeterminate = Value
        End Set
    End Property

    Public Property lowsrc() As String
        Get
            Return i.lowsrc
        End Get
        Set(ByVal Value As String)
            i.lowsrc = Value
        End Set
    End Property

    ''' <summary>
    ''' maxLength limits how many characters a user can type, and size sets the visible width in
    ''' characters. Both are whole numbers passed through unchecked.
    ''' </summary>
    Public Property maxLength() As Integer
        Get
            Return i.maxLength
        End Get
        Set(ByVal Value As Integer)
            i.maxLength = Value
        End Set
    End Property

    Public ReadOnly Property readyState() As String
        Get
            Return i.readyState
        End Get
    End Property

    Public Property size() As Integer
        Get
            Return i.size
        End Get
        Set(ByVal Value As Integer)
            i.size = Value
        End Set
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
    ''' Maps to the interop member Start. Visual Basic ignores case, so either spelling reaches the
    ''' same member.
    ''' </summary>
    Public Property start() As String
        Get
            Return i.Start
        End Get
        Set(ByVal Value As String)
            i.Start = Value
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

    Public Property vspace() As Integer
        Get
            Return i.vspace
        End Get
        Set(ByVal Value As Integer)
            i.vspace = Value
        End Set
    End Property

    Public Property width() As Integer
        Get
            Return i.width
        End Get
        Set(ByVal Value As Integer)
            i.width = Value
        End Set
    End Property

    Public Property accept() As String
        Get
            Return i.accept
        End Get
        Set(ByVal Value As String)
            i.accept = Value
        End Set
    End Property

    Public Property useMap() As String
        Get
            Return i.useMap
        End Get
        Set(ByVal Value As String)
            i.useMap = Value
        End Set
    End Property

#End Region

End Class
End Namespace
