' Shows the properties of one FileVersionInfo in a property grid, with menu and toolbar commands
' to refresh the grid, keep the window on top, or bring up the main window. show(versionInfo)
' stores the object, sets the title, displays the form and then binds the grid. On Load the form
' registers itself with WindowsManager.mainWindow, and on Closed it removes itself again.
Imports MenuExtender

Public Class frmFile
    Inherits System.Windows.Forms.Form

    Private mVersionInfo As FileVersionInfo

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub setCaption()
        ' The time in the caption is reset on each show and refresh, so it records when the grid
        ' was last refreshed.
        Me.Text = mVersionInfo.FileName & " " & Now.ToLongTimeString
    End Sub

    ''' <summary>
    ''' Sets mVersionInfo before setCaption, which dereferences it. Each Refresh repaints at once so
    ''' the status text shows while binding runs.
    ''' </summary>
    Public Sub show(ByVal versionInfo As System.Diagnostics.FileVersionInfo)
        mVersionInfo = versionInfo
        setCaption()
        MyBase.Show()
        Me.StatusBar1.Text = "Binding properties..."
        Me.Refresh()
        Me.PropertyGrid1.SelectedObject = mVersionInfo
        Me.StatusBar1.Text = "Ready."
        Me.Refresh()
    End Sub


    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' The menu check state is the single source, and TopMost and the toolbar button copy it,
        ' so all three stay in step.
        mnuTopMost.Checked = Not (mnuTopMost.Checked)
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Try
            Me.StatusBar1.Text = "Refreshing properties..."
            ' Re-reads the properties of the same bound object; mVersionInfo itself is not
            ' replaced.
            Me.PropertyGrid1.Refresh()
            setCaption()
            Me.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        ' Runs after success or a caught error alike, so the status always returns to Ready.
        Me.StatusBar1.Text = "Ready."
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Buttons whose Tag matches no case do nothing. The handlers ignore their sender and e, so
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

    Private Sub frmFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.File)
        PropertyGrid1.ToolbarVisible = True
        PropertyGrid1.HelpVisible = True
    End Sub

    Private Sub frmFile_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Undoes the registration made in frmFile_Load.
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub
End Class
