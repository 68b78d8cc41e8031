' Menu, context-menu and tray-icon handlers for the shells window. Each context-menu handler
' forwards to the matching main-menu handler with Nothing for both arguments, so the work is done
' in one place. The selection-based commands loop over the selected lvShells items, take the
' ShellListener stored in each item's Tag, and open a form or act on that listener's browser.
' Items in lvWindows hold a Form in their Tag instead. Closing this window only minimizes it
' unless isSessionEnding is set.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing

Imports webdoctor.Browsers
Imports SHDocVw
Imports mshtml


Partial Public Class frmShells
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Signature for window-added notifications, which pass the form and a timestamp as a string.
    ''' </summary>
    Public Delegate Sub windowAddedEventHandler(ByVal frm As System.Windows.Forms.Form, ByVal timeStamp As String)
    Public Delegate Sub windowRemovedEventHandler(ByVal frm As System.Windows.Forms.Form)

    ''' <summary>
    ''' Values start at 0 and rise by one in declaration order, so Refresh is 0 and Webspy is 24.
    ''' Inserting or reordering a member shifts every later value.
    ''' </summary>
    Enum IconIndex
        Refresh
        Shell
        Browser
        Popup
        Properties
        TopMost
        ArrangeWindows
        Document
        Location
        HTMLElement
        Process
        File
        Frame
        Anchor
        Form
        Image
        Style
        Script
        Applet
        Config
        Request
        Slide
        Close
        Information
        Webspy
    End Enum
    ''' <summary>
    ''' With Option Strict Off, the Tag-to-Form assignment is a late-bound cast. An item whose Tag
    ''' is not a Form throws here with no handler, which stops the loop for the remaining windows.
    ''' </summary>
    Private Sub mnuMinimizeAllWindows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMinimizeAllWindows.Click
        Dim frm As Form
        Dim lvi As ListViewItem
        For Each lvi In lvWindows.Items
            frm = lvi.Tag
            frm.WindowState = FormWindowState.Minimized
        Next
    End Sub

    ''' <summary>
    ''' Passes Nothing for sender and args, so the target handler must not read them.
    ''' </summary>
    Private Sub ctxMinimizeSelectedWindows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxMinimizeSelectedWindows.Click
        mnuMinimizeSelectedWindows_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxMinimizeAllWindows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxMinimizeAllWindows.Click
        mnuMinimizeAllWindows_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuEditSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditSettings.Click
        Dim frm As New frmOptions()
        frm.showDialog(Me, frmOptions.OptionTabs.DefaultTab)
    End Sub

    ''' <summary>
    ''' The new request starts with only the scheme as its address.
    ''' </summary>
    Private Sub mnuNewHTTPRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewHTTPRequest.Click
        'create new HTTP request
        WindowsManager.newRequest("http://")
    End Sub

    Private Sub ctxEditHTTPRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxEditHTTPRequest.Click
        mnuEditHTTPRequest_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Each selected shell opens its own request form, pre-filled with that browser's current URL.
    ''' A failure on one item is shown as a message, and the loop continues with the next item.
    ''' </summary>
    Private Sub mnuEditHTTPRequest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditHTTPRequest.Click
        Dim lvi As ListViewItem
        For Each lvi In lvShells.SelectedItems
            Try
                Dim frm As New frmWebRequest
                Dim listener As ShellListener = lvi.Tag
                frm.show(listener.ie.LocationURL)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Next
    End Sub
    Private Sub mnuNewWebSlide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewWebSlide.Click
        WindowsManager.newProject()
    End Sub

    ''' <summary>
    ''' When isSessionEnding is true, the close goes ahead and Application.Exit ends the whole
    ''' program. Otherwise the close is cancelled and the window is minimized, so it stays alive.
    ''' </summary>
    Private Sub frmShells_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If (isSessionEnding) Then
            e.Cancel = False
            Application.Exit()
        Else
            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub
    ''' <summary>
    ''' Restores the main window through WindowsManager.
    ''' </summary>
    Private Sub NotifyIcon1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        WindowsManager.showMainWindow()
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim frmA As New frmAbout
        frmA.ShowDialog()
    End Sub
    Private Sub mnuCurrentProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCurrentProcess.Click
        Dim frm As New frmProcess
        frm.show(Process.GetCurrentProcess)
    End Sub
    ''' <summary>
    ''' The browser's Document is cast to HTMLDocument, and its parentWindow is passed along with
    ''' the browser. If the page is not an HTML document, the cast throws and is reported for that
    ''' item only.
    ''' </summary>
    Private Sub mnuEditHTMLWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEditHTMLWindow.Click
        Dim lvi As ListViewItem
        For Each lvi In lvShells.SelectedItems
            Try
                Dim listener As ShellListener = lvi.Tag
                Dim frm As New frmHtmlWindow
                Dim doc As mshtml.HTMLDocument = listener.ie.Document
                frm.show(listener.ie, doc.parentWindow)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        Next
    End Sub
    Private Sub ctxEditHTMLWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxEditHTMLWindow.Click
        mnuEditHTMLWindow_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' There is no Try block here, so an exception on one item ends the loop for the rest of the
    ''' selection. display runs after each toggle to refresh that listener.
    ''' </summary>
    Private Sub mnuToggleWebspy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuToggleWebspy.Click
        Dim lvi As ListViewItem
        For Each lvi In lvShells.SelectedItems
            Dim listener As ShellListener = lvi.Tag
            listener.toggleWebSpyMode()
            listener.display()
        Next
    End Sub
    Private Sub ctxToggleWebspy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxToggleWebspy.Click
        mnuToggleWebspy_Click(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Opens a fixed donation page in iexplore.exe explicitly rather than in the default browser.
    ''' </summary>
    Private Sub mnuDonate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDonate.Click
        Dim url As String = "https://www.paypal.com/cgi-bin/webscr?cmd=_xclick&business=owner%40mail%2eexample&item_name=WebDoctor%2eNet&no_shipping=0&no_note=1&tax=0&currency_code=EUR&charset=UTF%2d8&charset=UTF%2d8"
        System.Diagnostics.Process.Start("iexplore.exe", url)
    End Sub
End Class

''' <summary>
''' Signature for handlers that receive a StartUpEventArgs along with the sender.
''' </summary>
Public Delegate Sub StartUpEventArgsHandler(ByVal sender As Object, ByVal event_args As StartUpEventArgs)
