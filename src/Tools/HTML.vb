' Selects an element's text in an MSHTML document, scrolls it into view and returns a status
' message describing the result.
Imports System
Imports Microsoft.Win32
Imports mshtml

Namespace Tools
Public Class HTML
    Public Shared Function selectElement(ByVal e As mshtml.IHTMLElement) As String

        Dim rngTxt As mshtml.IHTMLTxtRange
        Try
            ' The range starts as the whole body, and moveToElementText then narrows it to the
            ' element.
            rngTxt = e.document.body.createTextRange()
            If rngTxt IsNot Nothing Then
                rngTxt.moveToElementText(e)
                rngTxt.scrollIntoView(True)
                rngTxt.select()
            End If
            selectElement = "Element " & e.tagName & " selected."
        Catch ex As Exception
            ' A second failure, such as tagName itself throwing, leaves the exception text as the
            ' result.
            Try
                selectElement = "No text range for element " & e.tagName & "."
            Catch exx As Exception
                selectElement = exx.Message
            End Try
        End Try
    End Function

End Class


End Namespace
