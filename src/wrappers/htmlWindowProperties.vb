' Exposes a few properties of an MSHTML window as .NET properties, each getter and setter passing
' straight through to the wrapped HTMLWindow2 with nothing cached. The read-only ones, closed,
' length, screenLeft and screenTop, have no setter, so a property grid shows them greyed out,
' while defaultStatus, name and status can be written.
Imports System.ComponentModel
Imports mshtml

Namespace wrappers
Public Class htmlWindowProperties
    Private w As mshtml.HTMLWindow2

    ''' <summary>
    ''' value must not be Nothing; it is stored without a check, and the first property access would
    ''' then throw NullReferenceException.
    ''' </summary>
    Public Sub New(ByVal value As mshtml.HTMLWindow2)
        w = value
    End Sub

    Public ReadOnly Property closed() As Boolean ' Read-only. 
        Get
            Return w.closed
        End Get
    End Property
    Public Property [defaultStatus]() As String
        Get
            Return w.defaultStatus
        End Get
        Set(ByVal Value As String)
            w.defaultStatus = Value
        End Set
    End Property
    Public ReadOnly Property length() As Integer ' Read-only. 
        Get
            Return w.length
        End Get
    End Property
    Public Property name() As String
        Get
            Return w.name
        End Get
        Set(ByVal Value As String)
            w.name = Value
        End Set
    End Property
    Public ReadOnly Property screenLeft() As Integer ' Read-only. 
        Get
            Return w.screenLeft
        End Get
    End Property
    Public ReadOnly Property screenTop() As Integer ' Read-only. 
        Get
            Return w.screenTop
        End Get
    End Property
    Public Property status() As String
        Get
            Return w.status
        End Get
        Set(ByVal Value As String)
            w.status = Value
        End Set
    End Property
End Class
End Namespace
