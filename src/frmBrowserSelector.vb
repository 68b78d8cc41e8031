#Region " Imports "

Option Explicit On

Imports System.ComponentModel
Imports SHDocVw

#End Region

''' <summary>Allows use to modify the list of Explorer windows</summary>
''' <remarks></remarks>
Public Class frmBrowserSelector

#Region " Construction  "

  Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

#End Region

#Region " Locals "

  Private mSelectedBrowser As InternetExplorer

#End Region

#Region " Methods "

  ''' <summary>Shows dialog and updates browser list</summary>
  Public Function showDialog(ByVal title As String, ByVal ie As InternetExplorer) As InternetExplorer
    ' Cleared so a choice from an earlier showing is not returned; Cancel, Close or OK with no
    ' row selected return Nothing.
    mSelectedBrowser = Nothing
    If title Is Nothing Then title = "Select a browser"
    Me.Text = title

    ' we want to setup the listview to show the current selected browser
    refresh(ie)

    ' show dialog
    MyBase.ShowDialog()

    Return mSelectedBrowser
  End Function


  ''' <summary>Refreshes list of browsers</summary>
  Public Overloads Sub refresh(ByVal selectedBrowser As InternetExplorer)
    Dim shellWindows As New ShellWindowsClass
    Dim ie As InternetExplorer
    Dim item As ListViewItem

    ' Drop each row's reference to its browser object before the rows are removed.
    For Each item In lvBrowsers.Items
      item.Tag = Nothing
    Next
    lvBrowsers.Items.Clear()

    For Each ie In shellWindows
      ' A window that throws while being read is skipped, its half-filled row removed, so the
      ' remaining windows are still listed.
      Try
        item = lvBrowsers.Items.Add(ie.LocationName)
        item.SubItems.Add(ie.LocationURL)
        item.SubItems.Add(CStr(ie.HWND))
        ' Icon 3 marks Internet Explorer windows and icon 4 all other shell windows; indexes 0
        ' to 2 are the toolbar images.
        If ie.FullName.ToUpper.IndexOf("IEXPLORE") > 0 Then
          item.ImageIndex = 3
        Else
          item.ImageIndex = 4
        End If
        item.Tag = ie

        If Not (selectedBrowser Is Nothing) Then
          ' Matched by window handle, so a browser object obtained elsewhere still selects its
          ' row.
          If selectedBrowser.HWND = ie.HWND Then
            item.Selected = True
          End If
        End If
      Catch ex As Exception
        If Not item Is Nothing AndAlso item.Tag Is Nothing Then item.Remove()
      End Try
    Next
    ie = Nothing
    shellWindows = Nothing

    MyBase.Refresh()
  End Sub

#End Region

#Region " Event Handlers "

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
    mSelectedBrowser = Nothing
    ' Hiding ends the modal ShowDialog but keeps the form for reuse.
    Me.Hide()
  End Sub

  Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
    mSelectedBrowser = New InternetExplorerClass
    ' A result, not just Hide, ends the modal ShowDialog: under Mono a dialog only hidden leaves
    ' the windows it disabled (this project window among them) disabled.
    Me.DialogResult = DialogResult.OK
  End Sub

  Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
    If lvBrowsers.SelectedItems.Count > 0 Then
      mSelectedBrowser = CType(lvBrowsers.SelectedItems(0).Tag, InternetExplorer)
    End If
    Me.DialogResult = DialogResult.OK
  End Sub

  Private Sub lvBrowsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvBrowsers.DoubleClick
    cmdOK_Click(Nothing, Nothing)
  End Sub

  Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
    mnuTopMost.Checked = Not mnuTopMost.Checked
    Me.TopMost = mnuTopMost.Checked
    ' Keeps the toolbar toggle in step with the menu check.
    tbbTopmost.Pushed = mnuTopMost.Checked
  End Sub

  Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
    Me.refresh(Nothing)
  End Sub


  Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
    cmdCancel_Click(Nothing, Nothing)
    Me.Close()
  End Sub

  Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
    ' These cases must match the Tag strings set on the toolbar buttons.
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
#End Region

End Class
