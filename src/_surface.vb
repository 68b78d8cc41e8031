' Compile surface: placeholders that let the whole program build until each part is written.
' Each block is deleted when its real class lands; the file goes when it is empty.

' ==== placeholder: frmHtmlElement (issue 8) ====
Public Class frmHtmlElement
    Inherits Form
    Public Overloads Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal e As mshtml.IHTMLElement)
    End Sub
End Class
' ==== end placeholder: frmHtmlElement ====

