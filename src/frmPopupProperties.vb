' Shows a Browsers.Popup object's properties in a property grid. Callers pass the popup to show or
' showDialog, which set the caption from its id and timestamp, bind the grid, and then open the
' form modeless or modal. The form adds itself to the main window's list on load and removes
' itself on close.
Option Strict Off
Option Explicit On
Public Class frmPopupProperties

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private mObject As Browsers.Popup
    Public Sub show(ByVal popup As Browsers.Popup)
        mObject = popup
        Me.Text = "Popup (" & popup.id & ") " & popup.timestamp
        ' The form is repainted before and after binding so the status message can appear while
        ' the grid reads the properties.
        StatusBar1.Text = "Binding properties..."
        Me.Refresh()
        PropertyGrid1.SelectedObject = mObject
        StatusBar1.Text = "Ready."
        Me.Refresh()
        MyBase.Show()
    End Sub
    Public Sub showDialog(ByVal popup As Browsers.Popup)
        mObject = popup
        Me.Text = "Popup (" & popup.id & ") " & popup.timestamp
        StatusBar1.Text = "Binding properties..."
        Me.Refresh()
        PropertyGrid1.SelectedObject = mObject
        StatusBar1.Text = "Ready."
        Me.Refresh()
        ' This has the same steps as show, but the call blocks until the form closes.
        MyBase.ShowDialog()
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' The menu check holds the state, and TopMost and the toolbar button copy it, so both
        ' entry points stay in step.
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Try
            StatusBar1.Text = "Refreshing properties..."
            PropertyGrid1.Refresh()
            Me.Refresh()
        Catch ex As Exception
            ' Errors thrown while the grid re-reads values are shown in a message box, and the
            ' status still resets to Ready.
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        StatusBar1.Text = "Ready."
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' A tag that matches no case does nothing. The handlers ignore their sender and args, so
        ' passing Nothing is harmless.
        Select Case e.Button.Tag
            Case "Refresh"
                mnuRefresh_Click(Nothing, Nothing)
            Case "TopMost"
                mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor"
                mnuWebDoctor_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub mnuViewHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewHelp.Click
        PropertyGrid1.HelpVisible = Not PropertyGrid1.HelpVisible
        ' The grid's help panel holds the state, and the menu check follows it.
        mnuViewHelp.Checked = PropertyGrid1.HelpVisible
    End Sub

    Private Sub frmPopupProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Popup)
    End Sub

    Private Sub PropertyGrid1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PropertyGrid1.Click

    End Sub

    Private Sub frmPopupProperties_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' This undoes the addWindow call made on load.
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub
End Class
