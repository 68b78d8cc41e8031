' Event handlers for the main window, which tracks three lists: browser shells, the program's own
' windows and intercepted popups. Each list row keeps its live object in Tag, and handlers read
' that object back when acting on a selection. Toolbar buttons, main menus, context menus and the
' tray menu all call the same menu handlers, passing Nothing for sender and e. On load the form
' gives its shell list and popup handler to ShellsManager before the first refresh. Windows come
' and go through addWindow and removeWindow, which raise windowAdded and windowRemoved so
' listeners see each change.
#Region " Imports "

Imports webdoctor.Browsers
Imports mshtml
Imports SHDocVw
Imports system.IO
Imports System.Runtime.Remoting

#End Region

Partial Public Class frmShells
    Inherits System.Windows.Forms.Form
    Implements mMain.SingleInstance.ISingleInstanceForm

#Region " Add / Remove Popups "

    ''' <summary>
    ''' Adds a row whose columns are, in order, time, URL, target, redirection and window handle.
    ''' The Integer handle becomes subitem text through implicit conversion. Unlike the other lists,
    ''' no Tag is set, so nothing later reads an object back from these rows.
    ''' </summary>
    Public Sub addRedirection(ByVal timestamp As Date, ByVal URL As String, ByVal Target As String, ByVal Redirection As String, ByVal Hwnd As Integer)
        Dim lvItem As ListViewItem = Me.lvRedirections.Items.Add(timestamp.ToLongTimeString)
        lvItem.SubItems.Add(URL)
        lvItem.SubItems.Add(Target)
        lvItem.SubItems.Add(Redirection)
        lvItem.SubItems.Add(Hwnd)
        lvItem.ImageIndex = IconIndex.Webspy
    End Sub

    ''' <summary>
    ''' Column order matters: the item text is SubItems(0), URL is 1, state text is 2 and id is 3.
    ''' refreshPopups rewrites SubItems(2) and depends on this layout. The Popup goes in Tag so that
    ''' refresh, double-click and the properties window can reach it.
    ''' </summary>
    Public Sub addPopup(ByVal popup As Popup)
        Dim lvItem As ListViewItem = Me.lvPopups.Items.Add(popup.timestamp)
        lvItem.SubItems.Add(popup.URL)
        lvItem.SubItems.Add(popup.stateText)
        lvItem.SubItems.Add(popup.id)
        lvItem.Tag = popup

        ' Only the opened and stopped states choose an icon. Any other state keeps the list view's
        ' default image.
        Select Case popup.state
            Case Popup.eStates.opened : lvItem.ImageIndex = IconIndex.Browser
            Case Popup.eStates.stopped : lvItem.ImageIndex = IconIndex.Popup
        End Select
    End Sub

    ''' <summary>
    ''' The timestamp is taken once, so the Time column and the windowAdded event carry the same
    ''' string.
    ''' </summary>
    Public Sub addWindow(ByVal frm As Form, ByVal icon As IconIndex)

        Dim timestamp As String = Now.ToLongTimeString
        Dim lvItem As ListViewItem = Me.lvWindows.Items.Add(frm.Text)
        lvItem.SubItems.Add(timestamp)

        ' removeWindow finds the row by reference equality on this Tag, so the same Form instance
        ' must later be passed to remove it.
        lvItem.Tag = frm
        lvItem.ImageIndex = icon


        ' write to watchdog the creation of the new window
        RaiseEvent windowAdded(frm, timestamp)


    End Sub

    ''' <summary>
    ''' Removes only the first row whose Tag is this exact form instance. If no row matches, nothing
    ''' changes and windowRemoved is not raised.
    ''' </summary>
    Public Sub removeWindow(ByVal frm As Form)
        For Each lvItem As ListViewItem In Me.lvWindows.Items
            If CType(lvItem.Tag, Form) Is frm Then
                lvItem.Remove()

                ' write to watchdog the removal of the window
                RaiseEvent windowRemoved(frm)

                ' Leaving at once avoids continuing a For Each over a collection that was just
                ' changed.
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies each form's current caption into its row, writing only when the text differs. Rows
    ''' with no form in Tag are skipped.
    ''' </summary>
    Private Sub refreshWindows()
        For Each lvItem As ListViewItem In Me.lvWindows.Items
            Dim frm As Form = lvItem.Tag
            If Not frm Is Nothing AndAlso lvItem.Text <> frm.Text Then lvItem.Text = frm.Text
        Next
    End Sub

    ''' <summary>
    ''' The state text is rewritten only when the popup reports stateChanged. The icon is reassigned
    ''' on every pass.
    ''' </summary>
    Private Sub refreshPopups()
        For Each lvItem As ListViewItem In Me.lvPopups.Items
            Dim pop As Popup = lvItem.Tag
            If Not pop Is Nothing Then
                If pop.stateChanged Then
                    lvItem.SubItems(2).Text = pop.stateText
                End If

                Select Case pop.state
                    Case Popup.eStates.opened : lvItem.ImageIndex = IconIndex.Browser
                    Case Popup.eStates.stopped : lvItem.ImageIndex = IconIndex.Popup
                End Select

                ' Clearing the flag means an unchanged popup's state text is left alone on the
                ' next refresh.
                pop.stateChanged = False
            End If
        Next
    End Sub

