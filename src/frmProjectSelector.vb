' Shows a modal picker over the project windows listed in the main window's list view, and returns
' the one the user picks or a newly created project. showDialog resets the result, rebuilds the
' list through refresh and, if no project exists, creates one without showing anything. While the
' picker is open, the windowAdded and windowRemoved events of mMainForm keep the list in step. The
' OK, New and Cancel handlers set mSelectedForm, which showDialog returns once the modal call
' ends.
Partial Public Class frmProjectSelector
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Because the field is WithEvents, setting it to Nothing detaches the windowAdded and
    ''' windowRemoved handlers, and assigning the main window attaches them again.
    ''' </summary>
    WithEvents mMainForm As frmShells
    ''' <summary>
    ''' Reset on each showDialog call so that an earlier pick is never returned.
    ''' </summary>
    Dim mSelectedForm As frmProject = Nothing
    ''' <summary>
    ''' A Nothing title falls back to the default caption. With an empty list, a new project is
    ''' created and returned directly, with events unhooked first.
    ''' </summary>
    Public Function showDialog(ByVal title As String) As frmProject
        mSelectedForm = Nothing
        If title Is Nothing Then title = "Select a project"
        Me.Text = title
        Call refresh()
        If lvWindows.Items.Count = 0 Then
            mMainForm = Nothing
            mSelectedForm = WindowsManager.newProject()
        Else
            ' Ok and New set DialogResult rather than Close, which ends this modal call but keeps
            ' the form for reuse; Mono gives the windows the dialog disabled back only then, not on
            ' a plain Hide. The main window's events are hooked again, as New unhooks them.
            mMainForm = WindowsManager.mainWindow
            MyBase.ShowDialog()
        End If

        Return mSelectedForm
    End Function

    ''' <summary>
    ''' The result stays Nothing, and hiding the form ends the modal call, so showDialog returns
    ''' Nothing.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        mSelectedForm = Nothing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' With nothing selected, the dialog still closes and returns Nothing. Tag holds the frmProject
    ''' stored by addForm.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If lvWindows.SelectedItems.Count > 0 Then
            mSelectedForm = lvWindows.SelectedItems(0).Tag
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The toolbar calls this too, so the button's Pushed state is copied from the menu check
    ''' rather than toggled on its own.
    ''' </summary>
    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Call refresh()
    End Sub

    ''' <summary>
    ''' Clears the result before closing, and the Closed handler then unregisters this form from the
    ''' main window.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        cmdCancel_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Buttons are dispatched by their Tag string, and an unknown tag does nothing.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Select Case e.Button.Tag
            Case "Refresh" : Call mnuRefresh_Click(Nothing, Nothing)
            Case "TopMost" : Call mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor" : Call mnuWebDoctor_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub frmProjectSelector_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    Private Sub frmProjectSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mMainForm = WindowsManager.mainWindow
        Call refresh()
    End Sub

    ''' <summary>
    ''' The second column shows the timestamp, and Tag keeps the form itself so that OK can return
    ''' it.
    ''' </summary>
    Private Sub addForm(ByVal frm As frmProject, ByVal timestamp As String)
        With lvWindows.Items.Add(frm.Text)
            .SubItems.Add(timestamp)
            .Tag = frm
            .ImageIndex = 3
            .Selected = True
            .EnsureVisible()

            MyBase.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Copies only items whose Tag has the exact type frmProject, so subclasses are skipped. Each
    ''' item of the main window is expected to have a Form in Tag and a second column.
    ''' </summary>
    Sub refresh()
        Dim frm As Form
        Dim LI As ListViewItem
        lvWindows.Items.Clear()
        For Each LI In WindowsManager.mainWindow.lvWindows.Items
            frm = LI.Tag
            If frm.GetType Is GetType(frmProject) Then
                Call addForm(frm, LI.SubItems(1).Text)
            End If
        Next
        MyBase.Refresh()
    End Sub

    ''' <summary>
    ''' Events are unhooked before the project is created, so this list does not react to it.
    ''' DoEvents runs pending messages before the dialog ends.
    ''' </summary>
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        mMainForm = Nothing
        mSelectedForm = WindowsManager.newProject()
        Application.DoEvents()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Forms that are already listed are ignored, so repeated notifications add no duplicates.
    ''' </summary>
    Private Sub mMainForm_windowAdded(ByVal frm As System.Windows.Forms.Form, ByVal timestamp As String) Handles mMainForm.windowAdded
        Dim LI As ListViewItem

        For Each LI In lvWindows.Items
            If LI.Tag Is frm Then Exit Sub
        Next

        If frm.GetType Is GetType(frmProject) Then
            addForm(frm, timestamp)
        End If
    End Sub

    ''' <summary>
    ''' Exits right after Remove, so the loop never goes on over the changed collection.
    ''' </summary>
    Private Sub mMainForm_windowRemoved(ByVal frm As System.Windows.Forms.Form) Handles mMainForm.windowRemoved
        Dim LI As ListViewItem

        For Each LI In lvWindows.Items
            If LI.Tag Is frm Then LI.Remove() : Exit Sub
        Next
    End Sub

    ''' <summary>
    ''' Double-click behaves like OK.
    ''' </summary>
    Private Sub lvWindows_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvWindows.DoubleClick
        cmdOK_Click(Nothing, Nothing)
    End Sub

    Private Sub lvWindows_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvWindows.SelectedIndexChanged

    End Sub
End Class
