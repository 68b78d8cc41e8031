' Shows a popup's URL in a notice that fades in, pauses, fades out and then closes itself. show
' fills in the text and starts tmShow, which hands off to tmWait, which hands off to tmHide. All
' three timers share the one ticks counter. Moving the mouse over the notice stops every timer and
' makes it fully opaque, and leaving the form restarts the fade-out.
Imports System.ComponentModel


Public Class frmPopup

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


    ''' <summary>
    ''' Step counter shared by the three timers; each hand-off resets it to zero.
    ''' </summary>
    Dim ticks As Integer = 0
    Dim firstActivation As Boolean = True
    Dim mPopup As webdoctor.Browsers.Popup
    Sub show(ByVal popup As webdoctor.Browsers.Popup)

        mPopup = popup
        Me.Text = "Popup (" & popup.id & ") " & popup.timestamp

        lnkUrl.Text = popup.URL
        Me.Opacity = 0
        tmShow.Enabled = True

        ' Returns at once; the timers fade the form in and out and close it.
        MyBase.Show()

    End Sub

    Private Sub Form_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub tmShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmShow.Tick

        ticks += 1

        ' Ticks 1 to 8 give opacity 0.1 to 0.8, and the ninth tick starts the wait phase.
        If ticks < 9 Then
            Me.Opacity = (ticks * 10) / 100
        Else
            tmShow.Enabled = False
            tmWait.Enabled = True
            ticks = 0
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Pins the form to the bottom right corner of the primary screen's working area.
        Me.Top = Screen.PrimaryScreen.WorkingArea.Height - Me.Height
        Me.Left = Screen.PrimaryScreen.WorkingArea.Width - Me.Width
        Me.TopMost = True

        Me.Opacity = 0

    End Sub

    Private Sub tmHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmHide.Tick

        ticks += 1

        ' Ticks 1 to 10 lower opacity from 0.9 to 0, and the eleventh tick closes the form.
        If ticks <= 10 Then
            Me.Opacity = ((10 - ticks) * 10) / 100
        Else
            tmHide.Enabled = False
            ticks = 0
            Me.Close()
        End If

    End Sub

    Private Sub tmWait_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmWait.Tick

        ticks += 1

        ' Ends on the third tick, so the notice stays put for two ticks before fading.
        If ticks > 2 Then
            tmWait.Enabled = False
            ticks = 0
            tmHide.Enabled = True
        End If

    End Sub

    Private Sub Form_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter

    End Sub

    Private Sub lnkUrl_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUrl.LinkClicked
        ' Uses the popup stored by show, so show must run first.
        mPopup.open()
        Me.Close()
    End Sub

    Private Sub Form_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave

        ' Restarts the fade-out from its first step, at opacity 0.9.
        ticks = 0
        tmHide.Enabled = True

    End Sub

    Private Sub frmPopup_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseHover

    End Sub

    Private Sub Form_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        ticks = 0

        tmWait.Enabled = False
        tmShow.Enabled = False
        tmHide.Enabled = False

        Me.Opacity = 1

    End Sub

    Private Sub frmPopup_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Disabled so that no Tick handler runs on a closed form.
        tmWait.Enabled = False
        tmShow.Enabled = False
        tmHide.Enabled = False

    End Sub

    Private Sub lnkUrl_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lnkUrl.MouseMove
        ' The child controls receive mouse moves over their own area, so they are forwarded here
        ' to keep the notice open.
        Form_MouseMove(Nothing, Nothing)
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        Form_MouseMove(Nothing, Nothing)
    End Sub
End Class
