' Shows the properties of one HTML embed element from an Internet Explorer page in a property grid
' and offers menu and toolbar actions on it. The form must be opened through its own show method,
' which stores the browser, the element and a properties wrapper that the other handlers then
' read. Toolbar buttons are routed by their Tag to the matching menu handlers. On load the form
' registers with the main window's window list, and on close it removes itself.
#Region "Imports"

Imports mshtml
Imports SHDocVw

#End Region

Public Class frmHtmlEmbed

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The caption joins the element's name with the current time, so each refresh shows when it
    ''' ran. The link text is the element's src resolved against its document, and the browser and
    ''' HTTP actions reuse it.
    ''' </summary>
    Private Sub setCaption()
        Me.Text = "HTML Embed " & mEmbed.name & " " & Now.ToLongTimeString
        Me.lnkUrl.Text = webdoctor.Tools.HTTP.getAbsoluteUrl(mEmbed.document, mEmbed.src)
    End Sub

    ''' <summary>
    ''' Kept so the element editor can be given the browser and so window arrangement can use its
    ''' window handle.
    ''' </summary>
    Private mIe As InternetExplorer
    Private mEmbed As HTMLEmbed
    Private mProps As wrappers.htmlEmbedProperties

    ''' <summary>
    ''' Use this instead of the parameterless Show, since the handlers below depend on the fields
    ''' set here. The form is shown and repainted before the grid binds, so the status text is
    ''' visible while binding runs.
    ''' </summary>
    Public Sub show(ByVal ie As InternetExplorer, ByVal embed As HTMLEmbed)
        mIe = ie
        mEmbed = embed
        mProps = New wrappers.htmlEmbedProperties(embed)
        setCaption()
        MyBase.Show()
        StatusBar1.Text = "Binding properties..."
        Me.Refresh()
        Me.PropertyGrid1.SelectedObject = mProps
        StatusBar1.Text = "Ready."
        Me.Refresh()
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTopMost.Click
        ' The menu check is the single state. TopMost and the toolbar button follow it, so a
        ' toolbar click toggles through here as well.
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRefresh.Click
        Try
            StatusBar1.Text = "Refreshing properties..."
            PropertyGrid1.Refresh()
            setCaption()
            Me.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' Runs after both success and failure, so the status never stays on "Refreshing".
        StatusBar1.Text = "Ready."
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Tags not listed are ignored. The handlers are passed Nothing because none of them reads
        ' its arguments.
        Select Case e.Button.Tag
            Case "Refresh"
                mnuRefresh_Click(Nothing, Nothing)
            Case "TopMost"
                mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor"
                mnuWebDoctor_Click(Nothing, Nothing)
            Case "HTML"
                mnuEditHtml_Click(Nothing, Nothing)
            Case "HTTP"
                mnuNewHTTP_Click(Nothing, Nothing)
            Case "Arrange"
                mnuArrangeWindows_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub frmHtmlEmbed_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Paired with the removal in Closed, so the main window's list holds only open forms.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Applet)
    End Sub

    Private Sub frmHtmlEmbed_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    Private Sub lnkUrl_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUrl.LinkClicked
        ' Opens the absolute URL computed in setCaption in a new Internet Explorer process.
        Process.Start("iexplore.exe", Me.lnkUrl.Text)

    End Sub

    Private Sub mnuEditHtml_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditHtml.Click
        Dim frm As frmHtmlElement = New frmHtmlElement
        frm.show(mIe, mEmbed)
    End Sub

    Private Sub mnuClickElement_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClickElement.Click
        mEmbed.click()
    End Sub

    Private Sub mnuSelectElement_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSelectElement.Click
        StatusBar1.Text = webdoctor.Tools.HTML.selectElement(mEmbed)
    End Sub

    Private Sub mnuFocusElement_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFocusElement.Click
        mEmbed.focus()
    End Sub

    Private Sub mnuBlurElement_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuBlurElement.Click
        mEmbed.blur()
    End Sub

    Private Sub mnuNewBrowser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewBrowser.Click
        lnkUrl_LinkClicked(Nothing, Nothing)
    End Sub

    Private Sub mnuNewHTTP_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewHTTP.Click
        Dim frm As New frmWebRequest
        frm.show(Me.lnkUrl.Text)
    End Sub

    Private Sub mnuArrangeWindows_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuArrangeWindows.Click
        Try
            ' Any failure, for example from the browser handle, is ignored, and the form is then
            ' not activated.
            WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32, mIe.HWND, 0.4)
            Me.Activate()
        Catch ex As Exception
        End Try
    End Sub

End Class
