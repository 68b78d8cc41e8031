' Models a recorded session as a Project that carries player, recorder and HTTP request settings
' alongside an array of Slide steps, and saves and loads it as XML through XmlSerializer.
' Serialization goes through public read/write properties, so each setting is a property over a
' private field. The serializer builds objects with the parameterless constructor, so each field
' initializer is the value a loaded project keeps when its XML omits that element. The Category,
' Description, Browsable and Editor attributes shape how a property grid shows and edits the
' settings. SlidesCollection is a typed list of Slide, while Project holds its slides in a plain
' array.
Imports System.Xml
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization
Imports System.Windows.Forms

Namespace project
''' <summary>
''' Typed wrapper over CollectionBase's untyped InnerList; an index outside the list throws
''' ArgumentOutOfRangeException.
''' </summary>
Public Class SlidesCollection
    Inherits System.Collections.CollectionBase

    Default Public Property Item(ByVal Index As Integer) As Slide
        Get
            ' DirectCast throws InvalidCastException if something other than a Slide was put in
            ' through the base IList.
            Return DirectCast(InnerList(Index), Slide)
        End Get
        Set(ByVal Value As Slide)
            InnerList(Index) = Value
        End Set
    End Property

    Public Sub Add(ByVal item As Slide)
        InnerList.Add(item)
    End Sub
End Class

''' <summary>
''' One recorded step. Post data is kept as a Latin-1 string, one character for each byte, so every
''' byte survives the round trip.
''' </summary>
Public Class Slide
    ''' <summary>
    ''' Values start at 1, so the default 0 is not a member; mAction is therefore initialised to
    ''' Browse.
    ''' </summary>
    Public Enum SlideAction
        Browse = 1
        Request = 2
        Download = 3
    End Enum

    Private mAction As SlideAction = SlideAction.Browse
    Private mURL As String
    Private mFlags As Integer
    Private mTargetFrameName As String
    Private mPostData As String
    Private mHeaders As String

    ''' <summary>
    ''' XmlSerializer needs this parameterless constructor to rebuild slides when a project is
    ''' loaded.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Headers is passed ByRef but never assigned, so the caller's variable is not changed.
    ''' </summary>
    Public Sub New(ByVal URL As String, ByVal Flags As Integer, ByVal TargetFrameName As String, ByVal PostData() As Byte, ByRef Headers As String)
        mURL = URL
        mFlags = Flags
        mTargetFrameName = TargetFrameName
        ' A request with no body stays Nothing rather than an empty string, and getPostDataAsBytes
        ' hands Nothing back for it.
        mPostData = Nothing
        If Not PostData Is Nothing Then
            ' Code page 28591 maps each byte to the character with the same number, so byte 255
            ' becomes U+00FF and converts back to 255.
            mPostData = System.Text.Encoding.GetEncoding(28591).GetString(PostData)
        End If
        mHeaders = Headers
        mAction = SlideAction.Browse
    End Sub

    Public Property Action() As SlideAction
        Get
            Return mAction
        End Get
        Set(ByVal Value As SlideAction)
            mAction = Value
        End Set
    End Property

    <Editor(GetType(System.Web.UI.Design.UrlEditor), GetType(System.Drawing.Design.UITypeEditor))> Public Property URL() As String
        Get
            Return mURL
        End Get
        Set(ByVal Value As String)
            mURL = Value
        End Set
    End Property

    Public Property Flags() As Integer
        Get
            Return mFlags
        End Get
        Set(ByVal Value As Integer)
            mFlags = Value
        End Set
    End Property

    Public Property Target() As String
        Get
            Return mTargetFrameName
        End Get
        Set(ByVal Value As String)
            mTargetFrameName = Value
        End Set
    End Property

    ''' <summary>
    ''' This string form is what goes into the XML. Characters above U+00FF have no Latin-1 byte and
    ''' come back from getPostDataAsBytes as '?'.
    ''' </summary>
    Public Property PostData() As String
        Get
            Return mPostData
        End Get
        Set(ByVal Value As String)
            mPostData = Value
        End Set
    End Property

    Public Function getPostDataAsBytes() As Byte()
        If mPostData Is Nothing Then
            Return Nothing
        Else
            Return System.Text.Encoding.GetEncoding(28591).GetBytes(mPostData)
        End If
    End Function

    ''' <summary>
    ''' Unlike the constructor, this does not check for Nothing, and Encoding.GetString throws
    ''' ArgumentNullException on a null array.
    ''' </summary>
    Public Sub setPostData(ByVal data() As Byte)
        mPostData = System.Text.Encoding.GetEncoding(28591).GetString(data)
    End Sub

    Public Property Headers() As String
        Get
            Return mHeaders
        End Get
        Set(ByVal Value As String)
            mHeaders = Value
        End Set
    End Property
End Class

