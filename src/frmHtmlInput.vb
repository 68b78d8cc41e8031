' Shows and manipulates one HTML input element from an Internet Explorer page. show stores the
' browser and element, wraps the element in an HtmlInputProperties object and binds that wrapper
' to the property grid. The menu and toolbar handlers then click, focus, blur or select the stored
' element, or open a general element form for it. The form adds itself to the main window's list
' on load and removes itself on close. show must run before the element handlers, because only
' show sets the fields they use.
Partial Public Class frmHtmlInput

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private mIe As SHDocVw.InternetExplorer
    Private mInput As mshtml.HTMLInputElement
    Private mProps As wrappers.HtmlInputProperties

    Private Sub setCaption()
        ' The time in the caption changes on each refresh, so it shows when the grid last reread
        ' the element.
        Me.Text = "HTML Input (" & mInput.name & ") " & Now().ToLongTimeString()
    End Sub

    Public Sub show(ByVal ie As SHDocVw.InternetExplorer, _
                    ByVal input As mshtml.HTMLInputElement)
        mIe = ie
        mInput = input
        mProps = New wrappers.HtmlInputProperties(input)
        setCaption()
        MyBase.Show()
        ' The status text is set and the form repainted before the grid is bound, so the message
        ' is visible while the grid reads the wrapper's properties.
        StatusBar1.Text = "Binding properties..."
        Refresh()
        PropertyGrid1.SelectedObject = mProps
        StatusBar1.Text = "Ready."
        Refresh()
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' The menu check state holds the setting, and the toolbar button mirrors it so both
        ' controls stay in step.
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
        ' This runs after the Try block, so "Ready." is restored even when the refresh fails.
        StatusBar1.Text = "Ready."
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons are matched by Tag, and a tag not listed does nothing. The handlers are called
        ' with Nothing arguments, which none of them read.
        Select Case e.Button.Tag
            Case "Refresh" : mnuRefresh_Click(Nothing, Nothing)
            Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
            Case "HTML" : mnuEditHtml_Click(Nothing, Nothing)
            Case "Arrange" : mnuArrangeWindows_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub frmHtmlInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This is paired with removeWindow in the Closed handler, so the main window's list only
        ' holds open forms.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Form)
    End Sub

    Private Sub frmHtmlInput_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    Private Sub mnuEditHtml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditHtml.Click
        Dim frm As New frmHtmlElement
        frm.show(mIe, CType(mInput, mshtml.IHTMLElement))
    End Sub

    Private Sub mnuClickElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClickElement.Click
        mInput.click()
    End Sub

    Private Sub mnuSelectElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectElement.Click
        StatusBar1.Text = Tools.HTML.selectElement(CType(mInput, mshtml.IHTMLElement))
    End Sub

    Private Sub mnuFocusElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFocusElement.Click
        mInput.focus()
    End Sub

    Private Sub mnuBlurElement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlurElement.Click
        mInput.blur()
    End Sub

    Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeWindows.Click
        Try
            ' Any exception here is ignored, so the form is activated only if arranging succeeds.
            WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32(), mIe.HWND, 0.4)
            Me.Activate()
        Catch ex As Exception

        End Try
    End Sub
End Class
