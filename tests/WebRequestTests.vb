Imports webdoctor
Imports webdoctor.wrappers

''' <summary>
''' frmWebRequest against a loopback server that answers "METHOD body" as text, and 404 under /missing.
''' </summary>
Public Class WebRequestTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run for each test instance, so each test gets its own server on a free
    ''' port. The body echoes the method, a space and the request body.
    ''' </summary>
    Private mServer As New TestServer(Function(path, r) Tuple.Create(If(path = "/missing", 404, 200), "text/plain; charset=utf-8",
        r.HttpMethod & " " & New IO.StreamReader(r.InputStream).ReadToEnd()))
    ''' <summary>
    ''' Declared after mServer, so the server already exists when its BaseUrl is read.
    ''' </summary>
    Private mUrl As String = mServer.BaseUrl

    Public Sub New()
        ' A fresh main window for each test, so the Windows list starts empty.
        WindowsManager.mainWindow = New frmShells
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the listener, which ends the server's loop.
        mServer.Dispose()
    End Sub

    ''' <summary>
    ''' Opens a request window for the URL and, given post data, switches it to POST through the
    ''' request's property grid. It then presses Send and processes pending messages before
    ''' returning.
    ''' </summary>
    Private Function send(ByVal url As String, Optional ByVal post As String = Nothing) As frmWebRequest
        Dim f As New frmWebRequest
        f.show(url)
        If post IsNot Nothing Then
            ' The grid's SelectedObject is narrowed implicitly to the request's properties.
            Dim props As HTTPWebRequestProperties = f.pgRequest.SelectedObject
            props.Method = HTTPWebRequestProperties.HTTPMethods.POST
            props.PostData = post
        End If
        f.cmdSend.PerformClick()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub GetShowsStatusContentTypeHeadersAndBody()
        Dim f As frmWebRequest = send(mUrl & "page")
        Dim r As HttpWebResponseProperties = f.pgResponse.SelectedObject
        ' The status code is compared as the text "200".
        Assert.Equal("200", r.StatusCode)
        Assert.Equal("text/plain; charset=utf-8", r.ContentType)
        Assert.Contains(f.lvHeaders.Items.Cast(Of ListViewItem)(), Function(i) i.Text = "Content-Type")
        ' A GET has an empty body, so the echo is "GET " with a trailing space.
        Assert.Equal("GET ", f.txtResponse.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PostSendsItsPostData()
        Dim f As frmWebRequest = send(mUrl, "a=1&b=two")
        Assert.Equal("POST a=1&b=two", f.txtResponse.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ErrorStatusIsShownAndUnreachableAddressIsReported()
        Dim f As frmWebRequest = send(mUrl & "missing")
        Assert.Equal("404", CType(f.pgResponse.SelectedObject, HttpWebResponseProperties).StatusCode)
        Assert.Equal("GET ", f.txtResponse.Text)
        ' Nothing listens on port 1: no response, the reason in the status bar.
        f.txtURL.Text = "http://127.0.0.1:1/"
        f.cmdSend.PerformClick()
        Assert.Null(f.pgResponse.SelectedObject)
        Assert.NotEqual("Ready.", f.StatusBar1.Text)
        f.txtURL.Text = "http://"
        f.cmdSend.PerformClick()
        Assert.Null(f.pgResponse.SelectedObject)
        f.Close()
    End Sub

    <Fact>
    Public Sub AddToProjectAddsRequestSlidesToTheChosenProject()
        Dim f As frmWebRequest = send(mUrl & "form", "q=1")
        ' With no project window open, selectProject makes a new one without asking.
        f.mnuAddToProject.PerformClick()
        ' Single fails unless exactly one project window is listed.
        Dim proj As frmProject = WindowsManager.mainWindow.lvWindows.Items.Cast(Of ListViewItem)() _
            .Select(Function(i) i.Tag).OfType(Of frmProject)().Single()
        ' Now the selector lists that project (selected): a timer presses its Ok as a user would.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Any selector form found is answered. The timer stops before
                               ' pressing OK, so OK is pressed only once.
                               For Each sel As frmProjectSelector In Application.OpenForms.OfType(Of frmProjectSelector)().ToArray()
                                   t.Stop()
                                   sel.cmdOK.PerformClick()
                               Next
                           End Sub
        t.Start()
        ' The second click adds another slide to the same project, which gives two slides in all.
        f.mnuAddToProject.PerformClick()
        t.Dispose()
        Dim slides As project.Slide() = proj.lvSlides.Items.Cast(Of ListViewItem)().Select(Function(i) CType(i.Tag, project.Slide)).ToArray()
        ' Enabled is read before any window closes, so it reflects what the selector left.
        Dim enabled As Boolean = f.Enabled
        proj.Close()
        f.Close()
        Assert.Equal(2, slides.Length)
        ' Both slides come from the same sent request: same URL, Request action and post data
        ' "q=1".
        Assert.All(slides, Sub(s)
                               Assert.Equal(mUrl & "form", s.URL)
                               Assert.Equal(project.Slide.SlideAction.Request, s.Action)
                               Assert.Equal("q=1", s.PostData)
                           End Sub)
        ' The selector gives the windows it disabled back.
        Assert.True(enabled)
    End Sub

End Class