#End Region

#Region " Form Events "


    ''' <summary>
    ''' The main window, shell list and popup handler are registered with the managers before
    ''' ShellsManager.refresh runs. The refresh therefore already sees this form's controls.
    ''' </summary>
    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WindowsManager.mainWindow = Me
        ShellsManager.lvShells = Me.lvShells
        ShellsManager.popupHandler = Me.wbPopupHandler

        ShellsManager.refresh()
    End Sub

    Private Sub lvShells_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvShells.DoubleClick
        mnuShowSelectedBrowsers_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens a separate browser properties window for each selected shell, passing the listener's
    ''' ie object. There is no error handling here, unlike the other edit commands.
    ''' </summary>
    Private Sub mnuEditBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditBrowser.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.SelectedItems
            Dim listener As ShellListener = lvItem.Tag
            Dim w As frmInternetExplorer = New frmInternetExplorer
            w.show(listener.ie)
        Next
    End Sub

    ''' <summary>
    ''' Chooses the action by the button's Tag string. A Tag that matches no case does nothing.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
                      Handles ToolBar1.ButtonClick
        Select Case e.Button.Tag
            Case "New" : mnuNew_Click(Nothing, Nothing)
            Case "Properties" : mnuEditBrowser_Click(Nothing, Nothing)
            Case "Popups" : mnuPopups_Click(Nothing, Nothing)
            Case "TopMost" : mnuTopMost_Click(Nothing, Nothing)
            Case "Refresh" : mnuRefresh_Click(Nothing, Nothing)
            Case "ArrangeWindows" : mnuArrangeSelectedWindows_Click(Nothing, Nothing)
            Case "Documents" : mnuEditDocument_Click(Nothing, Nothing)
            Case "Locations" : mnuEditLocation_Click(Nothing, Nothing)
            Case "HTML" : mnuEditHTML_Click(Nothing, Nothing)
            Case "Processes" : mnuEditProcess_Click(Nothing, Nothing)
            Case "Settings" : mnuEditSettings_Click(Nothing, Nothing)
            Case "HTTPRequest" : mnuNewHTTPRequest_Click(Nothing, Nothing)
            Case "WebSlide" : mnuNewWebSlide_Click(Nothing, Nothing)
            Case "Window" : mnuEditHTMLWindow_Click(Nothing, Nothing)
            Case "Webspy" : mnuToggleWebspy_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' One flag drives three controls: the menu check, the toolbar button and the tray menu check.
    ''' Together with the status text, they all stay in step whichever control triggered the toggle.
    ''' </summary>
    Private Sub mnuPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                      Handles mnuPopups.Click

        ShellsManager.stopPopups = Not ShellsManager.stopPopups

        mnuPopups.Checked = ShellsManager.stopPopups
        tbbPopups.Pushed = ShellsManager.stopPopups
        Me.mnuNotifyStopPopups.Checked = ShellsManager.stopPopups

        If ShellsManager.stopPopups Then
            Me.StatusBar1.Text = "Popups stopped."
        Else
            Me.StatusBar1.Text = "Popups allowed."
        End If

    End Sub

    ''' <summary>
    ''' Any exception while closing windows or starting the timer is swallowed, so Exit never shows
    ''' an error.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Try

            ' close all windows
            ' Each close removes its row: the loop runs over a copy, as Mono's list does not copy.
            For Each lvItem As ListViewItem In New ArrayList(Me.lvWindows.Items)
                Dim frm As Form = lvItem.Tag
                frm.Close()
            Next

            ' Application.Exit would raise the main window's Closing, which cancels it; ending this
            ' thread's message loop ends the program once the other windows are closed. A play's
            ' DoEvents takes the quit message for itself, so it is sent again on each tick until the
            ' outermost loop gets it.
            Dim quit As New Timer With {.Interval = 100}
            ' The 100 ms timer keeps calling ExitThread until the loop that owns it ends. It is
            ' never stopped here.
            AddHandler quit.Tick, Sub() Application.ExitThread()
            quit.Start()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNew.Click
        ShellsManager.newShell()
    End Sub

    ''' <summary>
    ''' The menu check is the source of truth. TopMost and the toolbar button are both copied from
    ''' it after it flips.
    ''' </summary>
    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        Me.mnuTopMost.Checked = Not Me.mnuTopMost.Checked
        Me.TopMost = Me.mnuTopMost.Checked
        Me.tbbTopmost.Pushed = Me.mnuTopMost.Checked
    End Sub

    ''' <summary>
    ''' Saves the status text, shows a temporary message and puts the old text back. Shells are
    ''' refreshed first, then window captions, then popup states.
    ''' </summary>
    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        Dim statusText As String = Me.StatusBar1.Text
        Me.StatusBar1.Text = "Refreshing..."
        ShellsManager.refresh()
        Me.refreshWindows()
        Me.refreshPopups()
        Me.StatusBar1.Text = statusText
    End Sub

    ''' <summary>
    ''' Asks each selected shell's listener to quit. The rows themselves are not removed here.
    ''' </summary>
    Private Sub mnuCloseSelectedBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseSelectedBrowsers.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.SelectedItems
            Dim listener As ShellListener = lvItem.Tag
            listener.quit()
        Next
    End Sub

    ''' <summary>
    ''' Acts on whichever tab is showing: 0 is shells, 1 is windows and 2 is popups. Any other index
    ''' selects nothing. The three context-menu Select All entries all route here, so each one works
    ''' on the current tab.
    ''' </summary>
    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        Dim lvItem As ListViewItem
        Select Case Me.TabControl1.SelectedIndex
            Case 0 ' shells
                For Each lvItem In Me.lvShells.Items
                    lvItem.Selected = True
                Next
            Case 1 ' windows
                For Each lvItem In Me.lvWindows.Items
                    lvItem.Selected = True
                Next
            Case 2 ' popups
                For Each lvItem In Me.lvPopups.Items
                    lvItem.Selected = True
                Next

        End Select

    End Sub

    ''' <summary>
    ''' Calls quit on every shell listener in the list, selected or not.
    ''' </summary>
    Private Sub mnuCloseAllBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAllBrowsers.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.Items
            Dim listener As ShellListener = lvItem.Tag
            listener.quit()
        Next
    End Sub

    ''' <summary>
    ''' Each row has its own Try, so a shell whose ie or handle can no longer be read is skipped
    ''' silently and the remaining rows are still shown.
    ''' </summary>
    Private Sub mnuShowSelectedBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowSelectedBrowsers.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.SelectedItems
            Try
                Dim listener As ShellListener = lvItem.Tag
                WindowsManager.ShowWindow(listener.ie.HWND)
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub ctxRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRefresh.Click
        mnuRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxCloseSelectedBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCloseSelectedBrowsers.Click
        mnuCloseSelectedBrowsers_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxCloseAllBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCloseAllBrowsers.Click
        mnuCloseAllBrowsers_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxEditBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxEditBrowser.Click
        mnuEditBrowser_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSelectAll.Click
        mnuSelectAll_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxShowSelectedBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxShowSelectedBrowsers.Click
        mnuShowSelectedBrowsers_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' On the shell tab the browser windows are arranged against this form's handle; on the windows
    ''' tab the program's own forms are. Both use the same 0.4 argument. On the popups tab nothing
    ''' is arranged, but the form is still activated and redrawn.
    ''' </summary>
    Private Sub mnuArrangeSelectedWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeSelectedWindows.Click
        Dim item As ListViewItem

        Select Case TabControl1.SelectedIndex
            Case 0 ' shell tab : we arrange its documents
                For Each item In Me.lvShells.SelectedItems
                    Dim listener As ShellListener = item.Tag
                    WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32, listener.ie.HWND, 0.4)
                Next
            Case 1 ' window tab : we arrange its windows
                For Each item In Me.lvWindows.SelectedItems
                    Dim frm As Form = item.Tag
                    WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32, frm.Handle.ToInt32, 0.4)
                Next
        End Select

        ' Brings this form back to the front after the arrangement, then repaints it.
        Me.Activate()
        Me.Refresh()

    End Sub

    ''' <summary>
    ''' The tray icon is hidden first. DoEvents then gives pending messages a chance to run before
    ''' the handler reference is dropped. Errors are ignored because the form is already closed.
    ''' </summary>
    Private Sub frmShells_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Try
            Me.NotifyIcon1.Visible = False
            Application.DoEvents()
            ' Removing the reference in ShellsManager will let the garbage collector destroy the object
            ShellsManager.popupHandler = Nothing

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Calls open on the Popup kept in each selected row's Tag.
    ''' </summary>
    Private Sub lvPopups_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvPopups.DoubleClick
        Dim item As ListViewItem
        For Each item In Me.lvPopups.SelectedItems
            Dim pop As Popup = item.Tag
            pop.open()
        Next
    End Sub

    ''' <summary>
    ''' Restores each selected form from minimized or maximized, then activates it.
    ''' mnuShowSelectedWindows does the same.
    ''' </summary>
    Private Sub lvWindows_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvWindows.DoubleClick
        Dim item As ListViewItem
        For Each item In Me.lvWindows.SelectedItems
            Dim frm As Form = item.Tag
            frm.WindowState = FormWindowState.Normal
            frm.Activate()
        Next
    End Sub

    Private Sub mnuNotifyShowWebdoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotifyShowWebdoctor.Click
        WindowsManager.showMainWindow()
    End Sub

    Private Sub mnuNotifyStopPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotifyStopPopups.Click
        mnuPopups_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuNotifyCloseAllBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotifyCloseAllBrowsers.Click
        mnuCloseAllBrowsers_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Closes every listed form, iterating a snapshot of the rows for the same reason given in the
    ''' exit handler.
    ''' </summary>
    Private Sub mnuCloseAllWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAllWindows.Click

        For Each lvItem As ListViewItem In New ArrayList(Me.lvWindows.Items)
            Dim frm As Form = lvItem.Tag
            frm.Close()
        Next
    End Sub

    Private Sub mnuNotifyCloseAllWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotifyCloseAllWindows.Click
        mnuCloseAllWindows_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuNotifyExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotifyExit.Click
        mnuExit_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs on losing focus. Once minimized and not shown in the taskbar, the form becomes
    ''' invisible, leaving the tray menu as the way back.
    ''' </summary>
    Private Sub frmShells_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' hide the window when minimized unless it is shown in the taskbar
        If Me.WindowState = FormWindowState.Minimized And Not Me.mnuShowInTaskBar.Checked Then
            Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Flips the taskbar setting and mirrors it in the menu check. frmShells_Deactivate reads that
    ''' check.
    ''' </summary>
    Private Sub mnuShowInTaskBar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowInTaskBar.Click
        Me.ShowInTaskbar = Not Me.ShowInTaskbar
        Me.mnuShowInTaskBar.Checked = Me.ShowInTaskbar
    End Sub

    ''' <summary>
    ''' Resets the form to fully opaque whenever it gains focus.
    ''' </summary>
    Private Sub frmShells_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Opacity = 1
    End Sub

    Private Sub lvShells_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvShells.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens one document window per selected shell. A failure on one row is shown as an
    ''' information box and the loop goes on to the next row.
    ''' </summary>
    Private Sub mnuEditDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditDocument.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.SelectedItems
            Try
                Dim listener As ShellListener = lvItem.Tag
                Dim w As frmHtmlDocument = New frmHtmlDocument
                w.show(listener.ie)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Fetches the shell's document as an HTMLDocument and its location object, then hands both the
    ''' browser and the location to the editor. Any failure on the way is reported per row.
    ''' </summary>
    Private Sub mnuEditLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditLocation.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.SelectedItems
            Try
                Dim listener As ShellListener = lvItem.Tag
                Dim doc As HTMLDocument = listener.ie.Document
                Dim loc As HTMLLocation = doc.location
                Dim w As frmHtmlLocation = New frmHtmlLocation
                w.show(listener.ie, loc)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Starts the HTML editor at the document's root element, so the whole page tree is reachable
    ''' from there.
    ''' </summary>
    Private Sub mnuEditHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditHTML.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.SelectedItems
            Try
                Dim listener As ShellListener = lvItem.Tag

                Dim doc As HTMLDocument = listener.ie.Document
                Dim el As IHTMLElement = doc.documentElement
                Dim w As frmHtmlElement = New frmHtmlElement
                w.show(listener.ie, el)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Resolves the owning process from the browser's window handle. If no process is found, the
    ''' handle is reported and Continue For moves on to the next selected shell. Exceptions are
    ''' reported the same way.
    ''' </summary>
    Private Sub mnuEditProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditProcess.Click
        Dim lvItem As ListViewItem
        For Each lvItem In Me.lvShells.SelectedItems
            Try
                Dim listener As ShellListener = lvItem.Tag
                Dim proc As System.Diagnostics.Process = WindowsManager.getWindowProcess(listener.ie.HWND)

                If proc Is Nothing Then
                    MsgBox("Unable to find process from window handle : " & listener.ie.HWND)
                    Continue For
                End If

                Dim w As frmProcess = New frmProcess
                w.show(proc)

            Catch ex As Exception
                MsgBox("Unable to get process from window handle." & vbNewLine & ex.Message, MsgBoxStyle.Information)
            End Try
        Next
    End Sub


    Private Sub ctxEditProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxEditProcess.Click
        mnuEditProcess_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxEditDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxEditDocument.Click
        mnuEditDocument_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxEditHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxEditHTML.Click
        mnuEditHTML_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxEditLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxEditLocation.Click
        mnuEditLocation_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens one properties window per selected popup, at the system's default location. Its
    ''' topmost state is forced off in the window, the menu check and the toolbar button. The row's
    ''' Tag, the Popup, is passed to show.
    ''' </summary>
    Private Sub mnuEditPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPopups.Click
        Dim item As ListViewItem
        For Each item In Me.lvPopups.SelectedItems
            Dim frm As frmPopupProperties = New frmPopupProperties
            frm.StartPosition = FormStartPosition.WindowsDefaultLocation
            frm.TopMost = False
            frm.mnuTopMost.Checked = False
            frm.tbbTopmost.Pushed = False
            frm.show(item.Tag)
        Next
    End Sub

    Private Sub lvWindows_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvWindows.SelectedIndexChanged

    End Sub

    Private Sub mnuShowSelectedWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowSelectedWindows.Click
        Dim item As ListViewItem
        For Each item In Me.lvWindows.SelectedItems
            Dim frm As Form = item.Tag
            frm.WindowState = FormWindowState.Normal
            frm.Activate()
        Next
    End Sub

    ''' <summary>
    ''' Iterates a snapshot of the selection, since closing a form removes its row while the loop is
    ''' still running.
    ''' </summary>
    Private Sub mnuCloseSelectedWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseSelectedWindows.Click
        Dim item As ListViewItem
        For Each item In New ArrayList(Me.lvWindows.SelectedItems)
            Dim frm As Form = item.Tag
            frm.Close()
        Next
    End Sub

    Private Sub ctxSelectAllWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSelectAllWindows.Click
        mnuSelectAll_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxWindowsRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxWindowsRefresh.Click
        mnuRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxShowSelectedWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxShowSelectedWindows.Click
        mnuShowSelectedWindows_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxCloseSelectedWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCloseSelectedWindows.Click
        mnuCloseSelectedWindows_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxCloseAllWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCloseAllWindows.Click
        mnuCloseAllWindows_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Clearing Tag before removal leaves the removed row holding no Popup. Only the list rows are
    ''' affected; nothing is called on the popups themselves.
    ''' </summary>
    Private Sub mnuCloseSelectedPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseSelectedPopups.Click
        Dim item As ListViewItem
        For Each item In New ArrayList(Me.lvPopups.SelectedItems)
            item.Tag = Nothing
            item.Remove()
        Next
    End Sub

    ''' <summary>
    ''' Same as closing the selected popups, but applied to every row through a snapshot of the
    ''' whole list.
    ''' </summary>
    Private Sub mnuCloseAllPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAllPopups.Click
        Dim item As ListViewItem
        For Each item In New ArrayList(Me.lvPopups.Items)
            item.Tag = Nothing
            item.Remove()
        Next
    End Sub

    Private Sub ctxSelectAllPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSelectAllPopups.Click
        mnuSelectAll_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxRefreshPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRefreshPopups.Click
        mnuRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxViewPopupsPropeties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxViewPopupsPropeties.Click
        mnuEditPopups_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxCloseSelectedPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCloseSelectedPopups.Click
        mnuCloseSelectedPopups_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxCloseAllPopups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCloseAllPopups.Click
        mnuCloseAllPopups_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxArrangeSelectedWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxArrangeSelectedWindows.Click
        mnuArrangeSelectedWindows_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxArrangeSelectedBrowsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxArrangeSelectedBrowsers.Click
        mnuArrangeSelectedWindows_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Minimizes each selected form. Rows stay in the list, and the windows can be restored with
    ''' the show or double-click commands.
    ''' </summary>
    Private Sub mnuMinimizeSelectedWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMinimizeSelectedWindows.Click
        Dim item As ListViewItem
        For Each item In Me.lvWindows.SelectedItems
            Dim frm As Form = item.Tag
            frm.WindowState = FormWindowState.Minimized
        Next
    End Sub

#End Region

End Class
