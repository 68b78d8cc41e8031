''' <summary>
''' Shows one HTML anchor from a live Internet Explorer page in a property grid and offers commands
''' that act on it. show stores the browser and the anchor, wraps the anchor in a properties object
''' and binds that object to the grid. The menu and toolbar handlers then work on the stored anchor
''' or open related windows. Toolbar buttons are routed by their Tag to the matching menu handler,
''' so both share one code path. Handlers that use mIe or mAnchor need show to have run first, since
''' both fields are Nothing until then.
''' </summary>
Public Class frmHtmlAnchor
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region
    ' private
    Private mIe As SHDocVw.InternetExplorer
    Private mAnchor As mshtml.HTMLAnchorElement
    Private mProps As webdoctor.wrappers.HtmlAnchorProperties

    ''' <summary>
    ''' The caption pairs the anchor's live href with the current time, so each refresh is visibly
    ''' new, while the link label takes its href from the wrapper. Errors go to a message box
    ''' instead of propagating, so show and refresh carry on.
    ''' </summary>
    Private Sub setCaption()
        Try
            Me.Text = "HTML Anchor (" & mAnchor.href & ") " & Now.ToLongTimeString()
            lnkUrl.Text = mProps.href
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ' public
    Public Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal anchor As mshtml.HTMLAnchorElement)
        mIe = ie
        mAnchor = anchor
        ' The wrapper is built once per show call, and refreshing repaints the grid without
        ' rebuilding it.
        mProps = New webdoctor.wrappers.HtmlAnchorProperties(anchor)
        setCaption()
        ' The form is shown before binding, and Refresh forces a repaint, so "Binding
        ' properties..." is visible while the grid loads on the UI thread.
        MyBase.Show()
        StatusBar1.Text = "Binding properties..."
        Me.Refresh()
        PropertyGrid1.SelectedObject = mProps
        StatusBar1.Text = "Ready."
        Me.Refresh()
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' The menu check state is the one value both other settings follow, so toggling from the
        ' menu or the toolbar keeps the window, the menu and the button in step.
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Try
            StatusBar1.Text = "Refreshing properties..."
            PropertyGrid1.Refresh()
            setCaption()
            Me.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' This sits outside the Try, so the status returns to Ready even after a failed refresh.
        StatusBar1.Text = "Ready."
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Const TOP_MOST As String = "TopMost"
        Const REFRESH As String = "Refresh"
        Const WEB_DOCTOR As String = "WebDoctor"
        Const HTML As String = "HTML"
        Const HTTP As String = "HTTP"
        Const ARRANGE As String = "Arrange"

        ' Tags are matched as strings, and a button with any other tag does nothing. Handlers get
        ' Nothing for sender and e, which they don't read.
        Select Case e.Button.Tag
            Case REFRESH : mnuRefresh_Click(Nothing, Nothing)
            Case TOP_MOST : mnuTopMost_Click(Nothing, Nothing)
            Case WEB_DOCTOR : mnuWebDoctor_Click(Nothing, Nothing)
            Case HTML : mnuEditHtml_Click(Nothing, Nothing)
            Case HTTP : mnuNewHTTPRequest_Click(Nothing, Nothing)
            Case ARRANGE : mnuArrangeWindows_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub frmHtmlAnchor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registration here is paired with removeWindow in the Closed handler.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Anchor)
    End Sub

    Private Sub frmHtmlAnchor_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    Private Sub mnuEditHtml_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditHtml.Click
        Dim frm As New frmHtmlElement
        ' The cast lets the generic element window show the same anchor.
        frm.show(Me.mIe, CType(Me.mAnchor, mshtml.IHTMLElement))
    End Sub

    Private Sub lnkUrl_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUrl.LinkClicked
        ' Opens the label's URL in a new iexplore.exe process, and the New Browser menu reuses
        ' this with Nothing arguments.
        System.Diagnostics.Process.Start("iexplore.exe", lnkUrl.Text)
    End Sub

    Private Sub muFocus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFocus.Click
        Me.mAnchor.focus()
    End Sub

    Private Sub mnuBlur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlur.Click
        Me.mAnchor.blur()
    End Sub

    Private Sub mnuSelectElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectElement.Click
        ' The text returned by selectElement becomes the status message.
        StatusBar1.Text = Tools.HTML.selectElement(CType(Me.mAnchor, mshtml.IHTMLElement))
    End Sub

    Private Sub mnuClickElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClickElement.Click
        Me.mAnchor.click()
    End Sub

    Private Sub mnuNewHTTPRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewHTTPRequest.Click
        Dim frm As New frmWebRequest
        frm.show(Me.lnkUrl.Text)
    End Sub

    Private Sub mnuNewBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewBrowser.Click
        Me.lnkUrl_LinkClicked(Nothing, Nothing)
    End Sub

    Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeWindows.Click
        Try
            ' Any exception, including one from an unset mIe, is swallowed, so the command then
            ' has no effect.
            WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32, mIe.HWND, 0.4)
            Me.Activate()
        Catch ex As Exception
            ' no error
        End Try
    End Sub
End Class
