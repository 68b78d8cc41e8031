' Exposes a script element as .NET properties. Each one reads or writes the live element through
' one of two interface views set by the constructor. The first region uses the base script
' interface and the second adds the charset member.
Namespace wrappers
Public Class HtmlScriptProperties
#Region " Constructor "
    Private e As mshtml.IHTMLScriptElement
    Private e2 As mshtml.IHTMLScriptElement2

    ''' <summary>
    ''' Both fields refer to the same object, each converted to its own interface. A failed
    ''' conversion raises InvalidCastException here, during construction.
    ''' </summary>
    Public Sub New(ByVal value As mshtml.HTMLScriptElement)
        e = value
        e2 = value
    End Sub
#End Region

#Region " IHTMLScriptElement "

#Region " Properties "

    ''' <summary>
    ''' Event is a reserved word in Visual Basic, so a property of that name would need brackets.
    ''' This property maps to the element's event value.
    ''' </summary>
    Public Property eventProperty() As String
        Get
            Return e.event
        End Get
        Set(ByVal Value As String)
            e.event = Value
        End Set
    End Property

    ''' <summary>
    ''' When true, the browser may delay running the script until the page has been parsed,
    ''' following the HTML defer attribute.
    ''' </summary>
    Public Property defer() As Boolean
        Get
            Return e.defer
        End Get
        Set(ByVal Value As Boolean)
            e.defer = Value
        End Set
    End Property

    Public Property htmlFor() As String
        Get
            Return e.htmlFor
        End Get
        Set(ByVal Value As String)
            e.htmlFor = Value
        End Set
    End Property

    Public ReadOnly Property readyState() As String
        Get
            Return e.readyState
        End Get
    End Property

    ''' <summary>
    ''' Writes the source address attribute. Changing it does not remove any script the page has
    ''' already run.
    ''' </summary>
    Public Property src() As String
        Get
            Return e.src
        End Get
        Set(ByVal Value As String)
            e.src = Value
        End Set
    End Property

    Public Property type() As String
        Get
            Return e.type
        End Get
        Set(ByVal Value As String)
            e.type = Value
        End Set
    End Property

#End Region

#End Region

#Region " IHTMLScriptElement2 "

#Region " Properties "

    Public Property charset() As String
        Get
            Return e2.charset
        End Get
        Set(ByVal Value As String)
            e2.charset = Value
        End Set
    End Property

#End Region

#End Region

End Class
End Namespace
