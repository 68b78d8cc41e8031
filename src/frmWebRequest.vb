Imports System.Net
Imports webdoctor.wrappers

Public Class frmWebRequest
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region
    ' private
    Private mRequestProps As New HTTPWebRequestProperties
    ''' <summary>
    ''' The last answer. HttpWebResponseProperties reads the response on each call, so it is closed
    ''' only when the next request replaces it or the window closes.
    ''' </summary>
    Private mResponse As HttpWebResponse

    Private Sub setCaption()
        Me.Text = "HTTP request (" & txtURL.Text & ") " & Now.ToLongTimeString()
    End Sub

    ''' <summary>
    ''' POST and PUT are the methods that carry the post data.
    ''' </summary>
    Private Function sendsPostData() As Boolean
        Return mRequestProps.Method = HTTPWebRequestProperties.HTTPMethods.POST _
            Or mRequestProps.Method = HTTPWebRequestProperties.HTTPMethods.PUT
    End Function

    ' public
    Public Overloads Sub show(ByVal url As String)
        txtURL.Text = url
        Me.Show()
    End Sub

    Private Sub mnuSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSend.Click, cmdSend.Click
        Dim request As HttpWebRequest
        Dim response As HttpWebResponse

        If Not mResponse Is Nothing Then mResponse.Close()
        mResponse = Nothing
        pgResponse.SelectedObject = Nothing
        lvHeaders.Items.Clear()
        txtResponse.Text = ""
        setCaption()
        Try
            StatusBar1.Text = "Sending request..."
            Me.Refresh()
            ' An address that is not http or https gives another WebRequest and fails the
            ' conversion; like an unparsable address it ends in the Catch below.
            request = WebRequest.Create(txtURL.Text)
            If Not proxyManager.proxy Is Nothing Then
                request.Proxy = proxyManager.proxy
            End If
            request.Method = mRequestProps.Method.ToString
            request.KeepAlive = mRequestProps.KeepAlive
            request.UserAgent = mRequestProps.UserAgent
            request.Referer = mRequestProps.Referer
            request.Accept = mRequestProps.Accept
            request.Expect = mRequestProps.Expect
            request.Timeout = mRequestProps.Timeout
            request.AllowAutoRedirect = mRequestProps.AllowAutoRedirect
            If sendsPostData() Then
                ' Sent one byte a character (Latin-1), as the project's Request slides send it.
                Dim postData As Byte() = System.Text.Encoding.GetEncoding(28591).GetBytes(mRequestProps.PostData)
                request.ContentType = "application/x-www-form-urlencoded"
                request.ContentLength = postData.Length
                Dim requestStream As System.IO.Stream = request.GetRequestStream
                requestStream.Write(postData, 0, postData.Length)
                requestStream.Close()
            End If

            Try
                response = request.GetResponse
            Catch ex As WebException
                ' An HTTP error status (404, 500) still carries its response, which is shown as
                ' it is. Without one (no connection, time-out) it goes on to the outer Catch.
                response = ex.Response
                If response Is Nothing Then Throw
            End Try
            mResponse = response

            StatusBar1.Text = "Response received..."
            Me.Refresh()
            pgResponse.SelectedObject = New HttpWebResponseProperties(response)
            For Each name As String In response.Headers.AllKeys
                lvHeaders.Items.Add(name).SubItems.Add(response.Headers(name))
            Next
            If mRequestProps.DownloadResponseStream Then
                Dim reader As New System.IO.StreamReader(response.GetResponseStream)
                txtResponse.Text = reader.ReadToEnd
                reader.Close()
            End If
            StatusBar1.Text = CInt(response.StatusCode) & " " & response.StatusDescription
        Catch ex As Exception
            StatusBar1.Text = ex.Message
        End Try
    End Sub

    Private Sub mnuAddToProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddToProject.Click
        Dim frm As frmProject = WindowsManager.selectProject("Add the request to a project")
        ' Nothing when the selector was cancelled.
        If frm Is Nothing Then Exit Sub

        Dim slide As New project.Slide(txtURL.Text, 0, "", Nothing, "")
        slide.Action = project.Slide.SlideAction.Request
        ' The project sends a Request slide with post data as POST and one without as GET.
        If sendsPostData() Then slide.PostData = mRequestProps.PostData
        frm.addSlide(slide)
        StatusBar1.Text = "Added to " & frm.Text
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Tags are matched against the designer's Tag values; the separator has none.
        Select Case e.Button.Tag
            Case "Send" : mnuSend_Click(Nothing, Nothing)
            Case "Project" : mnuAddToProject_Click(Nothing, Nothing)
            Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub frmWebRequest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setCaption()
        ' Paired with removeWindow in the Closed handler.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Request)
        pgRequest.SelectedObject = mRequestProps
    End Sub

    Private Sub frmWebRequest_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        If Not mResponse Is Nothing Then mResponse.Close()
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub
End Class
