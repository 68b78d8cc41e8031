' Stand-in for the Internet Explorer interop (SHDocVw, from shdocvw.dll) and its Windows Forms
' control wrapper (AxSHDocVw): the same type names, member types and event shapes, for the
' members the program uses, on a plain in-process browser of this machine. It fetches pages itself
' over HTTP, builds their documents with the mshtml stand-in, loads their frames, and shows a
' visible browser as a small window (address box, the page's links to follow).

Imports System.Collections.Generic
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace SHDocVw

    ''' <summary>
    ''' Navigate2 picks the browser or frame that a target names, then hands the load to a new
    ''' background thread and returns. Each browser keeps a counter that every navigation and Stop
    ''' raise, so an older load drops out at its next check. A load raises BeforeNavigate2, then
    ''' NavigateError when needed, then NavigateComplete2, then each frame's own load, then
    ''' DocumentComplete. Every event goes through EventSinks, which calls a handler added on a
    ''' Windows Forms thread on that same thread and waits for it to finish. AxWebBrowser wraps a
    ''' browser with no window and passes its events to the thread that created the control.
    ''' </summary>
    Public Enum tagREADYSTATE
        READYSTATE_UNINITIALIZED = 0
        READYSTATE_LOADING = 1
        READYSTATE_LOADED = 2
        READYSTATE_INTERACTIVE = 3
        READYSTATE_COMPLETE = 4
    End Enum

    Public Delegate Sub DWebBrowserEvents2_BeforeNavigate2EventHandler(ByVal pDisp As Object, ByRef URL As Object, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object, ByRef Cancel As Boolean)
    Public Delegate Sub DWebBrowserEvents2_NavigateComplete2EventHandler(ByVal pDisp As Object, ByRef URL As Object)
    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(ByVal pDisp As Object, ByRef URL As Object)
    Public Delegate Sub DWebBrowserEvents2_NavigateErrorEventHandler(ByVal pDisp As Object, ByRef URL As Object, ByRef Frame As Object, ByRef StatusCode As Object, ByRef Cancel As Boolean)
    Public Delegate Sub DWebBrowserEvents2_NewWindow2EventHandler(ByRef ppDisp As Object, ByRef Cancel As Boolean)
    Public Delegate Sub DWebBrowserEvents2_TitleChangeEventHandler(ByVal Text As String)
    Public Delegate Sub DWebBrowserEvents2_OnQuitEventHandler()

    Public Interface DWebBrowserEvents2_Event
        Event BeforeNavigate2 As DWebBrowserEvents2_BeforeNavigate2EventHandler
        Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler
        Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler
        Event NavigateError As DWebBrowserEvents2_NavigateErrorEventHandler
        Event NewWindow2 As DWebBrowserEvents2_NewWindow2EventHandler
        Event TitleChange As DWebBrowserEvents2_TitleChangeEventHandler
        Event OnQuit As DWebBrowserEvents2_OnQuitEventHandler
    End Interface

    Public Interface IWebBrowser2
        Sub Navigate(ByVal URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
        Sub Navigate2(ByRef URL As Object, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
        Sub [Stop]()
        Sub Quit()
        ReadOnly Property Application() As Object
        ReadOnly Property Document() As Object
        ReadOnly Property Type() As String
        Property Left() As Integer
        Property Top() As Integer
        Property Width() As Integer
        Property Height() As Integer
        ReadOnly Property LocationName() As String
        ReadOnly Property LocationURL() As String
        ReadOnly Property Busy() As Boolean
        ReadOnly Property Name() As String
        ReadOnly Property HWND() As Integer
        ReadOnly Property FullName() As String
        ReadOnly Property Path() As String
        Property Visible() As Boolean
        Property StatusBar() As Boolean
        Property StatusText() As String
        Property ToolBar() As Integer
        Property MenuBar() As Boolean
        Property FullScreen() As Boolean
        ReadOnly Property ReadyState() As tagREADYSTATE
        Property Offline() As Boolean
        Property Silent() As Boolean
        Property RegisterAsBrowser() As Boolean
        Property RegisterAsDropTarget() As Boolean
        Property TheaterMode() As Boolean
        Property Resizable() As Boolean
    End Interface

    Public Interface InternetExplorer
        Inherits IWebBrowser2, DWebBrowserEvents2_Event
    End Interface

    ''' <summary>
    ''' One browser of this process: a window of its own (shown when Visible), the hidden browser of
    ''' an AxWebBrowser, or a frame of a page (then it raises nothing itself: the browser holding the
    ''' page raises the frame's events with the frame as pDisp).
    ''' </summary>
    Public Class InternetExplorerClass
        Implements InternetExplorer

        ' IE's INET_E_RESOURCE_NOT_FOUND, the status of a navigation whose server cannot be reached.
        Private Const INET_E_RESOURCE_NOT_FOUND As Integer = -2146697211

        ' The browsers with a window that have not quit, as ShellWindows lists them.
        Private Shared mOpen As New List(Of InternetExplorerClass)
        Private Shared mWindowsCreated As Integer

        Private mSinks As New EventSinks
        ' The browser that raises the events: Me, or for a frame the browser holding the page.
        Private mEvents As InternetExplorerClass
        Private mParent As InternetExplorerClass
        Private mFrameName As String = ""
        ' For a frame: its FRAME or IFRAME element, whose ContentDocument is the frame's page.
        Private mFrameElement As mshtml.HTMLFrameBaseClass
        Private mFrames As New List(Of InternetExplorerClass)
        Private mHost As Control
        Private mWindow As BrowserWindow
        Private mHwnd As Integer
        Private mCookies As New CookieContainer
        ' Raised by each navigation, so a navigation that sees a newer number stops.
        Private mNavigation As Integer
        Private mQuit As Boolean

        Private mUrl As String = ""
        Private mTitle As String = ""
        Private mDocument As Object
        Private mBusy As Boolean
        Private mReadyState As tagREADYSTATE = tagREADYSTATE.READYSTATE_UNINITIALIZED

        Private mVisible As Boolean
        Private mLeft As Integer = 40
        Private mTop As Integer = 40
        Private mWidth As Integer = 640
        Private mHeight As Integer = 480
        Private mStatusBar As Boolean = True
        Private mStatusText As String = ""
        Private mToolBar As Integer = 1
        Private mMenuBar As Boolean = True
        Private mFullScreen As Boolean
        Private mTheaterMode As Boolean
        Private mOffline As Boolean
        Private mSilent As Boolean
        Private mRegisterAsBrowser As Boolean
        Private mRegisterAsDropTarget As Boolean = True
        Private mResizable As Boolean = True

        ''' <summary>
        ''' A new browser with its window, created (not shown) before this returns so that HWND is
        ''' valid. The window runs in the message loop of the thread that creates the browser.
        ''' </summary>
        Public Sub New()
            mEvents = Me
            ' New windows open cascaded, as IE's do.
            Dim cascade As Integer = 24 * (Interlocked.Increment(mWindowsCreated) Mod 10)
            mLeft += cascade
            mTop += cascade
            mWindow = New BrowserWindow(Me)
            mWindow.Bounds = New Rectangle(mLeft, mTop, mWidth, mHeight)
            mHwnd = mWindow.Handle.ToInt32()
            SyncLock mOpen
                mOpen.Add(Me)
            End SyncLock
        End Sub

        ''' <summary>
        ''' The hidden browser of an AxWebBrowser control: no window, not in ShellWindows.
        ''' </summary>
        Friend Sub New(ByVal host As Control)
            mEvents = Me
            mHost = host
        End Sub

        ''' <summary>
        ''' The frame that element makes on the page that parent holds.
        ''' </summary>
        Private Sub New(ByVal parent As InternetExplorerClass, ByVal frameName As String, ByVal element As mshtml.HTMLFrameBaseClass)
            mEvents = parent.mEvents
            mParent = parent
            mFrameName = frameName
            mFrameElement = element
            mCookies = parent.mCookies
        End Sub

        ''' <summary>
        ''' The browsers with a window that have not quit.
        ''' </summary>
        Friend Shared Function openBrowsers() As ArrayList
            SyncLock mOpen
                Return New ArrayList(mOpen)
            End SyncLock
        End Function

#Region " Events "

        Public Custom Event BeforeNavigate2 As DWebBrowserEvents2_BeforeNavigate2EventHandler Implements DWebBrowserEvents2_Event.BeforeNavigate2
            AddHandler(ByVal value As DWebBrowserEvents2_BeforeNavigate2EventHandler)
                mSinks.Add("BeforeNavigate2", value)
            End AddHandler
            RemoveHandler(ByVal value As DWebBrowserEvents2_BeforeNavigate2EventHandler)
                mSinks.Remove("BeforeNavigate2", value)
            End RemoveHandler
            RaiseEvent(ByVal pDisp As Object, ByRef URL As Object, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object, ByRef Cancel As Boolean)
                Dim args() As Object = {pDisp, URL, Flags, TargetFrameName, PostData, Headers, Cancel}
                mSinks.Raise("BeforeNavigate2", args)
                Cancel = CBool(args(6))
            End RaiseEvent
        End Event

        Public Custom Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler Implements DWebBrowserEvents2_Event.NavigateComplete2
            AddHandler(ByVal value As DWebBrowserEvents2_NavigateComplete2EventHandler)
                mSinks.Add("NavigateComplete2", value)
            End AddHandler
            RemoveHandler(ByVal value As DWebBrowserEvents2_NavigateComplete2EventHandler)
                mSinks.Remove("NavigateComplete2", value)
            End RemoveHandler
            RaiseEvent(ByVal pDisp As Object, ByRef URL As Object)
                mSinks.Raise("NavigateComplete2", New Object() {pDisp, URL})
            End RaiseEvent
        End Event

        Public Custom Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler Implements DWebBrowserEvents2_Event.DocumentComplete
            AddHandler(ByVal value As DWebBrowserEvents2_DocumentCompleteEventHandler)
                mSinks.Add("DocumentComplete", value)
            End AddHandler
            RemoveHandler(ByVal value As DWebBrowserEvents2_DocumentCompleteEventHandler)
                mSinks.Remove("DocumentComplete", value)
            End RemoveHandler
            RaiseEvent(ByVal pDisp As Object, ByRef URL As Object)
                mSinks.Raise("DocumentComplete", New Object() {pDisp, URL})
            End RaiseEvent
        End Event

        Public Custom Event NavigateError As DWebBrowserEvents2_NavigateErrorEventHandler Implements DWebBrowserEvents2_Event.NavigateError
            AddHandler(ByVal value As DWebBrowserEvents2_NavigateErrorEventHandler)
                mSinks.Add("NavigateError", value)
            End AddHandler
            RemoveHandler(ByVal value As DWebBrowserEvents2_NavigateErrorEventHandler)
                mSinks.Remove("NavigateError", value)
            End RemoveHandler
            RaiseEvent(ByVal pDisp As Object, ByRef URL As Object, ByRef Frame As Object, ByRef StatusCode As Object, ByRef Cancel As Boolean)
                Dim args() As Object = {pDisp, URL, Frame, StatusCode, Cancel}
                mSinks.Raise("NavigateError", args)
                Cancel = CBool(args(4))
            End RaiseEvent
        End Event

        Public Custom Event NewWindow2 As DWebBrowserEvents2_NewWindow2EventHandler Implements DWebBrowserEvents2_Event.NewWindow2
            AddHandler(ByVal value As DWebBrowserEvents2_NewWindow2EventHandler)
                mSinks.Add("NewWindow2", value)
            End AddHandler
            RemoveHandler(ByVal value As DWebBrowserEvents2_NewWindow2EventHandler)
                mSinks.Remove("NewWindow2", value)
            End RemoveHandler
            RaiseEvent(ByRef ppDisp As Object, ByRef Cancel As Boolean)
                Dim args() As Object = {ppDisp, Cancel}
                mSinks.Raise("NewWindow2", args)
                ppDisp = args(0)
                Cancel = CBool(args(1))
            End RaiseEvent
        End Event

        Public Custom Event TitleChange As DWebBrowserEvents2_TitleChangeEventHandler Implements DWebBrowserEvents2_Event.TitleChange
            AddHandler(ByVal value As DWebBrowserEvents2_TitleChangeEventHandler)
                mSinks.Add("TitleChange", value)
            End AddHandler
            RemoveHandler(ByVal value As DWebBrowserEvents2_TitleChangeEventHandler)
                mSinks.Remove("TitleChange", value)
            End RemoveHandler
            RaiseEvent(ByVal Text As String)
                mSinks.Raise("TitleChange", New Object() {Text})
            End RaiseEvent
        End Event

        Public Custom Event OnQuit As DWebBrowserEvents2_OnQuitEventHandler Implements DWebBrowserEvents2_Event.OnQuit
            AddHandler(ByVal value As DWebBrowserEvents2_OnQuitEventHandler)
                mSinks.Add("OnQuit", value)
            End AddHandler
            RemoveHandler(ByVal value As DWebBrowserEvents2_OnQuitEventHandler)
                mSinks.Remove("OnQuit", value)
            End RemoveHandler
            RaiseEvent()
                mSinks.Raise("OnQuit", New Object() {})
            End RaiseEvent
        End Event

#End Region

#Region " Navigation "

        Public Sub Navigate(ByVal URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing) Implements IWebBrowser2.Navigate
            Navigate2(URL, Flags, TargetFrameName, PostData, Headers)
        End Sub

        ''' <summary>
        ''' Returns at once; the navigation and its events run on a worker thread. The target is this
        ''' browser ("", _self), the top browser (_top), the parent (_parent), a frame of the page
        ''' that holds that name, or else a new window (_blank, or a name no frame holds) through
        ''' NewWindow2.
        ''' </summary>
        Public Sub Navigate2(ByRef URL As Object, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing) Implements IWebBrowser2.Navigate2
            Dim address As String = "" & URL
            Dim target As String = ("" & TargetFrameName).Trim()
            Dim browser As InternetExplorerClass
            Dim flagsValue As Object = Flags
            Dim post As Byte() = TryCast(PostData, Byte())
            Dim headerLines As String = "" & Headers

            If mQuit Then Return
            Select Case target.ToLower()
                Case "", "_self"
                    browser = Me
                Case "_top"
                    browser = mEvents
                Case "_parent"
                    browser = If(mParent, Me)
                Case "_blank"
                    browser = Nothing
                Case Else
                    browser = mEvents.findFrame(target)
            End Select

            If browser Is Nothing Then
                startWorker(Sub() mEvents.openNewWindow(address, flagsValue, post, headerLines))
            Else
                Dim number As Integer = Interlocked.Increment(browser.mNavigation)
                startWorker(Sub() mEvents.load(browser, address, flagsValue, target, post, headerLines, number, 0))
            End If
        End Sub

        Private Shared Sub startWorker(ByVal work As ThreadStart)
            Dim t As New Thread(work)
            t.IsBackground = True
            t.Start()
        End Sub

        ''' <summary>
        ''' The frame of the page (or of its frames) that holds this name, or Nothing.
        ''' </summary>
        Private Function findFrame(ByVal name As String) As InternetExplorerClass
            For Each frame As InternetExplorerClass In mFrames.ToArray()
                If String.Compare(frame.mFrameName, name, True) = 0 Then Return frame
                Dim inner As InternetExplorerClass = frame.findFrame(name)
                If inner IsNot Nothing Then Return inner
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' NewWindow2 lets a handler cancel the new window or hand in another browser to load the
        ''' address; otherwise a new visible browser, made on the thread of this browser's window,
        ''' opens it.
        ''' </summary>
        Private Sub openNewWindow(ByVal address As String, ByVal flags As Object, ByVal post As Byte(), ByVal headers As String)
            Dim ppDisp As Object = Nothing
            Dim cancel As Boolean = False
            RaiseEvent NewWindow2(ppDisp, cancel)
            If cancel OrElse mQuit Then Return

            Dim other As IWebBrowser2 = TryCast(ppDisp, IWebBrowser2)
            If other Is Nothing Then
                Dim window As InternetExplorerClass = Nothing
                Dim owner As Control = If(mWindow, mHost)
                owner.Invoke(New MethodInvoker(Sub() window = New InternetExplorerClass))
                window.Visible = True
                other = window
            End If
            other.Navigate2(address, flags, Nothing, post, If(headers = "", Nothing, headers))
        End Sub

        ''' <summary>
        ''' Loads an address into browser (Me or one of its frames), raising the events on Me:
        ''' BeforeNavigate2, NavigateError when the server answers an error or cannot be reached,
        ''' NavigateComplete2, the frames' own events, then DocumentComplete.
        ''' </summary>
        Private Sub load(ByVal browser As InternetExplorerClass, ByVal address As String, ByVal flags As Object, ByVal target As String, ByVal post As Byte(), ByVal headers As String, ByVal number As Integer, ByVal depth As Integer)
            Dim cancel As Boolean = False
            RaiseEvent BeforeNavigate2(browser, address, flags, target, post, If(headers = "", Nothing, headers), cancel)
            If cancel OrElse browser.mNavigation <> number OrElse mQuit Then Return
            ' No script engine: a javascript: address runs nothing and leaves the page.
            If address.ToLower().StartsWith("javascript:") Then Return

            browser.mBusy = True
            browser.mReadyState = tagREADYSTATE.READYSTATE_LOADING
            Dim statusCode As Integer = 0
            Dim finalUrl As String = address
            Dim html As String = fetch(address, post, headers, statusCode, finalUrl)
            If browser.mNavigation <> number OrElse mQuit Then Return

            If statusCode <> 0 Then
                RaiseEvent NavigateError(browser, address, browser.mFrameName, statusCode, cancel)
                If cancel Then
                    browser.mBusy = False
                    browser.mReadyState = If(browser.mDocument Is Nothing, tagREADYSTATE.READYSTATE_UNINITIALIZED, tagREADYSTATE.READYSTATE_COMPLETE)
                    Return
                End If
            End If

            browser.mUrl = finalUrl
            Dim doc As New mshtml.HTMLDocumentClass(browser, finalUrl, html)
            setDocumentCookies(doc, finalUrl)
            ' The page's linked style sheets are fetched with it, as IE does.
            For Each sheet As mshtml.HTMLStyleSheetClass In doc.styleSheets
                If sheet.readOnly Then
                    Dim sheetStatus As Integer = 0
                    Dim css As String = fetch(doc.resolve(sheet.href), Nothing, "", sheetStatus, "")
                    If sheetStatus = 0 Then sheet.parse(css)
                End If
            Next
            browser.mDocument = doc
            If browser.mFrameElement IsNot Nothing Then browser.mFrameElement.ContentDocument = doc
            browser.mTitle = "" & doc.title
            browser.mFrames = New List(Of InternetExplorerClass)
            browser.mReadyState = tagREADYSTATE.READYSTATE_INTERACTIVE
            ' As IE's, Document is already the new page when NavigateComplete2 comes (what waits on it
            ' reads the page's links next).
            RaiseEvent NavigateComplete2(browser, finalUrl)
            If browser Is Me Then RaiseEvent TitleChange(LocationName)

            ' Frames of frames load too, down to a few levels, so a page that frames itself ends.
            If depth < 4 Then
                For Each frame As mshtml.HTMLFrameBaseClass In frameElements(doc)
                    Dim frameBase As mshtml.IHTMLFrameBase = TryCast(frame, mshtml.IHTMLFrameBase)
                    If frameBase Is Nothing Then Continue For
                    Dim child As New InternetExplorerClass(browser, "" & frameBase.name, frame)
                    browser.mFrames.Add(child)
                    Dim src As String = ("" & frameBase.src).Trim()
                    If src = "" Then src = "about:blank"
                    load(child, absoluteUrl(finalUrl, src), Nothing, child.mFrameName, Nothing, "", child.mNavigation, depth + 1)
                    If browser.mNavigation <> number OrElse mQuit Then Return
                Next
            End If

            browser.mReadyState = tagREADYSTATE.READYSTATE_COMPLETE
            browser.mBusy = False
            If depth = 0 Then showPage()
            RaiseEvent DocumentComplete(browser, finalUrl)
        End Sub

        ''' <summary>
        ''' The FRAME and IFRAME elements of a document, in document order.
        ''' </summary>
        Private Shared Function frameElements(ByVal doc As mshtml.IHTMLDocument2) As List(Of mshtml.HTMLFrameBaseClass)
            Dim frames As New List(Of mshtml.HTMLFrameBaseClass)
            If doc.all Is Nothing Then Return frames
            For Each element As Object In doc.all
                If TypeOf element Is mshtml.HTMLFrameBaseClass Then frames.Add(element)
            Next
            Return frames
        End Function

        Private Shared Function absoluteUrl(ByVal baseUrl As String, ByVal address As String) As String
            Try
                Return New Uri(New Uri(baseUrl), address).ToString()
            Catch ex As Exception
                Return address
            End Try
        End Function

        ''' <summary>
        ''' The page's cookies (this browser's for its address, not HttpOnly ones) go into
        ''' document.cookie, one at a time.
        ''' </summary>
        Private Sub setDocumentCookies(ByVal doc As mshtml.HTMLDocumentClass, ByVal address As String)
            Try
                For Each c As Cookie In mCookies.GetCookies(New Uri(address))
                    If Not c.HttpOnly Then doc.cookie = c.Name & "=" & c.Value
                Next
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Fetches the page: GET, or POST when post bytes are given, with the header lines and this
        ''' browser's cookies, no proxy. statusCode stays 0 on success; it is the HTTP status of an
        ''' error answer (whose page is returned), or INET_E_RESOURCE_NOT_FOUND when no answer came.
        ''' </summary>
        Private Function fetch(ByVal address As String, ByVal post As Byte(), ByVal headers As String, ByRef statusCode As Integer, ByRef finalUrl As String) As String
            If address.ToLower().StartsWith("about:") Then Return ""

            Dim response As WebResponse = Nothing
            Try
                Dim request As WebRequest = WebRequest.Create(address)
                request.Proxy = Nothing
                Dim http As HttpWebRequest = TryCast(request, HttpWebRequest)
                If http IsNot Nothing Then
                    http.CookieContainer = mCookies
                    http.UserAgent = "Mozilla/4.0 (compatible; MSIE 7.0; Windows NT 5.1)"
                    For Each line As String In headers.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                        Dim colon As Integer = line.IndexOf(":"c)
                        If colon > 0 Then setHeader(http, line.Substring(0, colon).Trim(), line.Substring(colon + 1).Trim())
                    Next
                End If
                If post IsNot Nothing AndAlso post.Length > 0 Then
                    request.Method = "POST"
                    If request.ContentType Is Nothing Then request.ContentType = "application/x-www-form-urlencoded"
                    request.ContentLength = post.Length
                    Using s As IO.Stream = request.GetRequestStream()
                        s.Write(post, 0, post.Length)
                    End Using
                End If
                response = request.GetResponse()
            Catch ex As WebException
                response = ex.Response
                If TypeOf response Is HttpWebResponse Then
                    statusCode = CInt(CType(response, HttpWebResponse).StatusCode)
                Else
                    statusCode = INET_E_RESOURCE_NOT_FOUND
                    Return "<html><head><title>Cannot display the webpage</title></head><body>" & _
                           WebUtility.HtmlEncode(ex.Message) & "</body></html>"
                End If
            Catch ex As Exception
                statusCode = INET_E_RESOURCE_NOT_FOUND
                Return "<html><head><title>Cannot display the webpage</title></head><body>" & _
                       WebUtility.HtmlEncode(ex.Message) & "</body></html>"
            End Try

            Try
                finalUrl = response.ResponseUri.ToString()
                Dim ms As New IO.MemoryStream
                Using s As IO.Stream = response.GetResponseStream()
                    s.CopyTo(ms)
                End Using
                Return decode(ms.ToArray(), response.ContentType)
            Catch ex As Exception
                Return ""
            Finally
                response.Close()
            End Try
        End Function

        ''' <summary>
        ''' Headers that HttpWebRequest keeps as properties are set through them.
        ''' </summary>
        Private Shared Sub setHeader(ByVal http As HttpWebRequest, ByVal name As String, ByVal value As String)
            Try
                Select Case name.ToLower()
                    Case "content-type" : http.ContentType = value
                    Case "referer" : http.Referer = value
                    Case "user-agent" : http.UserAgent = value
                    Case "accept" : http.Accept = value
                    Case "content-length", "host", "connection"
                    Case Else : http.Headers(name) = value
                End Select
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Decodes the page: a byte order mark, the charset of the Content-Type header, the page's
        ''' own meta charset (or http-equiv Content-Type), else UTF-8 when the bytes are valid UTF-8
        ''' and windows-1252 when not.
        ''' </summary>
        Private Shared Function decode(ByVal bytes As Byte(), ByVal contentType As String) As String
            Dim encoding As Encoding = Nothing
            If bytes.Length >= 3 AndAlso bytes(0) = &HEF AndAlso bytes(1) = &HBB AndAlso bytes(2) = &HBF Then
                encoding = New UTF8Encoding(False)
            ElseIf bytes.Length >= 2 AndAlso bytes(0) = &HFF AndAlso bytes(1) = &HFE Then
                encoding = Encoding.Unicode
            ElseIf bytes.Length >= 2 AndAlso bytes(0) = &HFE AndAlso bytes(1) = &HFF Then
                encoding = Encoding.BigEndianUnicode
            End If
            If encoding Is Nothing Then encoding = charsetEncoding("" & contentType)
            If encoding Is Nothing Then
                Dim head As String = Encoding.ASCII.GetString(bytes, 0, Math.Min(bytes.Length, 4096))
                Dim meta As Match = Regex.Match(head, "<meta[^>]+charset\s*=\s*[""']?([\w.:-]+)", RegexOptions.IgnoreCase)
                If meta.Success Then encoding = charsetEncoding("charset=" & meta.Groups(1).Value)
            End If
            If encoding Is Nothing Then
                Try
                    Return New UTF8Encoding(False, True).GetString(bytes)
                Catch ex As DecoderFallbackException
                    encoding = charsetEncoding("charset=windows-1252")
                    If encoding Is Nothing Then encoding = Encoding.GetEncoding(28591)
                End Try
            End If
            Dim text As String = encoding.GetString(bytes)
            If text.Length > 0 AndAlso text(0) = ChrW(&HFEFF) Then text = text.Substring(1)
            Return text
        End Function

        Private Shared Function charsetEncoding(ByVal contentType As String) As Encoding
            Dim m As Match = Regex.Match(contentType, "charset\s*=\s*[""']?([\w.:-]+)", RegexOptions.IgnoreCase)
            If Not m.Success Then Return Nothing
            Try
                Return Encoding.GetEncoding(m.Groups(1).Value)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Only the counter and the flags change here. A fetch already under way runs to its end,
        ''' and its page is dropped at the load's next check; IE's Stop also cancels the download in
        ''' progress.
        ''' </summary>
        Public Sub [Stop]() Implements IWebBrowser2.Stop
            Interlocked.Increment(mNavigation)
            mBusy = False
            If mDocument IsNot Nothing Then mReadyState = tagREADYSTATE.READYSTATE_COMPLETE
        End Sub

        ''' <summary>
        ''' Closes the window and raises OnQuit (on a worker thread, as the other events).
        ''' </summary>
        Public Sub Quit() Implements IWebBrowser2.Quit
            If mQuit OrElse mEvents IsNot Me Then Return
            mQuit = True
            mBusy = False
            SyncLock mOpen
                mOpen.Remove(Me)
            End SyncLock
            onWindow(Sub() mWindow.closeWindow())
            startWorker(Sub() RaiseEvent OnQuit())
        End Sub

#End Region

#Region " Window "

        ''' <summary>
        ''' Runs an update on the window's thread, without waiting; a browser without window, or one
        ''' whose window is gone, skips it.
        ''' </summary>
        Private Sub onWindow(ByVal update As MethodInvoker)
            If mWindow Is Nothing Then Return
            Try
                If mWindow.InvokeRequired Then
                    mWindow.BeginInvoke(update)
                ElseIf Not mWindow.IsDisposed Then
                    update()
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' The window shows the page: caption, address and the links of the page and its frames.
        ''' </summary>
        Private Sub showPage()
            If mWindow Is Nothing Then Return
            Dim links As New List(Of String())
            addLinks(Me, links)
            Dim caption As String = LocationName
            Dim address As String = mUrl
            onWindow(Sub() mWindow.showPage(caption, address, links))
        End Sub

        ''' <summary>
        ''' Text, address and target of each link; a link of a frame without a target opens in that
        ''' frame.
        ''' </summary>
        Private Shared Sub addLinks(ByVal browser As InternetExplorerClass, ByVal links As List(Of String()))
            Dim doc As mshtml.IHTMLDocument2 = TryCast(browser.mDocument, mshtml.IHTMLDocument2)
            If doc Is Nothing Then Return
            If doc.links Is Nothing Then Return
            Try
                For Each link As mshtml.IHTMLElement In doc.links
                    Dim anchor As mshtml.HTMLAnchorElement = TryCast(link, mshtml.HTMLAnchorElement)
                    If anchor IsNot Nothing Then
                        Dim target As String = "" & anchor.target
                        If target = "" Then target = browser.mFrameName
                        links.Add(New String() {("" & link.innerText).Trim(), "" & anchor.href, target})
                    End If
                Next
            Catch ex As Exception
            End Try
            For Each frame As InternetExplorerClass In browser.mFrames.ToArray()
                addLinks(frame, links)
            Next
        End Sub

        ''' <summary>
        ''' The page it shows set its title: the browser's title, its window's caption and
        ''' TitleChange follow it, as in IE.
        ''' </summary>
        Friend Sub titleChanged(ByVal doc As mshtml.IHTMLDocument2)
            If doc IsNot mDocument Then Return
            mTitle = doc.title
            If mEvents IsNot Me Then Return
            Dim caption As String = LocationName
            onWindow(Sub() mWindow.Text = caption)
            startWorker(Sub() RaiseEvent TitleChange(caption))
        End Sub

        ''' <summary>
        ''' Where the page's area is on the screen: the window's list of the page's links, or the
        ''' AxWebBrowser control; a frame's is its browser's.
        ''' </summary>
        Friend Function pageOrigin() As Point
            If mEvents IsNot Me Then Return mEvents.pageOrigin()
            If mHost IsNot Nothing Then Return mHost.PointToScreen(Point.Empty)
            Return CType(mWindow.Invoke(New Func(Of Point)(AddressOf mWindow.pageOrigin)), Point)
        End Function

        ''' <summary>
        ''' The user closed the window: the browser quits.
        ''' </summary>
        Friend Sub windowClosed()
            Quit()
        End Sub

        ''' <summary>
        ''' The user moved or sized the window.
        ''' </summary>
        Friend Sub windowMoved(ByVal bounds As Rectangle)
            mLeft = bounds.Left
            mTop = bounds.Top
            mWidth = bounds.Width
            mHeight = bounds.Height
        End Sub

        Private Sub applyBounds()
            Dim bounds As New Rectangle(mLeft, mTop, mWidth, mHeight)
            onWindow(Sub() mWindow.Bounds = bounds)
        End Sub

        Private Sub applyMode()
            Dim full As Boolean = mFullScreen OrElse mTheaterMode
            Dim statusBar As Boolean = mStatusBar
            Dim addressBar As Boolean = mToolBar <> 0
            Dim resizable As Boolean = mResizable
            onWindow(Sub() mWindow.setMode(full, statusBar, addressBar, resizable))
        End Sub

#End Region

#Region " Properties "

        Public ReadOnly Property Application() As Object Implements IWebBrowser2.Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Document() As Object Implements IWebBrowser2.Document
            Get
                Return mDocument
            End Get
        End Property

        Public ReadOnly Property Type() As String Implements IWebBrowser2.Type
            Get
                If mDocument Is Nothing Then Return ""
                Return "HTML Document"
            End Get
        End Property

        Public Property Left() As Integer Implements IWebBrowser2.Left
            Get
                Return mLeft
            End Get
            Set(ByVal value As Integer)
                mLeft = value
                applyBounds()
            End Set
        End Property

        Public Property Top() As Integer Implements IWebBrowser2.Top
            Get
                Return mTop
            End Get
            Set(ByVal value As Integer)
                mTop = value
                applyBounds()
            End Set
        End Property

        Public Property Width() As Integer Implements IWebBrowser2.Width
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value
                applyBounds()
            End Set
        End Property

        Public Property Height() As Integer Implements IWebBrowser2.Height
            Get
                Return mHeight
            End Get
            Set(ByVal value As Integer)
                mHeight = value
                applyBounds()
            End Set
        End Property

        ''' <summary>
        ''' The page's title, or its address when it has none.
        ''' </summary>
        Public ReadOnly Property LocationName() As String Implements IWebBrowser2.LocationName
            Get
                If mTitle.Trim() = "" Then Return mUrl
                Return mTitle
            End Get
        End Property

        Public ReadOnly Property LocationURL() As String Implements IWebBrowser2.LocationURL
            Get
                Return mUrl
            End Get
        End Property

        Public ReadOnly Property Busy() As Boolean Implements IWebBrowser2.Busy
            Get
                Return mBusy
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements IWebBrowser2.Name
            Get
                Return "Windows Internet Explorer"
            End Get
        End Property

        Public ReadOnly Property HWND() As Integer Implements IWebBrowser2.HWND
            Get
                If mHost IsNot Nothing AndAlso mHost.IsHandleCreated Then Return mHost.Handle.ToInt32()
                Return mEvents.mHwnd
            End Get
        End Property

        ''' <summary>
        ''' The iexplore.exe stand-in found on the PATH, else one beside this assembly.
        ''' </summary>
        Public ReadOnly Property FullName() As String Implements IWebBrowser2.FullName
            Get
                Return IO.Path.Combine(Path, "iexplore.exe")
            End Get
        End Property

        Public ReadOnly Property Path() As String Implements IWebBrowser2.Path
            Get
                For Each folder As String In ("" & Environment.GetEnvironmentVariable("PATH")).Split(IO.Path.PathSeparator)
                    If folder <> "" AndAlso IO.File.Exists(IO.Path.Combine(folder, "iexplore.exe")) Then Return IO.Path.GetFullPath(folder)
                Next
                Return IO.Path.GetDirectoryName(GetType(InternetExplorerClass).Assembly.Location)
            End Get
        End Property

        Public Property Visible() As Boolean Implements IWebBrowser2.Visible
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value
                onWindow(Sub() mWindow.Visible = value)
            End Set
        End Property

        Public Property StatusBar() As Boolean Implements IWebBrowser2.StatusBar
            Get
                Return mStatusBar
            End Get
            Set(ByVal value As Boolean)
                mStatusBar = value
                applyMode()
            End Set
        End Property

        Public Property StatusText() As String Implements IWebBrowser2.StatusText
            Get
                Return mStatusText
            End Get
            Set(ByVal value As String)
                mStatusText = "" & value
                Dim text As String = mStatusText
                onWindow(Sub() mWindow.sbStatus.Text = text)
            End Set
        End Property

        Public Property ToolBar() As Integer Implements IWebBrowser2.ToolBar
            Get
                Return mToolBar
            End Get
            Set(ByVal value As Integer)
                mToolBar = value
                applyMode()
            End Set
        End Property

        Public Property MenuBar() As Boolean Implements IWebBrowser2.MenuBar
            Get
                Return mMenuBar
            End Get
            Set(ByVal value As Boolean)
                ' The value is only stored here, because the window has no menu to show or hide.
                ' IE's MenuBar shows or hides the browser's menu bar.
                mMenuBar = value
            End Set
        End Property

        Public Property FullScreen() As Boolean Implements IWebBrowser2.FullScreen
            Get
                Return mFullScreen
            End Get
            Set(ByVal value As Boolean)
                mFullScreen = value
                applyMode()
            End Set
        End Property

        Public ReadOnly Property ReadyState() As tagREADYSTATE Implements IWebBrowser2.ReadyState
            Get
                Return mReadyState
            End Get
        End Property

        Public Property Offline() As Boolean Implements IWebBrowser2.Offline
            Get
                Return mOffline
            End Get
            Set(ByVal value As Boolean)
                ' The value is only stored here, and fetch always goes to the network. IE's
                ' Offline makes the browser read pages from its local cache instead.
                mOffline = value
            End Set
        End Property

        Public Property Silent() As Boolean Implements IWebBrowser2.Silent
            Get
                Return mSilent
            End Get
            Set(ByVal value As Boolean)
                ' The value is only stored here, and this browser shows no dialog boxes either
                ' way. IE's Silent suppresses the dialog boxes it would otherwise show.
                mSilent = value
            End Set
        End Property

        Public Property RegisterAsBrowser() As Boolean Implements IWebBrowser2.RegisterAsBrowser
            Get
                Return mRegisterAsBrowser
            End Get
            Set(ByVal value As Boolean)
                ' The value is only stored here, and a target name is looked up only among the
                ' frames of this browser's page. In IE, a registered browser can also be found by
                ' name as the target of other browsers' navigations.
                mRegisterAsBrowser = value
            End Set
        End Property

        Public Property RegisterAsDropTarget() As Boolean Implements IWebBrowser2.RegisterAsDropTarget
            Get
                Return mRegisterAsDropTarget
            End Get
            Set(ByVal value As Boolean)
                ' The value is only stored here, and the window accepts no drops. In IE, this
                ' setting decides whether a link or file dropped on the browser navigates it.
                mRegisterAsDropTarget = value
            End Set
        End Property

        Public Property TheaterMode() As Boolean Implements IWebBrowser2.TheaterMode
            Get
                Return mTheaterMode
            End Get
            Set(ByVal value As Boolean)
                mTheaterMode = value
                applyMode()
            End Set
        End Property

        Public Property Resizable() As Boolean Implements IWebBrowser2.Resizable
            Get
                Return mResizable
            End Get
            Set(ByVal value As Boolean)
                mResizable = value
                applyMode()
            End Set
        End Property

#End Region

    End Class

    ''' <summary>
    ''' The handlers of one browser's events. A handler added on a thread that runs forms is called
    ''' on that thread (the event waits for it), as COM brings an out-of-process browser's events to
    ''' the apartment that connected; other handlers are called on the worker thread that raises.
    ''' </summary>
    Friend Class EventSinks

        Private Class Sink
            Public EventName As String
            Public Handler As [Delegate]
            Public Marshal As Control
            Public Thread As Thread
        End Class

        ' One hidden control per thread that runs forms, to reach that thread.
        <ThreadStatic()> Private Shared tMarshal As Control

        Private mSinks As New List(Of Sink)

        Public Sub Add(ByVal eventName As String, ByVal handler As [Delegate])
            Dim s As New Sink
            s.EventName = eventName
            s.Handler = handler
            If System.Windows.Forms.Application.MessageLoop OrElse hasForms() Then
                If tMarshal Is Nothing Then
                    tMarshal = New Control
                    tMarshal.CreateControl()
                End If
                s.Marshal = tMarshal
                s.Thread = Thread.CurrentThread
            End If
            SyncLock mSinks
                mSinks.Add(s)
            End SyncLock
        End Sub

        Public Sub Remove(ByVal eventName As String, ByVal handler As [Delegate])
            SyncLock mSinks
                mSinks.RemoveAll(Function(s) s.EventName = eventName AndAlso s.Handler.Equals(handler))
            End SyncLock
        End Sub

        ''' <summary>
        ''' Calls each handler in turn with args; ByRef arguments come back in args.
        ''' </summary>
        Public Sub Raise(ByVal eventName As String, ByVal args() As Object)
            Dim sinks() As Sink
            SyncLock mSinks
                sinks = mSinks.FindAll(Function(s) s.EventName = eventName).ToArray()
            End SyncLock
            For Each s As Sink In sinks
                Dim invoke As MethodInvoker = Sub()
                                                  Try
                                                      s.Handler.DynamicInvoke(args)
                                                  Catch ex As Exception
                                                      ' A handler's error goes back to the browser, which goes on.
                                                  End Try
                                              End Sub
                If s.Marshal Is Nothing OrElse Not s.Marshal.InvokeRequired Then
                    invoke()
                Else
                    Try
                        Dim done As IAsyncResult = s.Marshal.BeginInvoke(invoke)
                        ' A thread that ends without taking the call leaves it uncalled.
                        While Not done.AsyncWaitHandle.WaitOne(100)
                            If Not s.Thread.IsAlive Then Exit While
                        End While
                    Catch ex As Exception
                    End Try
                End If
            Next
        End Sub

        Private Shared Function hasForms() As Boolean
            Try
                For Each f As Form In System.Windows.Forms.Application.OpenForms
                    If Not f.InvokeRequired Then Return True
                Next
            Catch ex As Exception
            End Try
            Return False
        End Function

    End Class

    ''' <summary>
    ''' The window of a visible browser: address box and Go, the page's links (double-click follows
    ''' one with its target), status bar; the caption is the page's title.
    ''' </summary>
    Friend Class BrowserWindow
        Inherits Form

        Private mBrowser As InternetExplorerClass
        Private pnlAddress As New Panel
        Private WithEvents txtAddress As New TextBox
        Private WithEvents cmdGo As New Button
        Private WithEvents lvLinks As New ListView
        Friend sbStatus As New StatusBar
        Private mClosed As Boolean

        Public Sub New(ByVal browser As InternetExplorerClass)
            mBrowser = browser
            Me.Text = "about:blank"
            Me.StartPosition = FormStartPosition.Manual
            cmdGo.Text = "Go"
            cmdGo.Dock = DockStyle.Right
            cmdGo.Width = 50
            txtAddress.Dock = DockStyle.Fill
            pnlAddress.Height = txtAddress.PreferredHeight + 4
            pnlAddress.Dock = DockStyle.Top
            pnlAddress.Controls.Add(txtAddress)
            pnlAddress.Controls.Add(cmdGo)
            lvLinks.Dock = DockStyle.Fill
            lvLinks.View = View.Details
            lvLinks.FullRowSelect = True
            lvLinks.Columns.Add("Link", 200, HorizontalAlignment.Left)
            lvLinks.Columns.Add("Address", 300, HorizontalAlignment.Left)
            lvLinks.Columns.Add("Target", 100, HorizontalAlignment.Left)
            Me.Controls.Add(lvLinks)
            Me.Controls.Add(pnlAddress)
            Me.Controls.Add(sbStatus)
        End Sub

        Friend Sub showPage(ByVal caption As String, ByVal address As String, ByVal links As List(Of String()))
            Me.Text = caption
            txtAddress.Text = address
            lvLinks.BeginUpdate()
            lvLinks.Items.Clear()
            For Each link As String() In links
                lvLinks.Items.Add(New ListViewItem(link))
            Next
            lvLinks.EndUpdate()
        End Sub

        Friend Function pageOrigin() As Point
            Return lvLinks.PointToScreen(Point.Empty)
        End Function

        Friend Sub setMode(ByVal full As Boolean, ByVal statusBar As Boolean, ByVal addressBar As Boolean, ByVal resizable As Boolean)
            sbStatus.Visible = statusBar
            pnlAddress.Visible = addressBar
            If full Then
                Me.FormBorderStyle = FormBorderStyle.None
                Me.WindowState = FormWindowState.Maximized
            Else
                Me.FormBorderStyle = If(resizable, FormBorderStyle.Sizable, FormBorderStyle.FixedSingle)
                Me.WindowState = FormWindowState.Normal
            End If
        End Sub

        ''' <summary>
        ''' An address typed without its scheme is taken as http, as the address bar does.
        ''' </summary>
        Private Sub go()
            Dim address As String = txtAddress.Text.Trim()
            If address.IndexOf("://") < 0 AndAlso Not address.ToLower().StartsWith("about:") Then address = "http://" & address
            mBrowser.Navigate2(address)
        End Sub

        Private Sub txtAddress_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtAddress.KeyDown
            If e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                go()
            End If
        End Sub

        Private Sub cmdGo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGo.Click
            go()
        End Sub

        Private Sub lvLinks_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lvLinks.DoubleClick
            If lvLinks.SelectedItems.Count = 0 Then Return
            Dim item As ListViewItem = lvLinks.SelectedItems(0)
            mBrowser.Navigate2(item.SubItems(1).Text, Nothing, item.SubItems(2).Text)
        End Sub

        Protected Overrides Sub OnMove(ByVal e As EventArgs)
            MyBase.OnMove(e)
            If Me.WindowState = FormWindowState.Normal Then mBrowser.windowMoved(Me.Bounds)
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            If Me.WindowState = FormWindowState.Normal Then mBrowser.windowMoved(Me.Bounds)
        End Sub

        ''' <summary>
        ''' The browser quit: the window closes.
        ''' </summary>
        Friend Sub closeWindow()
            If Not mClosed Then Close()
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            mClosed = True
            MyBase.OnFormClosed(e)
            mBrowser.windowClosed()
        End Sub

    End Class

    Public Interface IShellWindows
        Inherits IEnumerable
        ReadOnly Property Count() As Integer
        Function Item(Optional ByVal index As Object = Nothing) As Object
    End Interface

    Public Interface ShellWindows
        Inherits IShellWindows
    End Interface

    ''' <summary>
    ''' The browser windows open in this process (not the hidden browsers of AxWebBrowser controls),
    ''' read anew at each call.
    ''' </summary>
    Public Class ShellWindowsClass
        Implements ShellWindows

        Public ReadOnly Property Count() As Integer Implements IShellWindows.Count
            Get
                ' The count comes only from this process's list of open browsers. The ShellWindows
                ' of Windows also counts the Internet Explorer and File Explorer windows of other
                ' processes.
                Return InternetExplorerClass.openBrowsers().Count
            End Get
        End Property

        Public Function Item(Optional ByVal index As Object = Nothing) As Object Implements IShellWindows.Item
            Dim browsers As ArrayList = InternetExplorerClass.openBrowsers()
            Dim i As Integer = CInt(If(index, 0))
            If i < 0 OrElse i >= browsers.Count Then Return Nothing
            Return browsers(i)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return InternetExplorerClass.openBrowsers().GetEnumerator()
        End Function
    End Class

End Namespace

Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_BeforeNavigate2Event
        Public pDisp As Object
        Public uRL As Object
        Public flags As Object
        Public targetFrameName As Object
        Public postData As Object
        Public headers As Object
        Public cancel As Boolean

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object, ByVal flags As Object, ByVal targetFrameName As Object, ByVal postData As Object, ByVal headers As Object, ByVal cancel As Boolean)
            Me.pDisp = pDisp
            Me.uRL = uRL
            Me.flags = flags
            Me.targetFrameName = targetFrameName
            Me.postData = postData
            Me.headers = headers
            Me.cancel = cancel
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public pDisp As Object
        Public uRL As Object

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp As Object
        Public uRL As Object

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NewWindow2Event
        Public ppDisp As Object
        Public cancel As Boolean

        Public Sub New(ByVal ppDisp As Object, ByVal cancel As Boolean)
            Me.ppDisp = ppDisp
            Me.cancel = cancel
        End Sub
    End Class

    Public Delegate Sub DWebBrowserEvents2_BeforeNavigate2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
    Public Delegate Sub DWebBrowserEvents2_NavigateComplete2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
    Public Delegate Sub DWebBrowserEvents2_NewWindow2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NewWindow2Event)

    ''' <summary>
    ''' The browser control: a hidden control holding one browser of this process (no window of its
    ''' own, not in ShellWindows). Its events come on the thread that created the control, as an
    ''' ActiveX control's do.
    ''' </summary>
    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>
        ''' The class derives from a plain Control and declares only these four events. The
        ''' generated AxWebBrowser wrapper derives from AxHost and passes on all of the browser's
        ''' events.
        ''' </summary>
        Public Event BeforeNavigate2 As DWebBrowserEvents2_BeforeNavigate2EventHandler
        Public Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler
        Public Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler
        Public Event NewWindow2 As DWebBrowserEvents2_NewWindow2EventHandler

        Private mContainingControl As ContainerControl
        Private mOcxState As AxHost.State
        Private WithEvents mBrowser As SHDocVw.InternetExplorerClass
        ' Reaches the creating thread whether or not this control has its own handle yet.
        Private mMarshal As Control

        Public Sub New()
            mMarshal = New Control
            mMarshal.CreateControl()
            mBrowser = New SHDocVw.InternetExplorerClass(Me)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property ContainingControl() As ContainerControl
            Get
                Return mContainingControl
            End Get
            Set(ByVal value As ContainerControl)
                mContainingControl = value
            End Set
        End Property

        Public Property OcxState() As AxHost.State
            Get
                Return mOcxState
            End Get
            Set(ByVal value As AxHost.State)
                ' The state is only stored here, and nothing applies it to the browser. AxHost's
                ' OcxState carries the control's saved properties, which the real wrapper restores
                ' into the control.
                mOcxState = value
            End Set
        End Property

        ''' <summary>
        ''' The browser object inside the control.
        ''' </summary>
        Public Function GetOcx() As Object
            Return mBrowser
        End Function

        Public Overridable ReadOnly Property Application() As Object
            Get
                Return mBrowser
            End Get
        End Property

        Public Overridable ReadOnly Property Document() As Object
            Get
                Return mBrowser.Document
            End Get
        End Property

        Public Overridable ReadOnly Property LocationURL() As String
            Get
                Return mBrowser.LocationURL
            End Get
        End Property

        Public Overridable Property RegisterAsBrowser() As Boolean
            Get
                Return mBrowser.RegisterAsBrowser
            End Get
            Set(ByVal value As Boolean)
                mBrowser.RegisterAsBrowser = value
            End Set
        End Property

        Public Overridable Property Silent() As Boolean
            Get
                Return mBrowser.Silent
            End Get
            Set(ByVal value As Boolean)
                mBrowser.Silent = value
            End Set
        End Property

        Public Overridable Sub Navigate2(ByRef URL As Object, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
            mBrowser.Navigate2(URL, Flags, TargetFrameName, PostData, Headers)
        End Sub

        Public Overridable Sub [Stop]()
            mBrowser.Stop()
        End Sub

        ''' <summary>
        ''' Runs raise on the creating thread and waits for it.
        ''' </summary>
        Private Sub onCreatingThread(ByVal raise As MethodInvoker)
            If mMarshal.InvokeRequired Then
                mMarshal.Invoke(raise)
            Else
                raise()
            End If
        End Sub

        Private Sub mBrowser_BeforeNavigate2(ByVal pDisp As Object, ByRef URL As Object, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object, ByRef Cancel As Boolean) Handles mBrowser.BeforeNavigate2
            Dim e As New DWebBrowserEvents2_BeforeNavigate2Event(pDisp, URL, Flags, TargetFrameName, PostData, Headers, Cancel)
            onCreatingThread(Sub() RaiseEvent BeforeNavigate2(Me, e))
            Cancel = e.cancel
        End Sub

        Private Sub mBrowser_NavigateComplete2(ByVal pDisp As Object, ByRef URL As Object) Handles mBrowser.NavigateComplete2
            Dim e As New DWebBrowserEvents2_NavigateComplete2Event(pDisp, URL)
            onCreatingThread(Sub() RaiseEvent NavigateComplete2(Me, e))
        End Sub

        Private Sub mBrowser_DocumentComplete(ByVal pDisp As Object, ByRef URL As Object) Handles mBrowser.DocumentComplete
            Dim e As New DWebBrowserEvents2_DocumentCompleteEvent(pDisp, URL)
            onCreatingThread(Sub() RaiseEvent DocumentComplete(Me, e))
        End Sub

        Private Sub mBrowser_NewWindow2(ByRef ppDisp As Object, ByRef Cancel As Boolean) Handles mBrowser.NewWindow2
            Dim e As New DWebBrowserEvents2_NewWindow2Event(ppDisp, Cancel)
            onCreatingThread(Sub() RaiseEvent NewWindow2(Me, e))
            ppDisp = e.ppDisp
            Cancel = e.cancel
        End Sub

    End Class

End Namespace
