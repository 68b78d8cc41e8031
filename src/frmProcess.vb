Partial Public Class frmProcess
    Inherits System.Windows.Forms.Form

    Dim mProcess As Process

    Private Sub setCaption()
        Me.Text = "Process " & mProcess.ProcessName & " (" & mProcess.Id & ") " & Now.ToLongTimeString
    End Sub

    ''' <summary>
    ''' The process itself goes into the grid; its modules and environment variables are listed on
    ''' their own tabs, from which frmFile and frmEnviron open.
    ''' </summary>
    Public Overloads Sub show(ByVal p As System.Diagnostics.Process)
        mProcess = p
        Me.setCaption()

        MyBase.Show()
        ' Me.Refresh repaints so this text shows while the grid binds.
        StatusBar1.Text = "Binding properties..."
        Me.Refresh()
        PropertyGrid1.SelectedObject = mProcess
        StatusBar1.Text = "Ready."
        listEnvironment()
        listModules()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Another process may refuse its module list (or, under Mono, give only part of it): the list
    ''' keeps what was read and the status bar tells why it stopped.
    ''' </summary>
    Private Sub listModules()
        lvModules.Items.Clear()
        Try
            For Each m As ProcessModule In mProcess.Modules
                Dim lvi As ListViewItem = lvModules.Items.Add(m.ModuleName)
                lvi.SubItems.Add(m.FileName)
                lvi.Tag = m
            Next
        Catch ex As Exception
            StatusBar1.Text = "Modules: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' For a process this program did not start, StartInfo is a new one whose variables are copied
    ''' from this program's own environment when first read (so under .NET and Mono alike).
    ''' </summary>
    Private Sub listEnvironment()
        lvEnvironment.Items.Clear()
        For Each var As DictionaryEntry In mProcess.StartInfo.EnvironmentVariables
            Dim lvi As ListViewItem = lvEnvironment.Items.Add(var.Key)
            lvi.SubItems.Add(var.Value)
        Next
    End Sub

    Private Sub lvModules_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvModules.DoubleClick
        For Each lvi As ListViewItem In lvModules.SelectedItems
            Try
                Dim m As ProcessModule = lvi.Tag
                Dim frm As New frmFile
                frm.show(m.FileVersionInfo)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Next
    End Sub

    Private Sub lvEnvironment_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvEnvironment.DoubleClick
        For Each lvi As ListViewItem In lvEnvironment.SelectedItems
            Dim frm As New frmEnviron
            frm.show(lvi.Text, lvi.SubItems(1).Text)
        Next
    End Sub

    '--------------------------------------------------------------------------
    ' main window menu handlers
    '--------------------------------------------------------------------------
    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        mnuTopMost.Checked = Not (mnuTopMost.Checked)
        Me.TopMost = mnuTopMost.Checked
        ' The menu check holds the state; the toggle button's own push is overwritten so both stay
        ' in step.
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    ''' <summary>
    ''' Process.Refresh drops the cached figures so the grid reads them again; the environment
    ''' list stays the one StartInfo took first.
    ''' </summary>
    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Try
            StatusBar1.Text = "Refreshing properties..."
            mProcess.Refresh()
            PropertyGrid1.Refresh()
            Me.setCaption()
            StatusBar1.Text = "Ready."
            listModules()
            Me.Refresh()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
            StatusBar1.Text = "Ready."
        End Try
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        ' Tags must match those set in the designer; the separator's Nothing matches no case.
        ' The menu handlers are called with Nothing arguments, so they must not use sender or e.
        Select Case e.Button.Tag
            Case "Refresh" : mnuRefresh_Click(Nothing, Nothing)
            Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
            Case "WebDoctor" : mnuWebDoctor_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub frmProcess_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Paired with removeWindow in the Closed handler.
        WindowsManager.mainWindow.addWindow(Me, frmShells.IconIndex.Process)
    End Sub

    Private Sub frmProcess_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        WindowsManager.mainWindow.removeWindow(Me)
    End Sub
End Class
