' Runs a slideshow project: slides are loaded into lvSlides with each Slide object kept in its
' row's Tag, played in list order, and results appended as rows in lvReport. The state property is
' the shared switch: setting it updates the command controls and the caption. The play, browse and
' parse loops poll state while pumping messages with DoEvents and Sleep(10), so a Stop from the UI
' ends them. Browse slides go through an Internet Explorer automation object whose
' NavigateComplete2 and NavigateError events set flags and a status code that browseSlide reads.
' Request and Download slides go through HttpWebRequest in downloadSlide. A project must exist
' before record, play or createBrowser run, since they read its modes and settings.
Imports System.Threading.Thread

Imports Microsoft.Win32
Imports System.IO

Imports SHDocVw
Imports mshtml

Imports webdoctor.project
Imports webdoctor.Tools

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reports mLoading, which the Shown handler sets to False once it has opened or created the
    ''' project.
    ''' </summary>
    Public ReadOnly Property loading() As Boolean
        Get
            Return mLoading
        End Get
    End Property

    ''' <summary>
    ''' Setting this before the form is shown makes the Shown handler open and play that file; the
    ''' setter itself loads nothing.
    ''' </summary>
    Public Property filename() As String
        Get
            Return mFilename
        End Get
        Set(ByVal Value As String)
            mFilename = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the project with an empty one and clears the file name, both lists and the property
    ''' grid target, so the caption reads as a new file.
    ''' </summary>
    Private Sub newSlideshow()
        mSlideshow = New project.Project
        mFilename = Nothing

        lvSlides.Items.Clear()
        lvReport.Items.Clear()

        PropertyGrid1.SelectedObject = mSlideshow
        PropertyGrid1.Refresh()

        setCaption()
    End Sub

    ''' <summary>
    ''' Rebuilds lvSlides from the loaded slide array and skips Nothing entries. The closing status
    ''' text reports the list count, so after a failed load it shows the previous project's count.
    ''' </summary>
    Private Sub openSlideshow(ByVal filename As Object)
        sbpMain.Text = "Loading file : " & filename & "..."
        ' If loading fails, the current project, its file name and both lists are kept.
        Dim mySlideshow As project.Project = project.Project.load(filename)
        If Not mySlideshow Is Nothing Then
            lvSlides.Items.Clear()
            lvReport.Items.Clear()
            mFilename = filename
            mSlideshow = mySlideshow
            ' A project with no slide array loads as an empty list rather than failing.
            If Not mSlideshow.Slides Is Nothing Then
                Dim slide As project.Slide
                For Each slide In mSlideshow.Slides
                    If Not slide Is Nothing Then
                        Me.addSlide(slide)
                    End If
                Next
            End If

            PropertyGrid1.SelectedObject = mSlideshow
            PropertyGrid1.Refresh()
        End If
        setCaption()
        sbpMain.Text = lvSlides.Items.Count & " slides loaded."
    End Sub

    ''' <summary>
    ''' The Slides array is rebuilt from the list, so order, additions and removals come from
    ''' lvSlides. With 3 rows, slides(2) gives slots 0 to 2; with no rows, slides(-1) gives a
    ''' zero-length array.
    ''' </summary>
    Private Sub saveSlideshow(ByVal filename As String)
        sbpMain.Text = "Saving file : " & filename & "..."

        Dim item As ListViewItem
        Dim slides(lvSlides.Items.Count - 1) As project.Slide
        mSlideshow.Slides = slides

        For Each item In lvSlides.Items
            ' item.Index is the row's position in the list, so each Tag lands in the slot matching
            ' its row.
            mSlideshow.Slides(item.Index) = item.Tag
        Next

        ' mFilename changes only on a successful save, so a failed save keeps the old name in the
        ' caption.
        If mSlideshow.save(filename) Then
            mFilename = filename
            sbpMain.Text = "File saved."
        Else
            sbpMain.Text = "File not saved."
        End If

        setCaption()
    End Sub

    ''' <summary>
    ''' mFilename = Nothing is a VB string comparison, so an empty name also counts as a new file.
    ''' </summary>
    Private Sub setCaption()
        Dim filename As String

        If mFilename = Nothing Then
            filename = "(new file)"
        Else
            filename = "(" & mFilename & ")"
        End If

        Select Case state
            Case ProjectState.Playing
                Me.Text = "Playing " & filename
                Me.Text = Me.Text + "  - started " & mTimeStarted & ")"
            Case ProjectState.Recording
                Me.Text = "Recording " & filename
            Case ProjectState.Scanning
                Me.Text = "Scanning..."
            Case ProjectState.Stopped
                Me.Text = "WebDoctor Project " & filename
        End Select
    End Sub

    ''' <summary>
    ''' Starts a visible Internet Explorer only when none is held, then places it by the project's
    ''' PlayMode, so mSlideshow must already be set.
    ''' </summary>
    Private Sub createBrowser()
        If mIE Is Nothing Then
            mIE = New InternetExplorerClass
            mIE.Visible = True
            Me.setBrowserMode(mSlideshow.PlayMode)

        End If
    End Sub

    ''' <summary>
    ''' Any exception from Quit is ignored, and mIE is cleared in every case, so the next
    ''' createBrowser starts a new instance.
    ''' </summary>
    Private Sub closeBrowser()
        Try
            If Not mIE Is Nothing Then
                mIE.Quit()
            End If
        Catch ex As Exception

        Finally
            mIE = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing while no browser is held. Maximized, FullScreen and TheaterMode also minimize
    ''' this form, and ArrangeWindows reuses the menu handler with Nothing arguments.
    ''' </summary>
    Private Sub setBrowserMode(ByVal mode As project.Project.BrowserMode)
        If Not mIE Is Nothing Then
            Select Case mode
                Case project.Project.BrowserMode.ArrangeWindows
                    mnuArrangeWindows_Click(Nothing, Nothing)
                Case project.Project.BrowserMode.Normal
                    WindowsManager.ShowWindow(mIE.hwnd)
                Case project.Project.BrowserMode.Maximized
                    Me.WindowState = FormWindowState.Minimized
                    WindowsManager.showWindowMaximized(mIE.hwnd)
                Case project.Project.BrowserMode.FullScreen
                    Me.WindowState = FormWindowState.Minimized
                    mIE.FullScreen = True
                Case project.Project.BrowserMode.TheaterMode
                    Me.WindowState = FormWindowState.Minimized
                    mIE.TheaterMode = True

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each of the four states sets the same nine controls, a toolbar button, menu item and context
    ''' item for each of Record, Play and Stop. Only Stopped enables Record and Play and disables
    ''' Stop; the other three states do the reverse. The caption is refreshed last because
    ''' setCaption reads this state.
    ''' </summary>
    Property state() As ProjectState
        Get
            Return mState
        End Get
        Set(ByVal Value As ProjectState)
            mState = Value

            Select Case (mState)
                Case ProjectState.Recording
                    sbpMain.Text = "Recording..."
                    tbbRecord.Enabled = False
                    mnuRecord.Enabled = False
                    ctxRecord.Enabled = False

                    tbbPlay.Enabled = False
                    mnuPlay.Enabled = False
                    ctxPlay.Enabled = False

                    tbbStop.Enabled = True
                    mnuStop.Enabled = True
                    ctxStop.Enabled = True

                Case ProjectState.Stopped
                    sbpMain.Text = "Ready."
                    tbbRecord.Enabled = True
                    mnuRecord.Enabled = True
                    ctxRecord.Enabled = True

                    tbbPlay.Enabled = True
                    mnuPlay.Enabled = True
                    ctxPlay.Enabled = True

                    tbbStop.Enabled = False
                    mnuStop.Enabled = False
                    ctxStop.Enabled = False

                Case ProjectState.Playing
                    sbpMain.Text = "Playing..."
                    tbbRecord.Enabled = False
                    mnuRecord.Enabled = False
                    ctxRecord.Enabled = False

                    tbbPlay.Enabled = False
                    mnuPlay.Enabled = False
                    ctxPlay.Enabled = False

                    tbbStop.Enabled = True
                    mnuStop.Enabled = True
                    ctxStop.Enabled = True

                Case ProjectState.Scanning
                    sbpMain.Text = "Scanning..."
                    tbbRecord.Enabled = False
                    mnuRecord.Enabled = False
                    ctxRecord.Enabled = False

                    tbbPlay.Enabled = False
                    mnuPlay.Enabled = False
                    ctxPlay.Enabled = False

                    tbbStop.Enabled = True
                    mnuStop.Enabled = True
                    ctxStop.Enabled = True

            End Select

            Me.setCaption()
        End Set
    End Property

    ''' <summary>
    ''' Registers the form with the main window and enters Stopped so the command controls start
    ''' idle. It also docks ProgressBar1 into stbMain through a StatusBarChild. The project is
    ''' created or opened later, in the Shown handler.
    ''' </summary>
    Private Sub frmProject_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Slide)
        state = ProjectState.Stopped

        sbcProgressBar = New StatusBarChild(ProgressBar1, stbMain, 1, 0)
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0

        PropertyGrid1.HelpVisible = True
        PropertyGrid1.ToolbarVisible = True

        Show()
        Refresh()
    End Sub

    Private Sub frmProject_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' A file name assigned before the form loads is opened and played at once, once Mono has
        ' put the window on screen: it maps a form only after its Load. One that fails to load
        ' leaves a new project, as File > New gives it.
        If mFilename = Nothing Then
            Me.newSlideshow()
        Else
            openSlideshow(mFilename)
            If mSlideshow Is Nothing Then
                Me.newSlideshow()
            Else
                createBrowser()
                play(False)
            End If
        End If
        ' Cleared on both paths only after any autoplay has ended, because play returns only when
        ' the run reaches Stopped.
        mLoading = False
    End Sub

    ''' <summary>
    ''' Undoes the addWindow registration made in Load.
    ''' </summary>
    Private Sub frmProject_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    ''' <summary>
    ''' Builds a row with columns for URL, status, target, post data, headers and flags, then two
    ''' columns starting as (unknown) and empty. The Slide is kept in Tag so save and play read the
    ''' object rather than the text. Images 15, 16 and 17 go with Browse, Request and Download.
    ''' </summary>
    Public Function addSlide(ByVal slide As project.Slide) As ListViewItem
        Dim item As New ListViewItem(slide.URL)
        item.SubItems.Add("Waiting")
        item.SubItems.Add(slide.Target)
        item.SubItems.Add(slide.PostData)
        item.SubItems.Add(slide.Headers)
        item.SubItems.Add(slide.Flags)
        item.SubItems.Add("(unknown)")
        item.SubItems.Add("")

        Select Case slide.Action
            Case webdoctor.project.Slide.SlideAction.Browse
                item.ImageIndex = 15
            Case webdoctor.project.Slide.SlideAction.Download
                item.ImageIndex = 17
            Case webdoctor.project.Slide.SlideAction.Request
                item.ImageIndex = 16
        End Select
        item.Checked = True
        item.Tag = slide

        ' Concatenating with an empty string turns a Nothing target into one that Trim can handle;
        ' a slide with a target is indented by three spaces.
        Dim target As String = "" & slide.Target
        If target.Trim <> "" Then
            item.Text = "   " & item.Text
        End If
        lvSlides.Items.Add(item)

        Return item
    End Function

    ''' <summary>
    ''' Appends one result row stamped with the current time as hours, minutes, seconds and
    ''' milliseconds, for instance 14:05:09.042.
    ''' </summary>
    Public Sub addReport(ByVal slide As project.Slide, ByVal statusCode As String, ByVal statusDescription As String, ByVal contentSize As Long, ByVal navigationTime As TimeSpan, ByVal documentTime As TimeSpan)
        Dim item As ListViewItem
        Dim dtNow As Date = Now
        item = lvReport.Items.Add(dtNow.Hour.ToString("00") & ":" & dtNow.Minute.ToString("00") & ":" & dtNow.Second.ToString("00") & "." & dtNow.Millisecond.ToString("000"))
        item.SubItems.Add(statusCode)
        ' With no description, the numeric code is shown as its HttpStatusCode name: 404 gives
        ' NotFound and 200 gives OK. A code with no named member prints as its number.
        If statusDescription Is Nothing Then
            Dim status As System.Net.HttpStatusCode = CInt(statusCode)
            item.SubItems.Add(status.ToString)
        Else
            item.SubItems.Add(statusDescription)
        End If
        item.SubItems.Add(slide.URL)
        ' Sizes are shown in kilobytes with thousands separators: 5120 bytes gives 5 kb, and
        ' 2,560,000 gives 2,500 kb. Zero or a negative length, as HttpWebResponse reports for an
        ' unknown length, shows unknown.
        If contentSize <= 0 Then
            item.SubItems.Add("unknown")
        Else
            item.SubItems.Add((contentSize / 1024).ToString("#,###") + " kb")
        End If
        ' Times are seconds with three decimals, so 1,234 ms shows 1.234. A TimeSpan passed as
        ' Nothing is zero and shows 0.000, as downloadSlide passes for the document time.
        item.SubItems.Add((navigationTime.TotalMilliseconds / 1000).ToString("0.000"))
        item.SubItems.Add((documentTime.TotalMilliseconds / 1000).ToString("0.000"))

        Select Case slide.Action
            Case webdoctor.project.Slide.SlideAction.Browse
                item.ImageIndex = 15
            Case webdoctor.project.Slide.SlideAction.Download
                item.ImageIndex = 17
            Case webdoctor.project.Slide.SlideAction.Request
                item.ImageIndex = 16
        End Select
        item.Tag = slide
    End Sub

#Region "  New, Start, Stop  "

    ''' <summary>
    ''' Attaches a browser through the attach menu handler when none is held, and returns quietly if
    ''' that still leaves none. Otherwise it applies RecordMode and enters Recording.
    ''' </summary>
    Public Sub [record]()
        If mIE Is Nothing Then
            mnuAttachBrowser_Click(Nothing, Nothing)
        End If
        If mIE Is Nothing Then
            Return
        End If

        setBrowserMode(mSlideshow.RecordMode)

        state = ProjectState.Recording
    End Sub

    ''' <summary>
    ''' Aborts the work thread if one exists, then enters Stopped. The play and browse loops check
    ''' that state on each pass and exit at their next message pump.
    ''' </summary>
    Public Sub [stop]()
        If mWorkThread Is Nothing = False Then
            mWorkThread.Abort()
            mWorkThread = Nothing
        End If
        state = ProjectState.Stopped
    End Sub

    ''' <summary>
    ''' Fetches a Request or Download slide with the project's redirect, agent, accept, referer and
    ''' timeout settings and the form's shared cookie container, so cookies carry across slides.
    ''' When download is True the body is saved under DownloadDirectory. While Playing, a report row
    ''' is added whether or not the request failed. The response it returns has already been closed
    ''' in the Finally block.
    ''' </summary>
    Private Function downloadSlide(ByVal slide As project.Slide, ByVal download As Boolean) As System.Net.HttpWebResponse
        Dim statusCode As Integer = 0
        Dim statusDescription As String = ""
        Dim contentSize As Long = 0
        Dim filename, dir, segment As String
        Dim mywebrequest As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse = Nothing
        Dim byteRead() As Byte
        Dim readed As Integer
        Dim totalReaded As Long

        ' Navigation time runs from here to the response or HTTP error, so it includes writing any
        ' post data.
        Me.mNavigationStartTime = Now.TimeOfDay
        Me.mNavigationCompleteTime = Nothing
        Try
            sbpMain.Text = "Creating request..."
            mywebrequest = System.Net.WebRequest.Create(slide.URL)
            ' Without a proxy from proxyManager, the request keeps its default proxy.
            If Not proxyManager.proxy Is Nothing Then
                mywebrequest.Proxy = proxyManager.proxy
            End If
            mywebrequest.Credentials = System.Net.CredentialCache.DefaultCredentials

            mywebrequest.AllowAutoRedirect = mSlideshow.AllowAutoRedirect
            mywebrequest.UserAgent = mSlideshow.UserAgent
            mywebrequest.Accept = mSlideshow.Accept
            mywebrequest.Referer = mSlideshow.Referer
            mywebrequest.Timeout = mSlideshow.Timeout
            mywebrequest.CookieContainer = mCookiesContainer

            ' Any non-empty PostData makes the request a form-encoded POST; otherwise it is a GET.
            If slide.PostData <> "" Then
                mywebrequest.Method = "POST"
                sbpMain.Text = "Posting data..."
                mywebrequest.AllowWriteStreamBuffering = True
                mywebrequest.ContentType = "application/x-www-form-urlencoded"
                mywebrequest.SendChunked = True
                ' The slide keeps one character per byte, so the string length equals the byte count.
                mywebrequest.ContentLength = slide.PostData.Length
                If slide.PostData.Length > 0 Then
                    Dim postData As Byte() = slide.getPostDataAsBytes()
                    ' Under Mono a chunked write waits for work that it posts to the main window's
                    ' thread, which is this one: it is written with no context to post to.
                    Dim context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
                    Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
                    Try
                        Dim requestStream As System.IO.Stream = mywebrequest.GetRequestStream
                        requestStream.Write(postData, 0, postData.Length)
                        requestStream.Close()
                    Finally
                        Threading.SynchronizationContext.SetSynchronizationContext(context)
                    End Try
                End If
            Else
                mywebrequest.Method = "GET"
            End If

            sbpMain.Text = "Sendind request..."
            response = Nothing
            Try
                response = mywebrequest.GetResponse
            Catch ex As System.Net.WebException
                ' A WebException carrying an HTTP response, such as a 404, is recorded as a status
                ' rather than an error, and closed. Without a response it is rethrown to the outer
                ' Catch. In both cases response stays Nothing, so nothing is downloaded.
                Dim errorResponse As System.Net.HttpWebResponse = ex.Response
                If errorResponse Is Nothing Then Throw
                statusCode = errorResponse.StatusCode
                statusDescription = errorResponse.StatusDescription & " (" & errorResponse.Server & ")"
                errorResponse.Close()
            End Try
            Me.mNavigationCompleteTime = Now.TimeOfDay

            sbpMain.Text = "Response received..."
            If response Is Nothing = False Then
                statusCode = response.StatusCode
                statusDescription = response.StatusDescription
                contentSize = response.ContentLength
                If download = True Then
                    ' The folder is DownloadDirectory\host followed by every path segment that
                    ' ends in a slash. For host h and path /a/b/page.htm the segments are /, a/,
                    ' b/ and page.htm, so dir becomes DownloadDirectory\h/a/b/.
                    dir = mSlideshow.DownloadDirectory + "\" + mywebrequest.Address.Host
                    For i As Integer = 0 To mywebrequest.Address.Segments.Length - 1
                        segment = mywebrequest.Address.Segments.GetValue(i)
                        If segment.EndsWith("/") Then
                            dir = dir + segment
                        End If
                    Next
                    ' GetAttr throws when the folder does not exist, and only then is MkDir
                    ' called.
                    Try
                        GetAttr(dir)
                    Catch err As Exception
                        MkDir(dir)
                    End Try
                    ' segment still holds the last path segment from the loop, so a URL ending in
                    ' a slash saves as default.
                    If segment.EndsWith("/") Then
                        filename = dir + "default"
                    Else
                        filename = dir + segment
                    End If

                    ' A time suffix keeps repeated downloads of one URL apart: page.htm fetched at
                    ' 14:05:09.042 becomes page.htm.140509042. The content type's extension is
                    ' then added unless the name already ends with it, compared without case.
                    filename = filename + "." + Now.Hour.ToString("00") + Now.Minute.ToString("00") + Now.Second.ToString("00") + Now.Millisecond.ToString("000")

                    Dim extension As String = HTTP.getContentTypeExtension(response.ContentType)
                    If filename.ToUpper.EndsWith(extension.ToUpper) = False Then filename = filename & extension

                    Dim input As BinaryReader = Nothing
                    Dim output As BinaryWriter = Nothing
                    sbpMain.Text = "Downloading..."
                    Try
                        input = New BinaryReader(response.GetResponseStream)
                        output = New BinaryWriter(New IO.FileStream(filename, IO.FileMode.Create))

                        ' ReDim byteRead(256) makes 257 bytes, of which 256 are filled per read; a
                        ' read of 0 marks the end of the stream.
                        ReDim byteRead(256)
                        readed = input.Read(byteRead, 0, 256)
                        totalReaded = 0
                        ' With a known length the progress bar counts bytes up to contentSize;
                        ' otherwise it is hidden and the progress pane shows (Unknown size).
                        If contentSize > 0 Then
                            ProgressBar1.Visible = True
                            ProgressBar1.Maximum = contentSize
                            ProgressBar1.Value = 0
                            sbpProgress.Text = ""
                        Else
                            ProgressBar1.Visible = False
                            sbpProgress.Text = "(Unknown size)"
                        End If
                        sbcProgressBar.Resize()
                        stbMain.Refresh()
                        Me.Refresh()
                        ' Messages are pumped before and during the copy so the form keeps
                        ' repainting while the file is written.
                        Application.DoEvents()
                        While readed > 0
                            Application.DoEvents()
                            output.Write(byteRead, 0, readed)
                            readed = input.Read(byteRead, 0, 256)
                            totalReaded = totalReaded + readed
                            If contentSize > 0 Then
                                ProgressBar1.Value = totalReaded
                            End If
                        End While
                    Catch ex As Exception
                        Throw ex

                    Finally
                        If Not input Is Nothing Then input.Close()
                        If Not output Is Nothing Then output.Close()
                        sbpProgress.Text = ""
                        ProgressBar1.Visible = False
                    End Try

                End If
            End If
        Catch ex As Exception
            ' An exception before any status code uses its message as the report description. An
            ' error after a response keeps the HTTP status text. In both cases the message is also
            ' shown in a box.
            If statusCode = 0 Then
                statusDescription = ex.Message
            End If
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            If response Is Nothing = False Then
                sbpMain.Text = "Closing response..."
                response.Close()
            End If
        End Try

        ' Only a Playing run adds a report row, so a slide that finishes after Stop adds none.
        Select Case state
            Case ProjectState.Playing
                addReport(slide, statusCode, statusDescription, contentSize, Me.mNavigationCompleteTime.Subtract(Me.mNavigationStartTime), Nothing)
        End Select
        sbpMain.Text = "Ready."
        Return response
    End Function

    ''' <summary>
    ''' Navigates the browser to a Browse slide and waits for mDocumentComplete while pumping
    ''' messages. It then reports navigation and document times and the status from NavigateError,
    ''' 200 by default. It returns False when no browser can be attached, the URL is Nothing, or a
    ''' javascript URL is skipped because PlayJavascript is off; play then skips the delay.
    ''' </summary>
    Private Function browseSlide(ByVal slide As project.Slide) As Boolean
        If mIE Is Nothing Then
            mnuAttachBrowser_Click(Nothing, Nothing)
        End If
        If mIE Is Nothing Then
            Return False
        End If

        sbpMain.Text = "Browsing : " & slide.URL & " ..."


        If slide.URL Is Nothing Then
            Return False
        ElseIf slide.URL.Trim.ToUpper.StartsWith("JAVASCRIPT") Then
            If mSlideshow.PlayJavascript Then
                mIE.Navigate2(slide.URL, slide.Flags, slide.Target, slide.getPostDataAsBytes, slide.Headers)
            Else
                Return False
            End If
        Else
            mNavigationComplete = False
            mDocumentComplete = False
            mStatusCode = 200

            Me.mNavigationStartTime = Now.TimeOfDay
            Me.mNavigationCompleteTime = Nothing
            Me.mDocumentStartTime = Now.TimeOfDay
            Me.mDocumentCompleteTime = Nothing

            ' The target is stored trimmed and upper-cased, with Nothing becoming empty.
            ' mPDispTarget is cleared, and NavigateComplete2 counts an event only when its pDisp
            ' is that same object.
            Me.mCurrentTarget = ("" & slide.Target).Trim.ToUpper
            Me.mPDispTarget = Nothing
            mIE.Navigate2(slide.URL, slide.Flags, slide.Target, slide.getPostDataAsBytes, slide.Headers)


            ' The wait ends when the document completes or state becomes Stopped. It has no time
            ' limit of its own, so a page that never completes holds here until Stop.
            While (Not (mDocumentComplete) And state <> ProjectState.Stopped)
                Application.DoEvents()
                Sleep(10)
            End While

            ' If the loop ended without a flag being set, that end time is taken as now, so the
            ' report never subtracts from a cleared value.
            If Not (mNavigationComplete) Then Me.mNavigationCompleteTime = Now.TimeOfDay

            If Not (mDocumentComplete) Then Me.mDocumentCompleteTime = Now.TimeOfDay

            Select Case state
                Case ProjectState.Playing
                    addReport(slide, mStatusCode, Nothing, 0, Me.mNavigationCompleteTime.Subtract(Me.mNavigationStartTime), Me.mDocumentCompleteTime.Subtract(Me.mDocumentStartTime))
            End Select
        End If
        Return True
    End Function

    ''' <summary>
    ''' Prepares the same flags and times as browseSlide but waits only for navigation, not the
    ''' document, and adds no report row. It creates a browser when needed instead of attaching one.
    ''' </summary>
    Private Sub parseSlide(ByVal slide As project.Slide)
        createBrowser()

        sbpMain.Text = "Parsing : " & slide.URL & " ..."
        mNavigationComplete = False
        mDocumentComplete = False
        mStatusCode = 200

        Me.mNavigationStartTime = Now.TimeOfDay
        Me.mNavigationCompleteTime = Nothing
        Me.mDocumentStartTime = Now.TimeOfDay
        Me.mDocumentCompleteTime = Nothing

        Me.mCurrentTarget = ("" & slide.Target).Trim.ToUpper
        Me.mPDispTarget = Nothing
        mIE.Navigate2(slide.URL, slide.Flags, slide.Target, slide.getPostDataAsBytes, slide.Headers)
        While (Not (mNavigationComplete) And state <> ProjectState.Stopped)
            Application.DoEvents()
            Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Plays either the selected rows or all rows in list order, and does nothing when that set is
    ''' empty. Each row's status moves through Waiting, an action word and Complete. With Loop set
    ''' the set is replayed until Stop, and the run always ends in Stopped.
    ''' </summary>
    Public Sub play(ByVal selectedItems As Boolean)
        Dim slides As New Collection
        Dim item As ListViewItem

        If selectedItems Then
            If lvSlides.SelectedItems.Count = 0 Then Return
            For Each item In lvSlides.SelectedItems
                slides.Add(item, Nothing, Nothing, Nothing)
            Next
        Else
            If lvSlides.Items.Count = 0 Then Return
            For Each item In lvSlides.Items
                slides.Add(item, Nothing, Nothing, Nothing)
            Next
        End If
        state = ProjectState.Playing

        For Each item In slides
            item.SubItems(1).Text = "Waiting"
            item.Selected = False
        Next

        Do
            For Each item In slides
                Dim slide As project.Slide = item.Tag
                item.Selected = True
                item.EnsureVisible()

                ' The counter shows the row's position in the whole list, not in the played set:
                ' playing only the fifth of 12 rows shows 5/12.
                sbpCounter.Text = item.Index + 1 & "/" & lvSlides.Items.Count
                Application.DoEvents()
                Dim wasBrowsedOK As Boolean = False
                Select Case slide.Action
                    Case webdoctor.project.Slide.SlideAction.Browse
                        item.SubItems(1).Text = "Browsing"
                        wasBrowsedOK = browseSlide(slide)
                    Case webdoctor.project.Slide.SlideAction.Request
                        item.SubItems(1).Text = "Requesting"
                        downloadSlide(slide, False)
                    Case webdoctor.project.Slide.SlideAction.Download
                        item.SubItems(1).Text = "Downloading"
                        downloadSlide(slide, True)
                End Select
                item.SubItems(1).Text = "Complete"
                ' The delay applies only to a Browse slide that browseSlide reported as done, and
                ' only when Delay is positive. With Delay 3, Timer1 runs until mTicks reaches 4.
                If slide.Action = project.Slide.SlideAction.Browse And wasBrowsedOK AndAlso mSlideshow.Delay > 0 Then
                    mTicks = 0
                    Timer1.Enabled = True
                    While mTicks <= mSlideshow.Delay And state = ProjectState.Playing
                        Application.DoEvents()
                        Sleep(10)
                    End While
                    Timer1.Enabled = False
                End If
                item.Selected = False
                ' Stop ends the current pass at once, and the outer Loop While then ends because
                ' state is no longer Playing.
                If state = ProjectState.Stopped Then Exit For
            Next
        Loop While mSlideshow.Loop And state = ProjectState.Playing
        state = ProjectState.Stopped
    End Sub

#End Region

    ''' <summary>
    ''' A double-click runs the same handler as the edit slides menu command.
    ''' </summary>
    Private Sub lvSlides_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSlides.DoubleClick
        mnuEditSlides_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Counts a navigation as complete only while Playing or Scanning, and only for the object held
    ''' in mPDispTarget. Completions for other frames do not end the wait in parseSlide.
    ''' </summary>
    Private Sub mIE_NavigateComplete2(ByVal pDisp As Object, ByRef URL As Object) Handles mIE.NavigateComplete2
        Select Case state
            Case ProjectState.Playing, ProjectState.Scanning
                If pDisp Is Me.mPDispTarget Then
                    mNavigationComplete = True
                    mNavigationCompleteTime = Now.TimeOfDay
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Keeps the status code of the last failed navigation in any state; pDisp is not checked, so
    ''' an error from any frame counts. browseSlide resets the code to 200 before each navigation
    ''' and reports it afterwards.
    ''' </summary>
    Private Sub mIE_NavigateError(ByVal pDisp As Object, ByRef URL As Object, ByRef Frame As Object, ByRef StatusCode As Object, ByRef Cancel As Boolean) Handles mIE.NavigateError
        Me.mStatusCode = StatusCode
    End Sub


End Class
