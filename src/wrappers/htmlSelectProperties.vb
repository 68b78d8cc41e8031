Namespace wrappers
''' <summary>
''' Wraps a select list. Each access casts to DispHTMLSelectElement again, so a cast failure appears
''' on the first read.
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
            Return CType(e, mshtml.DispHTMLSelectElement).disabled
        End Get
        Set(ByVal Value As Boolean)
            CType(e, mshtml.DispHTMLSelectElement).disabled = Value
        End Set
    End Property

    ''' <summary>
    ''' The number of options. Setting it lower removes options from the end, and setting it higher
    ''' adds empty ones.
    ''' </summary>
    Public Property length() As Integer
        Get
            Return CType(e, mshtml.DispHTMLSelectElement).length
        End Get
        Set(ByVal Value As Integer)
            CType(e, mshtml.DispHTMLSelectElement).length = Value
        End Set
    End Property

    Public Property multiple() As Boolean
        Get
            Return CType(e, mshtml.DispHTMLSelectElement).multiple
        End Get
        Set(ByVal Value As Boolean)
            CType(e, mshtml.DispHTMLSelectElement).multiple = Value
        End Set
    End Property

    Public Property name() As String
        Get
            Return CType(e, mshtml.DispHTMLSelectElement).name
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLSelectElement).name = Value
        End Set
    End Property

    ''' <summary>
    ''' Zero-based, and -1 means nothing is selected. When multiple is true, it gives the first
    ''' selected option.
    ''' </summary>
    Public Property selectedIndex() As Integer
        Get
            Return CType(e, mshtml.DispHTMLSelectElement).selectedIndex
        End Get
        Set(ByVal Value As Integer)
            CType(e, mshtml.DispHTMLSelectElement).selectedIndex = Value
        End Set
    End Property

    ''' <summary>
    ''' The number of rows shown at once. A value of 1 or less draws a drop-down list.
    ''' </summary>
    Public Property size() As Integer
        Get
            Return CType(e, mshtml.DispHTMLSelectElement).size
        End Get
        Set(ByVal Value As Integer)
            CType(e, mshtml.DispHTMLSelectElement).size = Value
        End Set
    End Property

    ''' <summary>
    ''' Read-only. It is "select-one" or "select-multiple", following multiple.
    ''' </summary>
    Public ReadOnly Property type() As String
        Get
            Return CType(e, mshtml.DispHTMLSelectElement).type
        End Get
    End Property

    ''' <summary>
    ''' The value of the selected option.
    ''' </summary>
    Public Property value() As String
        Get
            Return CType(e, mshtml.DispHTMLSelectElement).value
        End Get
        Set(ByVal Value As String)
            CType(e, mshtml.DispHTMLSelectElement).value = Value
        End Set
    End Property

#End Region

End Class
End Namespace
