Namespace wrappers
''' <summary>
''' Wraps an input element of any type, so the grid lists every property whatever the type.
''' Properties that do not apply, such as checked on a text box, have no visible effect. Each access
''' casts to DispHTMLInputElement again, so a cast failure appears on the first read.
''' </summary>
Public Class HtmlInputProperties
#Region " Constructor "
    Private i As mshtml.HTMLInputElement

    Public Sub New(ByVal value As mshtml.HTMLInputElement)
        i = value
    End Sub
#End Region

#Region " Properties "
    Public Property disabled() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLInputElement).disabled
        End Get
        Set(ByVal Value As Boolean)
            CType(i, mshtml.DispHTMLInputElement).disabled = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).name
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).name = Value
        End Set
    End Property

    Public Property status() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).status
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).status = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only here. MSHTML only lets type be set before the element is placed in a document.
    ''' </summary>
    Public ReadOnly Property type() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).type
        End Get
    End Property

    ''' <summary>
    ''' The value currently in the control. Setting it from code does not fire the page's change
    ''' event.
    ''' </summary>
    Public Property value() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).value
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).value = Value
        End Set
    End Property

    ''' <summary>
    ''' Wraps the DOM readOnly. ReadOnly is a Visual Basic keyword, and the grid shows this property
    ''' as isReadOnly.
    ''' </summary>
    Public Property isReadOnly() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLInputElement).readOnly
        End Get
        Set(ByVal Value As Boolean)
            CType(i, mshtml.DispHTMLInputElement).readOnly = Value
        End Set
    End Property

    Public Property align() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).align
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).align = Value
        End Set
    End Property

    Public Property alt() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).alt
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).alt = Value
        End Set
    End Property

    Public Property border() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).border
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).border = Value
        End Set
    End Property

    ''' <summary>
    ''' checked is the current state. defaultChecked is the state a form reset returns to.
    ''' </summary>
    Public Property checked() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLInputElement).checked
        End Get
        Set(ByVal Value As Boolean)
            CType(i, mshtml.DispHTMLInputElement).checked = Value
        End Set
    End Property

    ''' <summary>
    ''' complete and readyState report loading of the picture drawn by an image-type input.
    ''' </summary>
    Public ReadOnly Property complete() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLInputElement).complete
        End Get
    End Property

    Public Property defaultChecked() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLInputElement).defaultChecked
        End Get
        Set(ByVal Value As Boolean)
            CType(i, mshtml.DispHTMLInputElement).defaultChecked = Value
        End Set
    End Property

    Public Property dynsrc() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).dynsrc
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).dynsrc = Value
        End Set
    End Property

    ''' <summary>
    ''' height, width, hspace, vspace, src, lowsrc, dynsrc, vrml, start and useMap only matter for
    ''' inputs that draw an image, such as type "image".
    ''' </summary>
    Public Property height() As Integer
        Get
            Return CType(i, mshtml.DispHTMLInputElement).height
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLInputElement).height = Value
        End Set
    End Property

    Public Property hspace() As Integer
        Get
            Return CType(i, mshtml.DispHTMLInputElement).hspace
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLInputElement).hspace = Value
        End Set
    End Property

    ''' <summary>
    ''' Only changes how a check box is drawn. checked keeps its own value.
    ''' </summary>
    Public Property indeterminate() As Boolean
        Get
            Return CType(i, mshtml.DispHTMLInputElement).indeterminate
        End Get
        Set(ByVal Value As Boolean)
            CType(i, mshtml.DispHTMLInputElement).indeterminate = Value
        End Set
    End Property

    Public Property lowsrc() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).lowsrc
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).lowsrc = Value
        End Set
    End Property

    ''' <summary>
    ''' Limits how many characters the user can type. Text that is already longer is not cut.
    ''' </summary>
    Public Property maxLength() As Integer
        Get
            Return CType(i, mshtml.DispHTMLInputElement).maxLength
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLInputElement).maxLength = Value
        End Set
    End Property

    Public ReadOnly Property readyState() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).readyState
        End Get
    End Property

    ''' <summary>
    ''' For text inputs, size is the visible width in characters. It does not limit the length;
    ''' maxLength does that.
    ''' </summary>
    Public Property size() As Integer
        Get
            Return CType(i, mshtml.DispHTMLInputElement).size
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLInputElement).size = Value
        End Set
    End Property

    Public Property src() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).src
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).src = Value
        End Set
    End Property

    Public Property start() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).Start
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).Start = Value
        End Set
    End Property

    Public Property vrml() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).vrml
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).vrml = Value
        End Set
    End Property

    Public Property vspace() As Integer
        Get
            Return CType(i, mshtml.DispHTMLInputElement).vspace
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLInputElement).vspace = Value
        End Set
    End Property

    Public Property width() As Integer
        Get
            Return CType(i, mshtml.DispHTMLInputElement).width
        End Get
        Set(ByVal Value As Integer)
            CType(i, mshtml.DispHTMLInputElement).width = Value
        End Set
    End Property

    ''' <summary>
    ''' Lists the content types a file input offers, for example "image/gif,image/jpeg".
    ''' </summary>
    Public Property accept() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).accept
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).accept = Value
        End Set
    End Property

    Public Property useMap() As String
        Get
            Return CType(i, mshtml.DispHTMLInputElement).useMap
        End Get
        Set(ByVal Value As String)
            CType(i, mshtml.DispHTMLInputElement).useMap = Value
        End Set
    End Property

#End Region

End Class
End Namespace
