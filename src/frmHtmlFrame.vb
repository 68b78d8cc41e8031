' Shows the properties of one HTML FRAME or IFRAME element from a page open in an Internet
' Explorer instance. The caller creates the form and calls show with the browser and the element.
' The menu, toolbar and caption code then read both from fields. The property grid is bound to a
' wrapper that is chosen by the element's tag name. Toolbar buttons reach the same handlers as the
' menu items, and the window registers with the main window while it is open.
Option Explicit On 
Imports mshtml
Public Class frmHtmlFrame
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Set only in show, so every handler that reads mIe or mFrame assumes show has already run.
    ''' </summary>
    Dim mIe As SHDocVw.InternetExplorer
    Dim mFrame As mshtml.HTMLFrameElement
    ''' <summary>
    ''' Each show call assigns at most one of these two wrappers, depending on the tag.
    ''' </summary>
    Dim mProps As wrappers.HtmlFrameProperties
    Dim mIFrameProps As wrappers.HtmlIFrameProperties

    Private Sub setCaption()
        Try
            ' The caption holds the raw src plus the current time, so each refresh visibly updates
            ' it. The link label instead gets src resolved against the frame's document.
            Me.Text = "HTML " & mFrame.tagName _
                & " (" & mFrame.src _
                & ") " & Now.ToLongTimeString
            lnkUrl.Text = Tools.HTTP.getAbsoluteUrl(mFrame.document, mFrame.src)
        Catch ex As Exception
            ' Errors are reported here instead of propagating, so show and refresh carry on.
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Sub show( _
                  ByVal ie As SHDocVw.InternetExplorer, _
                  ByVal frame As mshtml.HTMLFrameElement)

        mIe = ie
        mFrame = frame
        setCaption()
        ' The form is shown before binding so the "Binding properties..." text is painted while
        ' the wrapper is built.
        MyBase.Show()

        StatusBar1.Text = "Binding properties..."
        Me.Refresh()

        Dim frameTypeName As String
        ' Upper-casing and trimming lets "iframe " match "IFRAME". Any other tag leaves the grid
        ' and both wrapper fields unset.
        frameTypeName = frame.tagName.ToUpper.Trim

        If frameTypeName = "FRAME" Then
            mProps = New wrappers.HtmlFrameProperties(frame)
            PropertyGrid1.SelectedObject = mProps
        ElseIf frameTypeName = "IFRAME" Then
            mIFrameProps = New wrappers.HtmlIFrameProperties( _
            CType(frame, mshtml.HTMLIFrame))
            PropertyGrid1.SelectedObject = mIFrameProps
        End If

        StatusBar1.Text = "Ready."
        Me.Refresh()
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' Flips the menu check, then copies it to TopMost and the toolbar button, keeping all
        ' three in step from either entry point.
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

        ' This sits outside the Try, so the status returns to Ready even after an error.
        StatusBar1.Text = "Ready."
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by their Tag string, and unmatched tags do nothing.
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
                mnuNewHTTPRequest_Click(Nothing, Nothing)
            Case "Arrange"
                mnuArrangeWindows_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        webdoctor.WindowsManager.showMainWindow()
    End Sub

    Private Sub frmHtmlFrame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Paired with removeWindow on Closed, so the main window's list tracks open frames.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Frame)
    End Sub

    Private Sub frmHtmlFrame_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    Private Sub mnuEditHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditHtml.Click
        Dim fr As New frmHtmlElement
        fr.show(mIe, CType(mFrame, IHTMLElement))
    End Sub

    Private Sub lnkUrl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUrl.LinkClicked
        ' Opens the resolved URL, not the raw src, in a new browser process. mnuNewBrowser reuses
        ' this handler.
        System.Diagnostics.Process.Start("iexplore.exe", lnkUrl.Text)
    End Sub

    Private Sub mnuSelectElement_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectElement.Click
        StatusBar1.Text = webdoctor.Tools.HTML.selectElement(CType(mFrame, IHTMLElement))
    End Sub

    Private Sub mnuNewBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewBrowser.Click
        lnkUrl_LinkClicked(Nothing, Nothing)
    End Sub

    Private Sub mnuNewHTTPRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewHTTPRequest.Click
        Dim frW As New frmWebRequest
        ' The request window is seeded with the same resolved URL.
        frW.show(lnkUrl.Text)
    End Sub

    Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeWindows.Click
        Try
            ' Passes this form's handle and the browser's handle with 0.4, then reactivates this
            ' form so it keeps focus.
            WindowsManager.arrangeWindowsVertically( _
                Me.Handle.ToInt32, _
                mIe.HWND, _
                0.4)
            Me.Activate()
        Catch ex As Exception
        End Try
    End Sub
End Class
