''' <summary>
''' Lets the user edit one project Slide's URL, flags, target, post data and headers in a modal
''' dialog. showDialog stores the slide and title, fills the text boxes through refreshForm, shows
''' the form and then disposes it, returning whether Cancel was pressed. OK copies the fields back
''' through applyForm before closing, while Cancel only sets mCanceled. While the form is open, it
''' is listed in the main window, and toolbar buttons run the matching menu handlers.
''' </summary>
Public Class frmSlide

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The slide being edited, set by showDialog before refreshForm runs; refreshForm and applyForm
    ''' write to it directly.
    ''' </summary>
    Private mSlide As project.Slide
    Private mTitle As String


    Private Sub setCaption()
        ' The caption records when the fields were last loaded, so the Refresh menu also updates
        ' the shown time.
        Text = "Slide (" & mTitle & ") " & Now.ToLongTimeString
    End Sub

    Private Sub refreshForm()
        txtURL.Text = mSlide.URL
        txtFlags.Text = mSlide.Flags
        txtTarget.Text = mSlide.Target
        txtPostdata.Text = mSlide.PostData
        txtHeaders.Text = mSlide.Headers
    End Sub

    Private Sub applyForm()
        ' CInt throws on non-numeric text, before anything is stored.
        mSlide.Flags = CInt(txtFlags.Text)
        mSlide.URL = txtURL.Text
        mSlide.Target = txtTarget.Text
        mSlide.PostData = txtPostdata.Text
        mSlide.Headers = txtHeaders.Text
    End Sub

    ''' <summary>
    ''' Only cmdCancel sets this to True, so closing through OK, Exit or the window's close box
    ''' makes showDialog return False.
    ''' </summary>
    Private mCanceled As Boolean = False
    Public Function showDialog(ByVal slide As webdoctor.project.Slide, _
                               ByVal title As String, _
                               ByVal owner As Form) As Boolean
        mSlide = slide
        mTitle = title
        ' The fields are filled before the form is shown, so the dialog never appears with empty
        ' boxes.
        refreshForm()
        setCaption()
        MyBase.ShowDialog(owner)
        ' A closed modal dialog is only hidden. Disposed here, it leaves Mono no finalizer that
        ' lays it out again (for a message box it owned) once its fonts are freed, a crash.
        Me.Dispose()
        Return mCanceled
    End Function

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' The menu check is the single state; TopMost and the toolbar button copy it, so both
        ' entry points stay in step.
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Try
            refreshForm()
            setCaption()
            Me.Refresh()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Tags that match no case do nothing, and the handlers are called with Nothing because
        ' they ignore sender and e.
        Select Case e.Button.Tag
            Case "Refresh" : mnuRefresh_Click(Nothing, Nothing)
            Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
            Case "Request" : mnuNewRequest_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        webdoctor.WindowsManager.showMainWindow()
    End Sub

    Private Sub frmSlide_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is added with the Slide icon here, and the Closed handler removes it again.
        webdoctor.WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Slide)
    End Sub

    Private Sub frmSlide_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        webdoctor.WindowsManager.mainWindow.removeWindow(Me)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The flag is set before Close so that showDialog sees it once ShowDialog returns.
        mCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' If applyForm throws, the message is shown, Close is skipped and the dialog stays open.
        Try
            applyForm()
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub mnuNewRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewRequest.Click
        ' This uses the URL text box as currently typed, not the stored slide URL.
        webdoctor.WindowsManager.newRequest(txtURL.Text)
    End Sub

End Class
