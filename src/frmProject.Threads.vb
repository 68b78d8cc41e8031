' Menu and context-menu handlers open property and location windows for the embedded browser, and
' copy or paste slide URLs through the clipboard. Play and scan each start through a small starter
' class. It creates a lowest-priority thread, records it in the form's mWorkThread field, and
' hands the real work back to the form's own thread with Invoke. The worker waits for that work to
' end and then clears mWorkThread, so the field is set only while a play or scan is running. A
' comparer at the end orders list view items by the text of one column.
Imports mshtml
Imports SHDocVw
Imports System.Runtime.InteropServices
Imports System.Threading


Partial Public Class frmProject
	Inherits System.Windows.Forms.Form


    Private Sub mnuEditBrowserProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditBrowserProperties.Click
        ' With no browser the command does nothing, and any failure while opening the window is
        ' shown as a message instead of being thrown.
        If mIE IsNot Nothing Then
            Try
                Dim ieprops As New frmInternetExplorer()
                ieprops.show(mIE)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub


    Private Sub mnuEditLocation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditLocation.Click
        If mIE IsNot Nothing Then
            Try
                ' If the browser's document is not an HTML document, this assignment fails and the
                ' error goes to the message box below.
                Dim doc As HTMLDocument = mIE.Document

                Dim loc As New frmHtmlLocation()
                loc.show(mIE, doc.location)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
            End Try
        End If
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPaste.Click
        ' Paste acts only while the Slides tab is selected, and does nothing on the other tabs.
        If TabControl1.SelectedTab.Tag = "Slides" Then
            If Clipboard.GetDataObject().GetDataPresent(DataFormats.StringFormat) Then
                Dim clipboardText As String = Clipboard.GetDataObject.GetData(DataFormats.StringFormat)

                ' Each line becomes a slide, whatever its line end (CR LF, CR or LF); empty lines
                ' are skipped: "a" CR LF "b" CR LF gives "a" and "b".
                Dim urls As String() = clipboardText.Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                For Each url As String In urls
                    ' Each URL becomes a new slide whose remaining settings are zero, empty or
                    ' Nothing, added through addSlide.
                    addSlide(New project.Slide(url, 0, "", Nothing, ""))
                Next url
            End If
        End If
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCopy.Click
        ' Copy, like paste, acts only on the Slides tab and sends the selected slide rows to the
        ' clipboard.
        If TabControl1.SelectedTab.Tag = "Slides" Then
            Tools.ListViewTools.copySelectedItemsToClipboard(lvSlides)
        End If
    End Sub

    Private Sub ctxCopySlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxCopySlides.Click
        ' The shared handler reads neither argument, so Nothing is passed for both.
        mnuCopy_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxPasteSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxPasteSlides.Click
        mnuPaste_Click(Nothing, Nothing)
    End Sub

    Private Sub lvReport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvReport.SelectedIndexChanged

    End Sub

    Private Class PlayThreadStarter
        Private mForm As frmProject
        Private mSelectedItems As Boolean

        Public Sub New(ByVal frm As frmProject, ByVal selectedItems As Boolean)
            mForm = frm
            mSelectedItems = selectedItems
        End Sub

        Public Function start() As Thread
            ' The field is set before Start, so run, which clears it when the work ends, is always
            ' the last to write it.
            mForm.mWorkThread = New Thread(AddressOf run)
            mForm.mWorkThread.Priority = ThreadPriority.Lowest
            mForm.mWorkThread.Start()
            Return mForm.mWorkThread
        End Function

        Private Sub run()
            ' Under Mono a form's controls may be used from its own thread only (drawing them from
            ' another corrupts memory), so the play runs there; it pumps messages while it waits, as
            ' it does when a project file opens.
            mForm.Invoke(New MethodInvoker(Sub() mForm.play(mSelectedItems)))
            mForm.mWorkThread = Nothing
        End Sub
    End Class

    Private Class ScanThreadStarter
        Private mForm As frmProject
        Private mStartURL As String

        Public Sub New(ByVal frm As frmProject, ByVal startUrl As String)
            mForm = frm
            mStartURL = startUrl
        End Sub

        Public Function start() As Thread
            mForm.mWorkThread = New Thread(AddressOf run)
            mForm.mWorkThread.Priority = ThreadPriority.Lowest
            mForm.mWorkThread.Start()
            Return mForm.mWorkThread
        End Function

        Private Sub run()
            ' The state reads Scanning for the whole scan and Stopped once it returns. The scan runs
            ' on the form's thread, as the play does.
            mForm.Invoke(New MethodInvoker(Sub()
                                               mForm.state = frmProject.ProjectState.Scanning
                                               mForm.scan(mStartURL, 0)
                                               mForm.mWorkThread = Nothing
                                               mForm.state = frmProject.ProjectState.Stopped
                                           End Sub))
            ' The message box is shown from the worker thread once Invoke has returned, so it
            ' comes only after the scan and the state change have finished.
            MsgBox("Scan complete", MsgBoxStyle.OkOnly)
        End Sub
    End Class

    Public Enum ProjectState As Integer
        Recording = 2
        Stopped = 3
        Playing = 4
        Scanning = 5
    End Enum
End Class


''' <summary>
''' Orders list view items by the text of one subitem (column 0 by default) using String.Compare's
''' culture-aware rules; both items need a subitem at that index.
''' </summary>
Friend Class ListViewItemComparer
    Implements IComparer

    Private col As Integer


    Public Sub New()
        col = 0
    End Sub

    Public Sub New(ByVal column As Integer)
        col = column
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        ' For example, with column 1 holding "apple" and "Banana", the result is negative, so
        ' "apple" sorts first.
        Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
    End Function
End Class
