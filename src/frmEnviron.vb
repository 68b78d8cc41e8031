' Shows a name and value in a window, with the name as the title and the value in a rich text box.
' The window registers itself in the main window's list when loaded and removes itself when
' closed. Menu and toolbar commands share the same handlers.
Partial Public Class frmEnviron

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

  ''' <summary>
  ''' The text and title are set before the base Show, so the window opens already filled.
  ''' </summary>
  Public Overloads Sub show(ByVal name As String, ByVal value As String)
    rtValue.Text = value
    Me.Text = name
    MyBase.Show()
  End Sub


  Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
    ' The menu check is the one stored state: TopMost and the toolbar button are copied from it,
    ' so the two controls cannot drift apart.
    mnuTopMost.Checked = Not mnuTopMost.Checked
    Me.TopMost = mnuTopMost.Checked
    tbbTopmost.Pushed = mnuTopMost.Checked
  End Sub

  Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
    Me.Close()
  End Sub

  Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
    ' Buttons are matched by Tag, and a tag with no case does nothing.
    Select Case e.Button.Tag
      Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
      Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
    End Select
  End Sub

  Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
    WindowsManager.showMainWindow()
  End Sub

  Private Sub frmEnviron_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Information)
  End Sub

  ''' <summary>
  ''' Pairs with the addWindow call in Load, so a closed form leaves no entry behind.
  ''' </summary>
  Private Sub frmEnviron_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    WindowsManager.mainWindow.removeWindow(Me)
  End Sub

  Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
    Me.Close()
  End Sub
End Class
