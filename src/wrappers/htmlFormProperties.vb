Namespace wrappers
''' <summary>
''' Wraps a form element. Every access casts the stored object to DispHTMLFormElement again instead
''' of keeping a second reference. An object without that interface therefore fails with
''' InvalidCastException on its first property access, not in the constructor.
''' </summary>
Public Class htmlFormProperties
#Region " Constructor "
    Private e As mshtml.HTMLFormElement

    Public Sub New(ByVal form As mshtml.HTMLFormElement)
        e = form
    End Sub
#End Region

#Region " Properties "
    ''' <summary>
    ''' Setting action, method or target changes where and how the next submit goes. Nothing is
    ''' submitted here.
    ''' </summary>
    Public Property action() As String
        Get
            Return CType(e, mshtml.DispHTMLFormElement).action
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLFormElement).action = Value
        End Set
    End Property

    Public Overloads Property dir() As String
        Get
            Return CType(e, mshtml.DispHTMLFormElement).dir
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLFormElement).dir = Value
        End Set
    End Property

    ''' <summary>
    ''' encoding is the enctype sent with a submit, for example "multipart/form-data" for file
    ''' uploads.
    ''' </summary>
    Public Property encoding() As String
        Get
            Return CType(e, mshtml.DispHTMLFormElement).encoding
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLFormElement).encoding = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the number of controls in the form.
    ''' </summary>
    Public Property length() As Integer
        Get
            Return CType(e, mshtml.DispHTMLFormElement).length
        End Get
        Set(ByVal Value As Integer)
            CType(e, mshtml.DispHTMLFormElement).length = Value
        End Set
    End Property

    Public Property method() As String
        Get
            Return CType(e, mshtml.DispHTMLFormElement).method
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLFormElement).method = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return CType(e, mshtml.DispHTMLFormElement).name
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLFormElement).name = Value
        End Set
    End Property

    Public Property target() As String
        Get
            Return CType(e, mshtml.DispHTMLFormElement).target
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLFormElement).target = Value
        End Set
    End Property

    Public Property acceptCharset() As String
        Get
            Return CType(e, mshtml.DispHTMLFormElement).acceptCharset
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLFormElement).acceptCharset = Value
        End Set
    End Property
#End Region

End Class
End Namespace
