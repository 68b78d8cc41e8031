Imports System.Net
Imports webdoctor
Imports webdoctor.wrappers

''' <summary>
''' frmWebRequest against a loopback server that answers "METHOD body" as text, and 404 under /missing.
''' </summary>
Public Class WebRequestTests
    Implements IDisposable

    Private mListener As New HttpListener
    Private mUrl As String

    Public Sub New()
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        mUrl = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        mListener.Prefixes.Add(mUrl)
        mListener.Start()
        Dim th As New Threading.Thread(AddressOf serve)
        th.IsBackground = True
        th.Start()
        WindowsManager.mainWindow = New frmShells
    End Sub

    Private Sub serve()
        Try
            While True
                Dim c As HttpListenerContext = mListener.GetContext()
                Dim posted As String = New IO.StreamReader(c.Request.InputStream).ReadToEnd()
                Dim body As Byte() = Text.Encoding.UTF8.GetBytes(c.Request.HttpMethod & " " & posted)
                If c.Request.Url.AbsolutePath = "/missing" Then c.Response.StatusCode = 404
                c.Response.ContentType = "text/plain; charset=utf-8"
                c.Response.OutputStream.Write(body, 0, body.Length)
                c.Response.Close()
            End While
        Catch ex As Exception
            ' the listener was stopped
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mListener.Stop()
    End Sub

    Private Shared Function find(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        Return frm.Controls.Find(name, True)(0)
    End Function

    Private Function send(ByVal url As String, Optional ByVal post As String = Nothing) As frmWebRequest
        Dim f As New frmWebRequest
        f.show(url)
        If post IsNot Nothing Then
            Dim props As HTTPWebRequestProperties = find(Of PropertyGrid)(f, "pgRequest").SelectedObject
            props.Method = HTTPWebRequestProperties.HTTPMethods.POST
            props.PostData = post
        End If
        find(Of Button)(f, "cmdSend").PerformClick()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub GetShowsStatusContentTypeHeadersAndBody()
        Dim f As frmWebRequest = send(mUrl & "page")
        Dim r As HttpWebResponseProperties = find(Of PropertyGrid)(f, "pgResponse").SelectedObject
        Assert.Equal("200", r.StatusCode)
        Assert.Equal("text/plain; charset=utf-8", r.ContentType)
        Assert.Contains(find(Of ListView)(f, "lvHeaders").Items.Cast(Of ListViewItem)(), Function(i) i.Text = "Content-Type")
        Assert.Equal("GET ", find(Of TextBox)(f, "txtResponse").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub PostSendsItsPostData()
        Dim f As frmWebRequest = send(mUrl, "a=1&b=two")
        Assert.Equal("POST a=1&b=two", find(Of TextBox)(f, "txtResponse").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ErrorStatusIsShownAndUnreachableAddressIsReported()
        Dim f As frmWebRequest = send(mUrl & "missing")
        Assert.Equal("404", CType(find(Of PropertyGrid)(f, "pgResponse").SelectedObject, HttpWebResponseProperties).StatusCode)
        Assert.Equal("GET ", find(Of TextBox)(f, "txtResponse").Text)
        ' Nothing listens once the server is stopped: no response, the reason in the status bar.
        mListener.Stop()
        find(Of Button)(f, "cmdSend").PerformClick()
        Assert.Null(find(Of PropertyGrid)(f, "pgResponse").SelectedObject)
        Assert.NotEqual("Ready.", find(Of StatusBar)(f, "StatusBar1").Text)
        find(Of TextBox)(f, "txtURL").Text = "http://"
        find(Of Button)(f, "cmdSend").PerformClick()
        Assert.Null(find(Of PropertyGrid)(f, "pgResponse").SelectedObject)
        f.Close()
    End Sub

    <Fact>
    Public Sub AddToProjectAddsRequestSlidesToTheChosenProject()
        Dim f As frmWebRequest = send(mUrl & "form", "q=1")
        Dim add As MenuItem = f.Menu.MenuItems(0).MenuItems.Cast(Of MenuItem)().Single(Function(m) m.Text = "Add to project...")
        ' With no project window open, selectProject makes a new one without asking.
        add.PerformClick()
        Dim proj As frmProject = find(Of ListView)(WindowsManager.mainWindow, "lvWindows").Items.Cast(Of ListViewItem)() _
            .Select(Function(i) i.Tag).OfType(Of frmProject)().Single()
        ' Now the selector lists that project (selected): a timer presses its Ok as a user would.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each sel As frmProjectSelector In Application.OpenForms.OfType(Of frmProjectSelector)().ToArray()
                                   t.Stop()
                                   find(Of Button)(sel, "cmdOK").PerformClick()
                               Next
                           End Sub
        t.Start()
        add.PerformClick()
        t.Dispose()
        Dim slides As project.Slide() = proj.Invoke(New Func(Of project.Slide())(
            Function() find(Of ListView)(proj, "lvSlides").Items.Cast(Of ListViewItem)().Select(Function(i) CType(i.Tag, project.Slide)).ToArray()))
        Dim enabled As Boolean = f.Enabled
        proj.Invoke(New MethodInvoker(AddressOf proj.Close))
        f.Close()
        Assert.Equal(2, slides.Length)
        Assert.All(slides, Sub(s)
                               Assert.Equal(mUrl & "form", s.URL)
                               Assert.Equal(project.Slide.SlideAction.Request, s.Action)
                               Assert.Equal("q=1", s.PostData)
                           End Sub)
        ' The selector gives the windows it disabled back.
        Assert.True(enabled)
    End Sub

End Class
