Namespace wrappers
''' <summary>
''' Wraps one option of a select list. Each access casts to DispHTMLOptionElement again, so a cast
''' failure appears on the first read.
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
    ''' selected is the current state, and defaultSelected is the state a form reset restores. In a
    ''' single-choice list, selecting this option clears the other options.
    ''' </summary>
    Public Property defaultSelected() As Boolean
        Get
            Return CType(e, mshtml.DispHTMLOptionElement).defaultSelected
        End Get
        Set(ByVal Value As Boolean)
            CType(e, mshtml.DispHTMLOptionElement).defaultSelected = Value
        End Set
    End Property

    Public Property selected() As Boolean
        Get
            Return CType(e, mshtml.DispHTMLOptionElement).selected
        End Get
        Set(ByVal Value As Boolean)
            CType(e, mshtml.DispHTMLOptionElement).selected = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero-based position of the option within its select's options.
    ''' </summary>
    Public Property index() As Integer
        Get
            Return CType(e, mshtml.DispHTMLOptionElement).index
        End Get
        Set(ByVal Value As Integer)
            CType(e, mshtml.DispHTMLOptionElement).index = Value
        End Set
    End Property

    ''' <summary>
    ''' text is the caption shown in the list. value is what a submit sends, and when value is empty
    ''' the text is sent instead.
    ''' </summary>
    Public Property text() As String
        Get
            Return CType(e, mshtml.DispHTMLOptionElement).text
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLOptionElement).text = Value
        End Set
    End Property

    Public Property value() As String
        Get
            Return CType(e, mshtml.DispHTMLOptionElement).value
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLOptionElement).value = Value
        End Set
    End Property

    Public Property label() As String
        Get
            Return CType(e, mshtml.DispHTMLOptionElement).label
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLOptionElement).label = Value
        End Set
    End Property
#End Region 

End Class
End Namespace
