' Exposes one option of a select list as .NET properties. Each reads or writes the live option
' through the field set by the constructor.
Namespace wrappers
''' <summary>
''' Wraps one option of a select list.
''' </summary>
Public Class HtmlOptionProperties
#Region " Constructor "
    Private e As mshtml.HTMLOptionElement

    Public Sub New(ByVal value As mshtml.HTMLOptionElement)
        e = value
    End Sub
#End Region

#Region " Properties "
    ''' <summary>
    ''' defaultSelected is the option's starting choice, which a form reset restores. selected below
    ''' is the current choice. Each is written independently.
    ''' </summary>
    Public Property defaultSelected() As Boolean
        Get
            Return e.defaultSelected
        End Get
        Set(ByVal Value As Boolean)
            e.defaultSelected = Value
        End Set
    End Property

    Public Property selected() As Boolean
        Get
            Return e.selected
        End Get
        Set(ByVal Value As Boolean)
            e.selected = Value
        End Set
    End Property

    ''' <summary>
    ''' index is the option's position in its list, counting from 0. The first option reads 0.
    ''' </summary>
    Public Property index() As Integer
        Get
            Return e.index
        End Get
        Set(ByVal Value As Integer)
            e.index = Value
        End Set
    End Property

    Public Property text() As String
        Get
            Return e.text
        End Get
        Set(ByVal Value As String)
            e.text = Value
        End Set
    End Property

    ''' <summary>
    ''' The parameter named Value hides this property inside the setter, since Visual Basic ignores
    ''' case. There, Value is the new text and e.value is the option's member.
    ''' </summary>
    Public Property value() As String
        Get
            Return e.value
        End Get
        Set(ByVal Value As String)
            e.value = Value
        End Set
    End Property

    Public Property label() As String
        Get
            Return e.label
        End Get
        Set(ByVal Value As String)
            e.label = Value
        End Set
    End Property
#End Region 

End Class
End Namespace
