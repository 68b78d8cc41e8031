' Shows the properties of one HTML frameset from an Internet Explorer window in a property grid.
' show stores the browser and frameset, wraps the frameset in an HtmlFrameSetProperties object,
' opens the form without blocking and then binds the grid. Toolbar buttons and menu items share
' the same handlers. Load and Closed add this form to the main window's list and remove it again.
Imports System.Runtime.InteropServices
Imports mshtml

Imports webdoctor.wrappers
Imports SHDocVw


Partial Public Class frmHtmlFrameset

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private mIe As InternetExplorer
    Private mFrameset As HTMLFrameSetSite
    Private mProps As HtmlFrameSetProperties

    Private Sub setCaption()
        ' Appends the current time, so the caption shows when the form was opened or last
        ' refreshed.
        Me.Text = "HTML Frameset " & Now.ToLongTimeString
    End Sub

    ' *** show dialog
    Public Sub show(ByVal ie As InternetExplorer, ByVal frameset As HTMLFrameSetSite)

        ' mIe and mFrameset must be set here before any menu or toolbar handler runs, because the
        ' edit and arrange handlers use them directly.
        mIe = ie
        mFrameset = frameset
        mProps = New HtmlFrameSetProperties(frameset)
        setCaption()
        ' The form is shown before the grid is bound, and each Refresh repaints it so the status
        ' text is visible during binding.
        MyBase.Show()

        StatusBar1.Text = "Binding properties..."
        Refresh()
        PropertyGrid1.SelectedObject = mProps

        StatusBar1.Text = "Ready."
        Refresh()

    End Sub

    ' *** toggle TopMost window
    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' The menu check state drives both TopMost and the toolbar button, so the two controls
        ' stay in step.
        mnuTopMost.Checked = Not mnuTopMost.Checked
        TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    ' *** refresh
    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Try
            StatusBar1.Text = "Refreshing properties..."
            PropertyGrid1.Refresh()
            setCaption()
            Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' Runs after both success and a caught error, so the status always returns to Ready.
        StatusBar1.Text = "Ready."
    End Sub

    ' *** shutdown
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ' *** toolbar button clicks
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick

        ' Tags must match these strings exactly, and a button with any other tag does nothing.
        Select Case e.Button.Tag
            Case "Refresh" : mnuRefresh_Click(Nothing, Nothing)
            Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
            Case "HTML" : mnuEditHtml_Click(Nothing, Nothing)
            Case "Arrange" : mnuArrangeWindows_Click(Nothing, Nothing)
        End Select

    End Sub

    ' *** webdoctor window
    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    ' *** window mgmt
    Private Sub frmHtmlFrameset_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        ' Paired with removeWindow in Closed, so the main window lists only open forms.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Frame)
    End Sub

    ' *** window mgmt
    Private Sub frmHtmlFrameset_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    ' ******************************************** edit frameset html
    Private Sub mnuEditHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuEditHtml.Click
        Dim dlg As New frmHtmlElement
        ' Opens a separate element editor on the frameset, using the same browser.
        dlg.show(mIe, CType(mFrameset, IHTMLElement))
    End Sub

    ' ******************************************** arranger
    Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles mnuArrangeWindows.Click
        Try
            ' Places this form and the browser window in a vertical arrangement, and any exception
            ' is caught without a message.
            WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32, mIe.HWND, 0.4)
            Me.Activate()
        Catch ex As Exception

        End Try
    End Sub


End Class
