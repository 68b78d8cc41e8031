' Stand-in for the MSHTML interop (mshtml): FRAME and IFRAME elements (coclasses HTMLFrameBase,
' HTMLFrameElement, HTMLIFrame).

Namespace mshtml

    ''' <summary>
    ''' A FRAME or IFRAME element. ContentDocument is the stand-in's own: the browser sets it when it
    ''' has loaded the frame's page.
    ''' </summary>
    Public Class HTMLFrameBaseClass

        Private mContentDocument As HTMLDocumentClass

        Public Property ContentDocument() As HTMLDocumentClass
            Get
                Return mContentDocument
            End Get
            Set(ByVal value As HTMLDocumentClass)
                mContentDocument = value
            End Set
        End Property
    End Class

    Public Class HTMLFrameElementClass
        Inherits HTMLFrameBaseClass
    End Class

    Public Class HTMLIFrameClass
        Inherits HTMLFrameBaseClass
    End Class

End Namespace
