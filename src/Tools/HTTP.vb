Imports System
Imports Microsoft.Win32

Namespace Tools
Public Class HTTP
    Public Shared Function getAbsoluteUrl(ByVal baseUrl As String, ByVal relativeUrl As String) As String
        Try
            Dim baseUri As New Uri(baseUrl)
            Dim absoluteUri As New Uri(baseUri, relativeUrl)
            getAbsoluteUrl = absoluteUri.AbsoluteUri
        Catch ex As Exception
            ' Any failure, such as a base that is not an absolute URI, shows a modal message and
            ' yields Nothing instead of throwing, so callers of every overload must handle
            ' Nothing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to get url")
            getAbsoluteUrl = Nothing
        End Try
    End Function

    Public Shared Function getAbsoluteUrl(ByVal doc As mshtml.HTMLDocument, ByVal relativeUrl As String) As String
        getAbsoluteUrl = getAbsoluteUrl(doc.url, relativeUrl)
    End Function

    Public Shared Function getAbsoluteUrl(ByVal e As mshtml.IHTMLElement, ByVal relativeUrl As String) As String
        ' Goes through the element's owning document, so links resolve against the url of the page
        ' holding the element.
        Dim doc As mshtml.HTMLDocument = e.document
        getAbsoluteUrl = getAbsoluteUrl(doc, relativeUrl)
    End Function

    ''' <summary>
    ''' Drops the parameters after ';': "text/html; charset=utf-8" becomes "text/html". Spaces are
    ''' not trimmed.
    ''' </summary>
    Public Shared Function getContentTypeExtension(ByVal contentType As String) As String
        Dim pos As Integer = contentType.IndexOf(";")
        Dim mimeType As String
        If pos = -1 Then
            mimeType = contentType
        Else
            mimeType = contentType.Substring(0, pos)
        End If
        getContentTypeExtension = getMimeTypeExtension(mimeType)
    End Function

    ''' <summary>
    ''' Returns Nothing when the content-type key or its Extension value is absent.
    ''' </summary>
    Public Shared Function getMimeTypeExtension(ByVal mimeType As String) As String
        Dim regkey As RegistryKey
        ' Opened read-only; an unknown type has no key and yields Nothing rather than an
        ' exception.
        regkey = Registry.ClassesRoot.OpenSubKey("MIME\Database\Content Type\" & mimeType, False)
        If regkey Is Nothing Then
            Return Nothing
        Else
            getMimeTypeExtension = CType(regkey.GetValue("Extension", Nothing), String)
            ' Closed only on the branch that opened a key.
            regkey.Close()
        End If
    End Function

End Class


End Namespace
