Imports System.Reflection
Imports webdoctor
Imports webdoctor.project

''' <summary>
''' The project window as the program starts it (WindowsManager.openProject / newProject: a
''' frmProject shown on the asking thread), with pages served on 127.0.0.1 and the stand-in browser.
''' </summary>
Public Class ProjectWindowTests

    Public Sub New()
        ' xUnit builds a new instance for each test, but mainWindow is shared, so a main window is
        ' created only when none exists yet.
        If WindowsManager.mainWindow Is Nothing Then WindowsManager.mainWindow = New frmShells
    End Sub

    Private Shared Function newSlide(ByVal url As String, ByVal action As Slide.SlideAction) As Slide
        ' Assigns the function's name as its return variable: flags 0, empty target and headers,
        ' no post data.
        newSlide = New Slide(url, 0, "", Nothing, "")
        newSlide.Action = action
    End Function

    Private Shared Function column(ByVal lv As ListView, ByVal index As Integer) As String()
        ' Returns one cell per row in the list's current order. Index 0 is the item's own text.
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(index).Text).ToArray()
    End Function

    ''' <summary>
    ''' Closes each message box the program shows, as its OK button would, counting them in Tag.
    ''' </summary>
    Private Shared Function closeMessageBoxes() As Timer
        ' Tag starts as the Integer 0. A WinForms Timer ticks on this thread, so it also ticks
        ' inside the modal loop a message box runs while the program waits on it.
        Dim t As New Timer With {.Interval = 100, .Tag = 0}
        AddHandler t.Tick, Sub()
                               ' The box is found by its type name rather than by a type
                               ' reference. ToArray copies the matches first, because closing a
                               ' form changes OpenForms while it is being enumerated.
                               For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
                                   box.Close()
                                   ' Tag is an Object, so += is late-bound and stores the new
                                   ' count boxed.
                                   t.Tag += 1
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Closes the window and the stand-in browsers left open.
    ''' </summary>
    Private Shared Sub closeAll(ByVal frm As frmProject)
        If frm IsNot Nothing Then frm.Close()
        ' Quits every browser ShellWindows lists, including ones the test opened itself.
        For Each ie As SHDocVw.InternetExplorer In New SHDocVw.ShellWindowsClass
            ie.Quit()
        Next
        ' They are gone before the runner unloads the tests.
        TestServer.WaitFor(Function() (frm Is Nothing OrElse frm.IsDisposed) AndAlso New SHDocVw.ShellWindowsClass().Count = 0)
        ' The condition never holds, so this simply pumps messages for one full second and lets
        ' pending close work finish.
        TestServer.WaitFor(Function() False, 1)
    End Sub

    <Fact>
    Public Sub OpeningAProjectPlaysItsSlides()
        ' What the server got for each POST: body, User-Agent and Cookie header.
        Dim posts As New Collections.Generic.List(Of String)
        ' The responder runs on the server's thread, so the shared list is locked. Only POSTs
        ' record their body, path, User-Agent and Cookie header.
        Using server As New TestServer(Function(path, req)
                                           If req.HttpMethod = "POST" Then
                                               SyncLock posts
                                                   posts.Add(path & " " & New IO.StreamReader(req.InputStream).ReadToEnd() & " " & req.UserAgent & " " & req.Headers("Cookie"))
                                               End SyncLock
                                           End If
                                           Select Case path
                                               Case "/page.html" : Return TestServer.Page("<html><body>page</body></html>")
                                               Case "/notes.txt" : Return Tuple.Create(200, "text/plain", "some notes")
                                               ' 2048 characters, which the report shows as "2 kb".
                                               Case "/login", "/form" : Return Tuple.Create(200, "text/plain", New String("x"c, 2048))
                                               Case Else : Return Tuple.Create(404, "text/html", "<html><body>none</body></html>")
                                           End Select
                                       End Function)
            ' Only the answer to /login sets session=42. The later requests are expected to send
            ' it back along with the page's cookies.
            server.Cookies("/login") = "session=42; path=/"
            ' The browsed page sets two cookies, which its document holds as "a=1; b=2".
            server.Cookies("/page.html") = "a=1; path=/, b=2; path=/"
            Dim p As New Project
            ' Five slides: a browse, a request for a path that answers 404, a GET request, a
            ' request with post data and a download with post data.
            p.Slides = New Slide() {newSlide(server.BaseUrl & "page.html", Slide.SlideAction.Browse), _
                                    newSlide(server.BaseUrl & "missing.html", Slide.SlideAction.Request), _
                                    newSlide(server.BaseUrl & "login", Slide.SlideAction.Request), _
                                    newSlide(server.BaseUrl & "form", Slide.SlideAction.Request), _
                                    newSlide(server.BaseUrl & "notes.txt", Slide.SlideAction.Download)}
            ' Slide 3 gets post data as a string and slide 4 as bytes, so both setters are
            ' exercised.
            p.Slides(3).PostData = "a=1&b=2"
            ' As a recorded post of UTF-8 form text: bytes above 127 are sent back as they came.
            p.Slides(4).setPostData(Text.Encoding.UTF8.GetBytes("c=" & ChrW(233)))
            p.UserAgent = "webdoctor-test"
            p.Delay = 0
            ' A GUID makes the download directory unique. The project file sits next to it, with
            ' the same name plus ".wdp".
            p.DownloadDirectory = IO.Path.Combine(IO.Path.GetTempPath(), "wdp" & Guid.NewGuid().ToString("N"))
            Dim file As String = p.DownloadDirectory & ".wdp"
            Assert.True(p.save(file))
            Dim frm As frmProject = Nothing
            Try
                ' Returns once the window has loaded, which for a project file is after playing it.
                frm = WindowsManager.openProject(file)
                ' Column 1 holds each slide's status in slide order, and only the missing page
                ' gives 404.
                Assert.Equal(New String() {"200", "404", "200", "200", "200"}, column(frm.lvReport, 1))
                Assert.Equal(p.Slides.Select(Function(s) s.URL).ToArray(), column(frm.lvReport, 3))
                ' Mono's HttpListener answers a chunked POST chunked, with no length: only the GET shows its size.
                Assert.Equal("2 kb", column(frm.lvReport, 4)(2))
                ' Exactly two POSTs are expected, form and then notes.txt. Each carries the
                ' project's User-Agent and the cookies "a=1; b=2" from the browsed page, followed
                ' by session=42 from /login.
                Assert.Equal(New String() {"/form a=1&b=2 " & p.UserAgent & " a=1; b=2; session=42", "/notes.txt c=" & ChrW(233) & " " & p.UserAgent & " a=1; b=2; session=42"}, posts.ToArray())
                ' Downloads go into a subfolder named after the host, and it must hold exactly one
                ' file.
                Dim saved() As String = IO.Directory.GetFiles(IO.Path.Combine(p.DownloadDirectory, "127.0.0.1"))
                Assert.Single(saved)
                ' The saved name keeps the original name, adds a nine-digit part and ends in
                ' ".txt".
                Assert.Matches("notes\.txt\.\d{9}\.txt$", saved(0))
                Assert.Equal("some notes", IO.File.ReadAllText(saved(0)))
            Finally
                closeAll(frm)
                IO.File.Delete(file)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PlayLoopsUntilStop()
        ' Every path gets the same page.
        Using server As New TestServer(Function(path, req) TestServer.Page("<html><body>page</body></html>"))
            Dim p As New Project
            p.Slides = New Slide() {newSlide(server.BaseUrl & "page.html", Slide.SlideAction.Request)}
            p.Delay = 0
            p.Loop = True
            Dim file As String = IO.Path.GetTempFileName()
            Assert.True(p.save(file))
            Dim frm As frmProject = Nothing
            Try
                frm = WindowsManager.newProject()
                ' openSlideshow is private and is reached by reflection to load the file as File >
                ' Open would.
                GetType(frmProject).GetMethod("openSlideshow", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {file})
                ' Play and Stop as their menu items do: the play pumps this thread's messages, so
                ' a timer presses Stop once three rows are reported.
                Dim t As New Timer With {.Interval = 50}
                AddHandler t.Tick, Sub()
                                       If frm.lvReport.Items.Count < 3 Then Return
                                       t.Stop()
                                       frm.mnuStop.PerformClick()
                                   End Sub
                t.Start()
                frm.mnuPlay.PerformClick()
                ' Waits both for the timer to have fired and for the window to report the Stopped
                ' state.
                Assert.True(TestServer.WaitFor(Function() Not t.Enabled AndAlso frm.state = frmProject.ProjectState.Stopped))
                t.Dispose()
                ' The row count is taken, then messages are pumped for a second. An unchanged
                ' count shows that no slide was reported after Stop.
                Dim rows As Integer = frm.lvReport.Items.Count
                TestServer.WaitFor(Function() False, 1)
                Assert.Equal(rows, frm.lvReport.Items.Count)
            Finally
                closeAll(frm)
                IO.File.Delete(file)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OpeningAfterAColumnClickListsEverySlideInThatColumnsOrder()
        Dim p As New Project
        ' Slides 1, 2 and 3 have the targets c, a and b, so sorting by target gives the order 2,
        ' 3, 1.
        p.Slides = New Slide() {New Slide("http://127.0.0.1/1", 0, "c", Nothing, ""), New Slide("http://127.0.0.1/2", 0, "a", Nothing, ""), New Slide("http://127.0.0.1/3", 0, "b", Nothing, "")}
        Dim file As String = IO.Path.GetTempFileName()
        Assert.True(p.save(file))
        Dim frm As frmProject = Nothing
        Try
            frm = WindowsManager.newProject()
            ' A click on the Target column header, then File > Open.
            GetType(ListView).GetMethod("OnColumnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.lvSlides, New Object() {New ColumnClickEventArgs(2)})
            GetType(frmProject).GetMethod("openSlideshow", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {file})
            Assert.Equal(New String() {"a", "b", "c"}, column(frm.lvSlides, 2))
            ' Column 0 shows each URL after three leading spaces.
            Assert.Equal(New String() {"   http://127.0.0.1/2", "   http://127.0.0.1/3", "   http://127.0.0.1/1"}, column(frm.lvSlides, 0))
        Finally
            closeAll(frm)
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub RecordingAddsEachNavigationOfTheAttachedBrowser()
        Using server As New TestServer(Function(path, req) TestServer.Page("<html><body><a href='a.html'>a</a> <a href='b.html?x=1'>b</a></body></html>"))
            Dim ie As New SHDocVw.InternetExplorerClass
            Dim frm As frmProject = Nothing
            Try
                ' The browser is already on start.html before recording starts, so that navigation
                ' must not become a slide.
                ie.Navigate2(server.BaseUrl & "start.html")
                Assert.True(TestServer.WaitFor(Function() ie.ReadyState = SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE))
                frm = WindowsManager.newProject()

                ' Record asks for a browser first: the selector lists the open ones, and a timer
                ' picks this one and presses Ok as a user would.
                Dim t As New Timer With {.Interval = 200}
                AddHandler t.Tick, Sub()
                                       ' Only visible selectors count. The timer stops before
                                       ' pressing OK, so OK is pressed only once.
                                       For Each selector As frmBrowserSelector In Application.OpenForms.OfType(Of frmBrowserSelector).Where(Function(f) f.Visible).ToArray()
                                           t.Stop()
                                           For Each item As ListViewItem In selector.lvBrowsers.Items
                                               ' Selects only the row whose Tag is this browser and
                                               ' deselects the rest.
                                               item.Selected = item.Tag Is ie
                                           Next
                                           selector.cmdOK.PerformClick()
                                       Next
                                   End Sub
                t.Start()
                ' The timer works the selector while record waits on it, which is why the timer
                ' can be disposed right after.
                frm.record()
                t.Dispose()
                Assert.Equal(frmProject.ProjectState.Recording, frm.state)
                ' The selector's end gives the window back its input.
                Assert.True(frm.Enabled)

                Dim links As New List(Of String)
                ' Hrefs are read before any navigation, because navigating replaces the document.
                ' link.href is late-bound.
                For Each link As Object In CType(ie.Document, mshtml.IHTMLDocument2).links
                    links.Add(link.href)
                Next
                For Each href As String In links
                    ie.Navigate2(href)
                    ' Each navigation must finish, with the location matching, before the next one
                    ' starts.
                    Assert.True(TestServer.WaitFor(Function() ie.LocationURL = href AndAlso ie.ReadyState = SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE))
                Next
                Assert.Equal(New String() {server.BaseUrl & "a.html", server.BaseUrl & "b.html?x=1"}, links.ToArray())
                ' The slides are exactly the two links, in order, so recording added each
                ' navigation after it started and nothing before it.
                Assert.Equal(links.ToArray(), column(frm.lvSlides, 0))
            Finally
                closeAll(frm)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AFileThatFailsToOpenLeavesTheOpenProjectAsItWas()
        Dim p As New Project
        p.Slides = New Slide() {newSlide("http://127.0.0.1/1", Slide.SlideAction.Browse), newSlide("http://127.0.0.1/2", Slide.SlideAction.Request)}
        Dim file As String = IO.Path.GetTempFileName()
        ' The text is written over an empty temp file and can't be read as a project.
        Dim broken As String = IO.Path.GetTempFileName()
        Assert.True(p.save(file))
        IO.File.WriteAllText(broken, "not a project")
        Dim frm As frmProject = Nothing
        ' Started before any call, so the box shown while the broken file is opened is closed and
        ' counted.
        Dim boxes As Timer = closeMessageBoxes()
        Try
            frm = WindowsManager.newProject()
            Dim open As MethodInfo = GetType(frmProject).GetMethod("openSlideshow", BindingFlags.NonPublic Or BindingFlags.Instance)
            open.Invoke(frm, New Object() {file})
            ' File > Open of a file that is no project says so, then File > Save.
            open.Invoke(frm, New Object() {broken})
            ' Exactly one message box: the one for the failed open.
            Assert.Equal(1, boxes.Tag)
            ' The two slides from the first file are still listed.
            Assert.Equal(2, frm.lvSlides.Items.Count)
            ' saveSlideshow is private and is called like File > Save. Reloading two slides shows
            ' the failed open left the window's project as it was.
            GetType(frmProject).GetMethod("saveSlideshow", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {file})
            Assert.Equal(2, Project.load(file).Slides.Length)
        Finally
            boxes.Dispose()
            closeAll(frm)
            IO.File.Delete(file)
            IO.File.Delete(broken)
        End Try
    End Sub

    <Fact>
    Public Sub EditingASlideWithFlagsThatAreNoNumberChangesNothing()
        Dim frm As frmProject = Nothing
        Dim boxes As Timer = closeMessageBoxes()
        Dim t As New Timer With {.Interval = 200}
        Try
            frm = WindowsManager.newProject()
            Dim slide As Slide = newSlide("http://127.0.0.1/1", Slide.SlideAction.Browse)
            ' addSlide returns the slide's list item. Selecting it makes Edit Slides edit this
            ' slide.
            frm.addSlide(slide).Selected = True
            ' In the slide dialog: another URL and the flags "x", OK (which says why it can't), then Cancel.
            Dim pressed As Boolean = False
            ' pressed lives in the closure. The first tick enters the values and presses OK, and a
            ' later tick, after the message box is closed, presses Cancel.
            AddHandler t.Tick, Sub()
                                   For Each dialog As frmSlide In Application.OpenForms.OfType(Of frmSlide).Where(Function(f) f.Visible).ToArray()
                                       If pressed Then
                                           t.Stop()
                                           dialog.cmdCancel.PerformClick()
                                       Else
                                           pressed = True
                                           dialog.txtURL.Text = "http://127.0.0.1/2"
                                           dialog.txtFlags.Text = "x"
                                           dialog.cmdOK.PerformClick()
                                       End If
                                   Next
                               End Sub
            t.Start()
            frm.mnuEditSlides.PerformClick()
            Assert.Equal(1, boxes.Tag)
            ' The rejected OK and the Cancel leave the slide's URL as it was.
            Assert.Equal("http://127.0.0.1/1", slide.URL)
        Finally
            t.Dispose()
            boxes.Dispose()
            closeAll(frm)
        End Try
        ' Neither the dialog nor the message box it showed leaves a finalizer that reaches a closed window.
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    <Fact>
    Public Sub ScanListsTheOnDomainPagesOnce()
        Dim requested As New List(Of String)
        ' Set after the server starts, because it needs BaseUrl. The responder reads it later
        ' through the closure.
        Dim offDomain As String = Nothing
        Using server As New TestServer(Function(path, req)
                                           SyncLock requested
                                               requested.Add(path)
                                           End SyncLock
                                           ' a.html links back to start.html and to itself, so
                                           ' both pages would be found twice if repeats were not
                                           ' skipped.
                                           If path = "/a.html" Then Return TestServer.Page("<html><body><a href='start.html'>back</a> <a href='a.html'>self</a></body></html>")
                                           Return TestServer.Page("<html><body><a href='a.html'>a</a> <a href='" & offDomain & "'>off</a></body></html>")
                                       End Function)
            ' The same server under another host name is another domain.
            offDomain = server.BaseUrl.Replace("127.0.0.1", "localhost") & "c.html"
            Dim frm As frmProject = Nothing
            Try
                frm = WindowsManager.newProject()
                Dim options As New frmScanOptions
                ' The domain restriction is on by default.
                Assert.True(options.chkDomain.Checked)
                ' The options dialog closed by its window frame cancels the scan, as Cancel does.
                Dim t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       If Not options.Visible Then Return
                                       t.Stop()
                                       options.Close()
                                   End Sub
                t.Start()
                Assert.True(options.showDialog())
                t.Dispose()
                ' scan is expected to read these options from the private field mScanOptions, so
                ' they are stored there directly.
                GetType(frmProject).GetField("mScanOptions", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, options)

                ' As the scan thread has the form run it, without its closing message box.
                frm.state = frmProject.ProjectState.Scanning
                ' scan runs on the test thread, with the state set around it as the scan thread's
                ' run would have it.
                GetType(frmProject).GetMethod("scan", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {server.BaseUrl & "start.html", 0})
                frm.state = frmProject.ProjectState.Stopped

                ' Each on-domain page is listed once, in the order found.
                Assert.Equal(New String() {server.BaseUrl & "start.html", server.BaseUrl & "a.html"}, column(frm.lvSlides, 0))
                ' The off-domain link is never requested.
                Assert.DoesNotContain("/c.html", requested)
            Finally
                closeAll(frm)
            End Try
        End Using
    End Sub

End Class