Public Class Project
    Public Enum BrowserMode
        ArrangeWindows = 0
        Normal = 1
        Maximized = 2
        FullScreen = 3
        TheaterMode = 4
    End Enum

    ''' <summary>
    ''' Nothing until assigned or loaded, so callers must check it before indexing. Browsable(False)
    ''' only hides it from the property grid, and the serializer still writes it.
    ''' </summary>
    Private mSlides() As Slide
    Private mPlayLoop As Boolean = False
    ''' <summary>
    ''' Seconds between slides during playback.
    ''' </summary>
    Private mPlayDelay As Integer = 7
    Private mPlayJavascript As Boolean = False
    Private mFilename As String
    ''' <summary>
    ''' Read once, when the object is built; GetEnvironmentVariable returns Nothing if TEMP is
    ''' unset, and a value in a loaded file replaces it.
    ''' </summary>
    Private mDownloadDirectory As String = Environment.GetEnvironmentVariable("TEMP")
    Private mPlayBrowserMode As BrowserMode = BrowserMode.Normal
    Private mRecordBrowserMode As BrowserMode = BrowserMode.Normal
    Private mAllowAutoRedirect As Boolean = True
    ''' <summary>
    ''' Empty strings are the defaults for the header settings.
    ''' </summary>
    Private mUserAgent As String = ""
    Private mReferer As String = ""
    Private mAccept As String = ""
    ''' <summary>
    ''' Milliseconds, so the default is 100 seconds per request.
    ''' </summary>
    Private mTimeout As Integer = 100000
    Private mKeepAlive As Boolean = True

    <Browsable(False)> Public Property Slides() As Slide()
        Get
            Return mSlides
        End Get
        Set(ByVal Value As Slide())
            mSlides = Value
        End Set
    End Property

    <Category("Player"), Description("Loop this slideshow until user stop.")> Public Property [Loop]() As Boolean
        Get
            Return mPlayLoop
        End Get
        Set(ByVal Value As Boolean)
            mPlayLoop = Value
        End Set
    End Property

    <Category("Player"), Description("Delay in seconds between each slide.")> Public Property Delay() As Integer
        Get
            Return mPlayDelay
        End Get
        Set(ByVal Value As Integer)
            mPlayDelay = Value
        End Set
    End Property

    <Category("Player"), Description("Play Javascript.")> Public Property PlayJavascript() As Boolean
        Get
            Return mPlayJavascript
        End Get
        Set(ByVal Value As Boolean)
            mPlayJavascript = Value
        End Set
    End Property

    <Category("Player"), Description("Browser mode.")> Public Property PlayMode() As BrowserMode
        Get
            Return mPlayBrowserMode
        End Get
        Set(ByVal Value As BrowserMode)
            mPlayBrowserMode = Value
        End Set
    End Property

    <Category("Recorder"), Description("Browser mode.")> Public Property RecordMode() As BrowserMode
        Get
            Return mRecordBrowserMode
        End Get
        Set(ByVal Value As BrowserMode)
            mRecordBrowserMode = Value
        End Set
    End Property

    <Category("Request & Download"), Description("Download directory"), Editor(GetType(System.Windows.Forms.Design.FolderNameEditor), GetType(System.Drawing.Design.UITypeEditor))> Public Property DownloadDirectory() As String
        Get
            Return mDownloadDirectory
        End Get
        Set(ByVal Value As String)
            mDownloadDirectory = Value
        End Set
    End Property

    <Category("Request & Download"), Description("Sets the value indicating whether the request should follow redirection responses.")> Public Property AllowAutoRedirect() As Boolean
        Get
            Return mAllowAutoRedirect
        End Get
        Set(ByVal Value As Boolean)
            mAllowAutoRedirect = Value
        End Set
    End Property

    <Category("Request & Download"), Description("Sets the value of the User-agent HTTP header.")> Public Property UserAgent() As String
        Get
            Return mUserAgent
        End Get
        Set(ByVal Value As String)
            mUserAgent = Value
        End Set
    End Property

    <Category("Request & Download"), Description("Sets the value of the Referer HTTP header.")> Public Property Referer() As String
        Get
            Return mReferer
        End Get
        Set(ByVal Value As String)
            mReferer = Value
        End Set
    End Property

    <Category("Request & Download"), Description("Sets the value of the Accept HTTP header.")> Public Property Accept() As String
        Get
            Return mAccept
        End Get
        Set(ByVal Value As String)
            mAccept = Value
        End Set
    End Property

    <Category("Request & Download"), Description("Sets the time-out value for each request (milliseconds).")> Public Property Timeout() As Integer
        Get
            Return mTimeout
        End Get
        Set(ByVal Value As Integer)
            mTimeout = Value
        End Set
    End Property

    <Category("Request & Download"), Description("Sets a value indicating whether to make a persistent connection to the Internet resource.")> Public Property KeepAlive() As Boolean
        Get
            Return mKeepAlive
        End Get
        Set(ByVal Value As Boolean)
            mKeepAlive = Value
        End Set
    End Property


    ''' <summary>
    ''' Returns Nothing on any failure, such as a missing file or XML that does not match Project,
    ''' after showing a message box, so callers must check the result.
    ''' </summary>
    Public Shared Function load(ByVal filename As String) As Project
        Dim sr As StreamReader
        Dim serializer As XmlSerializer
        Dim reader As XmlTextReader
        Try
            sr = New StreamReader(filename)
            serializer = New XmlSerializer(GetType(Project))
            reader = New XmlTextReader(sr)
            ' The cast matches the type the serializer was built for, so a successful Deserialize
            ' always yields a Project.
            load = DirectCast(serializer.Deserialize(reader), Project)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to load Project")
            load = Nothing
        Finally
            ' sr is Nothing when opening the file failed, so there is nothing to close; closing
            ' the StreamReader is the only cleanup that matters.
            If Not sr Is Nothing Then
                sr.Close()
                serializer = Nothing
                sr = Nothing
                reader = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Returns True on success and False after a message box. The StreamWriter creates or truncates
    ''' the file before serializing starts, so a failure partway can leave a partial file.
    ''' </summary>
    Public Function save(ByVal filename As String) As Boolean
        Dim writer As StreamWriter
        Dim serializer As XmlSerializer
        Try
            writer = New StreamWriter(filename)
            serializer = New XmlSerializer(GetType(Project))
            serializer.Serialize(writer, Me)
            save = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Unable to save Project")
            save = False
        Finally
            If Not writer Is Nothing Then
                ' Closing flushes the buffered XML; without it the end of the document may never
                ' reach the disk.
                writer.Close()
            End If
            writer = Nothing
            serializer = Nothing
        End Try
    End Function
End Class
End Namespace
