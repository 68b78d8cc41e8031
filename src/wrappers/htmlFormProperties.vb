' Exposes a form element as .NET properties. Each getter and setter goes straight to the live form
' held in the single field filled by the constructor, with no copy kept in between.
Namespace wrappers
''' <summary>
''' Wraps a form element.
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
    ''' action is the address the form submits to and method is the verb used. Both are plain
    ''' strings written directly to the form's attributes.
    ''' </summary>
    Public Property action() As String
        Get
            Return e.action
        End Get
        Set(ByVal Value As String)
            e.action = Value
        End Set
    End Property

    Public Property dir() As String
        Get
            Return e.dir
        End Get
        Set(ByVal Value As String)
            e.dir = Value
        End Set
    End Property

    ''' <summary>
    ''' encoding is the content type used when the form submits, for example "multipart/form-data"
    ''' for file uploads.
    ''' </summary>
    Public Property encoding() As String
        Get
            Return e.encoding
        End Get
        Set(ByVal Value As String)
            e.encoding = Value
        End Set
    End Property

    ''' <summary>
    ''' In the DOM, length counts the controls inside the form. The value is read live, so it
    ''' follows controls being added or removed.
    ''' </summary>
    Public Property length() As Integer
        Get
            Return e.length
        End Get
        Set(ByVal Value As Integer)
            e.length = Value
        End Set
    End Property

    Public Property method() As String
        Get
            Return e.method
        End Get
        Set(ByVal Value As String)
            e.method = Value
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

    Public Property target() As String
        Get
            Return e.target
        End Get
        Set(ByVal Value As String)
            e.target = Value
        End Set
    End Property

    ''' <summary>
    ''' acceptCharset is a string list of character encodings the server accepts, stored on the form
    ''' as given.
    ''' </summary>
    Public Property acceptCharset() As String
        Get
            Return e.acceptCharset
        End Get
        Set(ByVal Value As String)
            e.acceptCharset = Value
        End Set
    End Property
#End Region

End Class
End Namespace
