' Presents selected facts about a received HTTP response as read-only properties, each tagged with
' a Description so a property grid can label it. The wrapper only stores the response reference it
' is given. It reads the underlying property again on every access, so values always come from
' that response object rather than from a copy taken at construction. Two properties reshape their
' values into text: the protocol version and the numeric status code.
Imports System.ComponentModel
Imports System.Net
Namespace wrappers
	Public Class HttpWebResponseProperties
		''' <summary>
		''' No null check is made here, so a Nothing response is accepted and fails with a
		''' NullReferenceException on the first property read.
		''' </summary>
		Private response As HttpWebResponse
		Public Sub New(ByVal value As HttpWebResponse)
			response = value
		End Sub

		<Description("Gets the character set of the response.")> _
		Public ReadOnly Property CharacterSet() As String
			Get
				Return response.CharacterSet
			End Get
		End Property

		<Description("Gets the method used to encode the body of the response.")> _
		Public ReadOnly Property ContentEncoding() As String
			Get
				Return response.ContentEncoding
			End Get
		End Property

		<Description("Gets the length of the content returned by the request.")> _
		Public ReadOnly Property ContentLength() As Long
			Get
				Return response.ContentLength
			End Get
		End Property

		<Description("Gets the content type of the response.")> _
		Public ReadOnly Property ContentType() As String
			Get
				Return response.ContentType
			End Get
		End Property

		<Description("Gets the last date and time that the contents of the response were modified.")> _
		Public ReadOnly Property LastModified() As Date
			Get
				Return response.LastModified
			End Get
		End Property

		<Description("Gets the method used to return the response.")> _
		Public ReadOnly Property Method() As String
			Get
				Return response.Method
			End Get
		End Property

		<Description("Gets the version of the HTTP protocol used in the response.")> _
		Public ReadOnly Property ProtocolVersion() As String
			Get
				' Version converts to its dotted text form, so an HTTP/1.1 response reads as
				' "1.1".
				Return response.ProtocolVersion.ToString
			End Get
		End Property

		<Description("Gets the URI of the Internet resource that responded to the request.")> _
		Public ReadOnly Property ResponseURI() As String
			Get
				' Returns the full absolute URI, which can differ from the requested address when
				' the request was redirected.
				Return response.ResponseUri.AbsoluteUri
			End Get
		End Property

		<Description("Gets the name of the server that sent the response.")> _
		Public ReadOnly Property Server() As String
			Get
				Return response.Server
			End Get
		End Property

		<Description("Gets the status of the response.")> _
		Public ReadOnly Property StatusCode() As String
			Get
				' Converting through CInt yields the numeric code as text, so
				' HttpStatusCode.NotFound reads as "404" rather than the enum name "NotFound".
				Return CStr(CInt(response.StatusCode))
			End Get
		End Property

		<Description("Gets the status description returned with the response.")> _
		Public ReadOnly Property StatusDescription() As String
			Get
				Return response.StatusDescription
			End Get
		End Property

	End Class
End Namespace
