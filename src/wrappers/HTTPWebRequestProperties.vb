' Holds the settings for one outgoing HTTP request as plain read-write properties with defaults,
' so a caller can fill in one object and read it back later when building the request. No setter
' validates, trims or converts its value. Each getter returns exactly what was last assigned, or
' the field initializer if nothing was assigned.
Namespace wrappers
	Public Class HTTPWebRequestProperties
		Public Enum HTTPMethods
			[GET]
			HEAD
			POST
			PUT
			OPTIONS
			DELETE
			TRACE
			CONNECT
			LINK
			UNLINK
		End Enum

		''' <summary>
		''' Left uninitialized, so Method starts as GET, the first enum member with the value zero.
		''' </summary>
		Private mMethod As HTTPMethods
		Private mKeepAlive As Boolean = True
		Private mUserAgent As String = "WebDoctor.Net"
		Private mReferer As String
		Private mAccept As String
		Private mExpect As String
		Private mEncoding As String
		''' <summary>
		''' Starts as an empty string rather than Nothing, so PostData can be read or measured
		''' without a null check. Referer, Accept and Expect start as Nothing.
		''' </summary>
		Private mPostData As String = ""
		''' <summary>
		''' Stored as a Long with no range check, so zero or negative values are kept as given.
		''' </summary>
		Private mTimeout As Long = 100000
		''' <summary>
		''' Redirects are off unless a caller turns them on, while keep-alive and downloading the
		''' response stream start on.
		''' </summary>
		Private mAllowAutoRedirect As Boolean = False
		Private mDownloadResponseStream As Boolean = True

		Public Property Method() As HTTPMethods
			Get
				Return mMethod
			End Get
			Set(ByVal Value As HTTPMethods)
				mMethod = Value
			End Set
		End Property

		Public Property KeepAlive() As Boolean
			Get
				Return mKeepAlive
			End Get
			Set(ByVal Value As Boolean)
				mKeepAlive = Value
			End Set
		End Property

		Public Property UserAgent() As String
			Get
				Return mUserAgent
			End Get
			Set(ByVal Value As String)
				mUserAgent = Value
			End Set
		End Property

		Public Property Referer() As String
			Get
				Return mReferer
			End Get
			Set(ByVal Value As String)
				mReferer = Value
			End Set
		End Property

		Public Property Accept() As String
			Get
				Return mAccept
			End Get
			Set(ByVal Value As String)
				mAccept = Value
			End Set
		End Property

		Public Property Expect() As String
			Get
				Return mExpect
			End Get
			Set(ByVal Value As String)
				mExpect = Value
			End Set
		End Property

		Public Property PostData() As String
			Get
				Return mPostData
			End Get
			Set(ByVal Value As String)
				mPostData = Value
			End Set
		End Property

		Public Property Timeout() As Long
			Get
				Return mTimeout
			End Get
			Set(ByVal Value As Long)
				mTimeout = Value
			End Set
		End Property

		Public Property AllowAutoRedirect() As Boolean
			Get
				Return mAllowAutoRedirect
			End Get
			Set(ByVal Value As Boolean)
				mAllowAutoRedirect = Value
			End Set
		End Property

		Public Property DownloadResponseStream() As Boolean
			Get
				Return mDownloadResponseStream
			End Get
			Set(ByVal Value As Boolean)
				mDownloadResponseStream = Value
			End Set
		End Property
	End Class
End Namespace
