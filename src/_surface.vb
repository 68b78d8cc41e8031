' Compile surface: placeholders that let the whole program build until each part is written.
' Each block is deleted when its real class lands; the file goes when it is empty.

' ==== placeholder: inspectors (issue 7) ====
Public Class frmInternetExplorer
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer)
    End Sub
End Class
Public Class frmHtmlDocument
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer)
    End Sub
End Class
Public Class frmHtmlWindow
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal w As mshtml.HTMLWindow2)
    End Sub
End Class
Public Class frmHtmlLocation
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal l As mshtml.HTMLLocation)
    End Sub
End Class
' ==== end placeholder: inspectors ====

' ==== placeholder: frmHtmlElement (issue 8) ====
Public Class frmHtmlElement
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal e As mshtml.IHTMLElement)
    End Sub
End Class
' ==== end placeholder: frmHtmlElement ====

' ==== placeholder: frmWebRequest (issue 10) ====
Public Class frmWebRequest
    Inherits Form
    Friend txtURL As New TextBox
    Public Overloads Sub show(ByVal url As String)
    End Sub
End Class
' ==== end placeholder: frmWebRequest ====
