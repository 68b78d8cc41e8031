' Shows the properties of one HTML image element from a running Internet Explorer window in a
' property grid, with menu and toolbar commands that act on that element or open related windows.
' Callers must use show with a browser and an image rather than the inherited parameterless Show,
' because show fills the fields that the handlers read. Toolbar buttons are routed by their Tag to
' the matching menu handlers, which are passed Nothing for sender and event args. The form
' registers itself with the main window on load and unregisters on close.
Option Explicit On 

Imports webdoctor.wrappers
Imports System.Diagnostics

Public Class frmHtmlImg
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' These fields are assigned only in show, so the handlers that read them depend on show having
    ''' run first.
    ''' </summary>
    Private mIe As SHDocVw.InternetExplorer
    Private mImg As mshtml.HTMLImg
    Private mProps As HtmlImgProperties

    ''' <summary>
    ''' The caption combines the image href with the current time, so each refresh visibly stamps
    ''' when it ran. The link label gets the same href, which the browser and HTTP commands then
    ''' read.
    ''' </summary>
    Private Sub setCaption()

        Me.Text = "HTML Image (" & mImg.href & ") " & Now.ToLongTimeString
        lnkUrl.Text = mImg.href

    End Sub

    ''' <summary>
    ''' The fields are set before setCaption because it reads mImg. The base Show runs before the
    ''' grid is bound so the window appears first, and the explicit Refresh calls repaint the status
    ''' text while binding is in progress.
    ''' </summary>
    Public Sub show(ByVal ie As SHDocVw.InternetExplorer, ByVal image As mshtml.HTMLImg)

        mIe = ie
        mImg = image
        mProps = New HtmlImgProperties(image)

        setCaption()

        MyBase.Show()

        StatusBar1.Text = "Binding properties..."
        Refresh()
        PropertyGrid1.SelectedObject = mProps
        StatusBar1.Text = "Ready."
        Refresh()
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click

        ' The menu check state is the one source. TopMost and the toolbar button copy it, so
        ' toggling from either place keeps all three in step.
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked

    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click

        ' Errors while re-reading the element are reported in a message box. The status is reset
        ' to Ready whether or not the refresh succeeded.
        Try
            StatusBar1.Text = "Refreshing properties..."
            PropertyGrid1.Refresh()
            setCaption()
            Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OKOnly)
        End Try
        StatusBar1.Text = "Ready."

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Tags not listed here fall through and do nothing.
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
            Case "Select"
                mnuSelectElement_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub frmHtmlImg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Paired with removeWindow in Closed, so the main window's list drops this form once it
        ' closes.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Image)
    End Sub

    Private Sub frmHtmlImg_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    Private Sub lnkUrl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUrl.LinkClicked
        ' Opens the image href in a separate Internet Explorer process.
        Process.Start("iexplore.exe", lnkUrl.Text)
    End Sub

    Private Sub mnuEditHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditHtml.Click
        Dim htmlelem As New frmHtmlElement
        htmlelem.show(mIe, CType(mImg, mshtml.IHTMLElement))
    End Sub

    Private Sub mnuClickElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClickElement.Click
        mImg.click()
    End Sub

    Private Sub mnuSelectElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectElement.Click
        StatusBar1.Text = Tools.HTML.selectElement(CType(mImg, mshtml.IHTMLElement))
    End Sub

    Private Sub mnuFocusElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFocusElement.Click
        mImg.focus()
    End Sub

    Private Sub mnuBlurElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlurElement.Click
        mImg.blur()
    End Sub

    Private Sub mnuNewBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewBrowser.Click
        ' Reuses the link handler, which does not read its arguments.
        lnkUrl_LinkClicked(Nothing, Nothing)
    End Sub

    Private Sub mnuNewHTTP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewHTTP.Click
        Dim ws As New frmWebRequest()
        ws.show(lnkUrl.Text)
    End Sub

    Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeWindows.Click
        Try
            ' Arranges this form and the browser window by their handles. Any exception is
            ' swallowed, which also skips the Activate call.
            WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32, mIe.HWND, 0.4)
            Me.Activate()
        Catch ex As Exception
        End Try
    End Sub

End Class
