' Connects an Internet Explorer instance, held in mIE, to the project window, and handles the
' window's menus, toolbar, context menus and slide list. While recording, each browser navigation
' becomes a slide through addSlide. While playing or scanning, BeforeNavigate2 remembers the
' dispatch object of the frame whose name equals mCurrentTarget, and DocumentComplete and
' NewWindow2 then set completion flags and times only for that object. Cookies from each loaded
' document are copied into mCookiesContainer. Toolbar and context-menu handlers forward to the
' main-menu handlers with Nothing arguments, and scan walks linked pages recursively, sharing
' mScannedUrls and the start URL across calls.
Imports SHDocVw
Imports webdoctor.project

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Declared WithEvents, so assigning a new browser here (as mnuAttachBrowser_Click does) moves
    ''' all the Handles mIE.* handlers below to that browser, and setting it to Nothing detaches
    ''' them.
    ''' </summary>
    Private WithEvents mIE As InternetExplorer

    ''' <summary>
    ''' Fires for each frame as well as the top document, so pDisp tells which one finished.
    ''' </summary>
    Private Sub mIE_DocumentComplete(ByVal pDisp As Object, ByRef URL As Object) Handles mIE.DocumentComplete
        Select Case Me.state
            Case ProjectState.Playing, ProjectState.Scanning
                ' Reference comparison against the object captured in mIE_BeforeNavigate2: the
                ' flag and time are set only when the frame being waited for finishes, not when
                ' some other frame does.
                If pDisp Is mPDispTarget Then
                    mDocumentComplete = True
                    mDocumentCompleteTime = Now.TimeOfDay
                End If
        End Select

        ' Runs in every state, so cookies are collected while recording and while stopped too.
        If Not URL Is Nothing Then
            If Not mIE.Document Is Nothing Then
                Dim doc As mshtml.HTMLDocument
                Dim currentURL As Uri
                Dim cookies As String

                doc = mIE.Document
                currentURL = New Uri(CType(URL, String))
                ' document.cookie reads "a=1; b=2", where a cookie header separates cookies by commas.
                cookies = doc.cookie.Replace(";", ",")
                ' Stores the cookies under the exact page URL.
                mCookiesContainer.SetCookies(currentURL, cookies)

                mCookiesContainer.SetCookies(New Uri(currentURL, "/"), cookies)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called before each navigation, including frame navigations, with all request parts passed
    ''' ByRef as Objects.
    ''' </summary>
    Private Sub mIE_BeforeNavigate2(ByVal pDisp As Object, _
                                    ByRef URL As Object, _
                                    ByRef Flags As Object, _
                                    ByRef TargetFrameName As Object, _
                                    ByRef PostData As Object, _
                                    ByRef Headers As Object, _
                                    ByRef Cancel As Boolean) Handles mIE.BeforeNavigate2

        Dim slide As Project.Slide

        Select Case mState
            Case ProjectState.Recording
                ' In recording mode the navigation itself becomes a slide: URL, flags, target
                ' frame, POST body bytes and headers are kept so the request can be replayed
                ' later.
                slide = New Project.Slide( _
                            CType(URL, String), _
                            CType(Flags, Integer), _
                            CType(TargetFrameName, String), _
                            CType(PostData, Byte()), _
                            Headers)

                addSlide(slide)

            Case ProjectState.Playing, ProjectState.Scanning
                Dim ftName As String
                ' Concatenating with "" turns a Nothing frame name into "", so a top-level
                ' navigation with no target gives an empty name instead of failing.
                ftName = "" & TargetFrameName

                ' Trimmed and upper-cased before comparing, e.g. " Main " becomes "MAIN";
                ' mCurrentTarget must therefore hold the name in that same form for the match to
                ' work.
                If ftName.Trim.ToUpper() = mCurrentTarget Then
                    mPDispTarget = pDisp
                End If
        End Select

    End Sub

    ''' <summary>
    ''' A new window opened for the awaited target counts as both navigation and document complete,
    ''' so both flags and both times are set together.
    ''' </summary>
    Private Sub mIE_NewWindow2(ByRef ppDisp As Object, ByRef Cancel As Boolean) Handles mIE.NewWindow2
        Select Case Me.state
            Case ProjectState.Playing, ProjectState.Scanning
                If ppDisp Is mPDispTarget Then
                    mNavigationComplete = True
                    mDocumentComplete = True
                    mNavigationCompleteTime = Now.TimeOfDay
                    mDocumentCompleteTime = Now.TimeOfDay
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The browser was closed: clearing mIE makes later handlers that check mIE for Nothing skip
    ''' their work, and stop ends any run in progress.
    ''' </summary>
    Private Sub mIE_OnQuit() Handles mIE.OnQuit
        mIE = Nothing
        [stop]()
    End Sub

    Private Sub lvReport_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvReport.DoubleClick

    End Sub

#Region "Main Menu"
    ''' <summary>
    ''' Acts on the list shown by the active tab: tab 0 selects all slides, tab 2 all report rows,
    ''' and tab 1 does nothing.
    ''' </summary>
    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        Select Case TabControl1.SelectedIndex
            Case 1
            Case 0
                For Each lvi As System.Windows.Forms.ListViewItem In lvSlides.Items
                    lvi.Selected = True
                Next
            Case 2
                For Each lvi As System.Windows.Forms.ListViewItem In lvReport.Items
                    lvi.Selected = True
                Next
        End Select

    End Sub

    Private Sub mnuAddSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddSlide.Click
        Dim slide As Project.Slide
        Dim frm As frmSlide

        slide = New Project.Slide( _
                        "http://", _
                        0, _
                        "", _
                        Nothing, "")

        frm = New frmSlide()
        ' showDialog's result is treated as a cancel flag: True means the user cancelled, and the
        ' slide is then discarded without being added.
        If frm.showDialog(slide, "1/1", Me) Then Return

        ' addSlide returns the new list item, which is scrolled into view.
        addSlide(slide).EnsureVisible()

    End Sub

    ''' <summary>
    ''' Opens one dialog per selected slide in turn, captioned with its position, e.g. "2/3" for the
    ''' second of three.
    ''' </summary>
    Private Sub mnuEditSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditSlides.Click
        Dim nbSelected As Integer
        Dim slide As Project.Slide
        Dim frm As frmSlide
        Dim cancel As Boolean
        Dim slideNumber As Integer
        Dim lvi As System.Windows.Forms.ListViewItem
        Dim caption As String

        slideNumber = 1
        nbSelected = Me.lvSlides.SelectedItems.Count

        For Each lvi In lvSlides.SelectedItems
            slide = lvi.Tag
            caption = slideNumber & "/" & nbSelected

            frm = New frmSlide()
            cancel = frm.showDialog(slide, caption, Me)

            ' Cancelling stops the remaining dialogs, but slides already edited keep their
            ' changes.
            If cancel Then Exit For

            slideNumber += 1
        Next

        ' Runs even after a cancel, so the list reflects any edits made before the cancel.
        refreshItems()
    End Sub

    ''' <summary>
    ''' Rewrites every row from the Slide object in its Tag, so edits made to slides through dialogs
    ''' or action menus show up in the list. Sub-item 1 is not touched here.
    ''' </summary>
    Private Sub refreshItems()
        For Each lvi As System.Windows.Forms.ListViewItem In lvSlides.Items
            With CType(lvi.Tag, Project.Slide)
                lvi.Text = .URL
                lvi.SubItems(2).Text = .Target
                lvi.SubItems(3).Text = .PostData
                lvi.SubItems(4).Text = .Headers
                lvi.SubItems(5).Text = CStr(.Flags)
                ' Each action shows its own image; an action not listed keeps whatever image the
                ' row had.
                Select Case .Action
                    Case Project.Slide.SlideAction.Browse
                        lvi.ImageIndex = 15
                    Case Project.Slide.SlideAction.Download
                        lvi.ImageIndex = 17
                    Case Project.Slide.SlideAction.Request
                        lvi.ImageIndex = 16
                End Select
            End With
        Next
        lvSlides.Refresh()
    End Sub

    Private Sub ctxSelectAllSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSelectAllSlides.Click
        mnuSelectAll_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxNewSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxNewSlide.Click
        mnuAddSlide_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxEditSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxEditSlides.Click
        mnuEditSlides_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlay.Click
        startPlayThread(False)
    End Sub

    Private Sub mnuRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecord.Click
        record()
    End Sub

    Private Sub mnuStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStop.Click
        [stop]()
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag, compared as a string, to the matching menu handler; a tag
    ''' not listed does nothing.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim tag As Object
        tag = e.Button.Tag
        If tag = "New" Then
            mnuNewSlideshow_Click(Nothing, Nothing)
        ElseIf tag = "Open" Then
            mnuOpenSlideshow_Click(Nothing, Nothing)
        ElseIf tag = "Edit" Then
            mnuEditSlides_Click(Nothing, Nothing)
        ElseIf tag = "Save" Then
            mnuSave_Click(Nothing, Nothing)
        ElseIf tag = "Add" Then
            mnuAddSlide_Click(Nothing, Nothing)
        ElseIf tag = "Play" Then
            mnuPlay_Click(Nothing, Nothing)
        ElseIf tag = "Stop" Then
            mnuStop_Click(Nothing, Nothing)
        ElseIf tag = "Record" Then
            mnuRecord_Click(Nothing, Nothing)
        ElseIf tag = "TopMost" Then
            mnuTopMost_Click(Nothing, Nothing)
        ElseIf tag = "WebDoctor" Then
            mnuWebDoctor_Click(Nothing, Nothing)
        ElseIf tag = "Arrange" Then
            mnuArrangeWindows_Click(Nothing, Nothing)
        ElseIf tag = "Remove" Then
            mnuRemoveSlides_Click(Nothing, Nothing)
        ElseIf tag = "Scan" Then
            mnuScan_Click(Nothing, Nothing)
        ElseIf tag = "Attach" Then
            mnuAttachBrowser_Click(Nothing, Nothing)
        ElseIf tag = "Document" Then
            mnuEditDocument_Click(Nothing, Nothing)
        ElseIf tag = "HTML" Then
            mnuEditHTML_Click(Nothing, Nothing)
        ElseIf tag = "Location" Then
            mnuEditLocation_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        ' Toggles the check and keeps the form's TopMost and the toolbar button's pushed state
        ' equal to it.
        mnuTopMost.Checked = Not mnuTopMost.Checked
        Me.TopMost = mnuTopMost.Checked
        tbbTopmost.Pushed = mnuTopMost.Checked
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Stops any running play, record or scan before closing the window.
        [stop]()
        Me.Close()
    End Sub

    Private Sub mnuWebDoctor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebDoctor.Click
        WindowsManager.showMainWindow()
    End Sub

#End Region

#Region "Play & Stop"
    Private Sub ctxPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxPlay.Click
        mnuPlay_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRecord.Click
        mnuRecord_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxStop.Click
        mnuStop_Click(Nothing, Nothing)
    End Sub

#End Region

#Region "Open & Save"
    Private Sub mnuNewSlideshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewSlideshow.Click
        newSlideshow()
    End Sub

    Private Sub mnuOpenSlideshow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSlideshow.Click
        With OpenFileDialog1
            .Multiselect = False
            .CheckFileExists = True
            .CheckPathExists = True
            .Title = "Open project"
            .Filter = "WebDoctor projects (*.wdp)|*.wdp"
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            openSlideshow(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' A VB string compared to Nothing is also equal when empty, so both an unset and an empty
        ' filename go to Save As.
        If mFilename = Nothing Then
            mnuSaveAs_Click(Nothing, Nothing)
        Else
            saveSlideshow(mFilename)
        End If
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        With SaveFileDialog1
            .CheckPathExists = True
            .Title = "Save project as"
            .Filter = "WebDoctor projects (*.wdp)|*.wdp"
        End With

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.saveSlideshow(SaveFileDialog1.FileName)
        End If
    End Sub

    Private Sub mnuRemoveSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemoveSlides.Click
        For Each lvi As System.Windows.Forms.ListViewItem In lvSlides.SelectedItems
            ' The Tag is cleared so the removed row no longer holds its Slide.
            lvi.Tag = Nothing
            lvi.Remove()
        Next
    End Sub

    Private Sub ctxRemoveSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxRemoveSlides.Click
        mnuRemoveSlides_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Shows a countdown of the slideshow delay, one count per tick: with Delay 5 and mTicks 2 the
    ''' text reads "Waiting 3 seconds...", and once the ticks reach the delay the text is cleared.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If mSlideshow.Delay - mTicks > 0 Then
            sbpMain.Text = "Waiting " & CStr(mSlideshow.Delay - mTicks) & " seconds..."
        Else
            sbpMain.Text = ""
        End If
        mTicks += 1
    End Sub

    Private Sub frmProject_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Setting the state to Stopped on close also ends a scan, since scan returns early when
        ' the state is Stopped.
        Me.state = ProjectState.Stopped
    End Sub

    Private Sub mnuArrangeWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArrangeWindows.Click
        If mIE IsNot Nothing Then
            ' Places this window and the attached browser side by side, passing both window
            ' handles and the 0.4 value through to WindowsManager.
            WindowsManager.arrangeWindowsVertically(Me.Handle.ToInt32, _
                                               mIE.HWND, _
                                               0.4)
        End If
    End Sub

    Private Sub mnuPlaySelectedSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlaySelectedSlides.Click
        startPlayThread(True)
    End Sub

    Private Sub ctxPlaySelectedSlides_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxPlaySelectedSlides.Click
        mnuPlaySelectedSlides_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Delete removes the selected slides; Enter edits them only when Alt is held.
    ''' </summary>
    Private Sub lvSlides_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvSlides.KeyUp
        Select Case e.KeyCode
            Case Keys.Delete
                mnuRemoveSlides_Click(Nothing, Nothing)
            Case Keys.Enter
                If e.Alt Then
                    mnuEditSlides_Click(Nothing, Nothing)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sets the action on every selected slide, then refreshItems updates their icons; the two
    ''' handlers below do the same for Download and Request.
    ''' </summary>
    Private Sub mnuSlidesSetActionBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSlidesSetActionBrowse.Click
        Dim slide As Project.Slide
        For Each lvi As System.Windows.Forms.ListViewItem In lvSlides.SelectedItems
            slide = lvi.Tag
            slide.Action = Project.Slide.SlideAction.Browse
        Next
        refreshItems()
    End Sub

    Private Sub mnuSlidesSetActionDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSlidesSetActionDownload.Click
        Dim slide As Project.Slide
        For Each lvi As System.Windows.Forms.ListViewItem In lvSlides.SelectedItems
            slide = lvi.Tag
            slide.Action = Project.Slide.SlideAction.Download
        Next
        refreshItems()
    End Sub

    Private Sub mnuSlidesSetActionRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSlidesSetActionRequest.Click
        Dim slide As Project.Slide
        For Each lvi As System.Windows.Forms.ListViewItem In lvSlides.SelectedItems
            slide = lvi.Tag
            slide.Action = Project.Slide.SlideAction.Request
        Next
        refreshItems()
    End Sub

    Private Sub ctxSetSlidesActionBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSetSlidesActionBrowse.Click
        mnuSlidesSetActionBrowse_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxSetSlidesActionDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSetSlidesActionDownload.Click
        mnuSlidesSetActionDownload_Click(Nothing, Nothing)
    End Sub

    Private Sub ctxSetSlidesActionRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxSetSlidesActionRequest.Click
        mnuSlidesSetActionRequest_Click(Nothing, Nothing)
    End Sub
#End Region

    Private Sub frmProject_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The progress bar may not exist yet when the first resize events arrive, hence the check.
        If sbcProgressBar IsNot Nothing Then
            sbcProgressBar.Resize()
            stbMain.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Recursively downloads url and the pages it links to, adding a slide row per new URL with its
    ''' content type and length. level is 0 for the start URL and grows by one per link followed;
    ''' the filters read mScanOptions and the start URL fixed at level 0.
    ''' </summary>
    Private Sub scan(ByVal url As String, ByVal level As Integer)
        Dim links As New Microsoft.VisualBasic.Collection
        Dim docUrl As System.Uri
        Dim found As Boolean
        Dim response As Net.HttpWebResponse

        Dim lvi As System.Windows.Forms.ListViewItem
        Dim slide As Project.Slide
        ' Only the first call resets the visited table and computes the start URL and path used by
        ' the filters in all deeper calls.
        If level = 0 Then
            mScannedUrls = New Hashtable()

            ' With "new URLs only", existing slide URLs are pre-marked as visited so they are
            ' skipped, except the start URL itself, which is removed again so the scan can begin.
            If mScanOptions.rbNewUrlsOnly.Checked Then
                For Each lvi In lvSlides.Items
                    mScannedUrls(lvi.Text) = lvi.Text
                Next
                mScannedUrls.Remove(url)
            End If

            ' Init scanStartPath & scanStartDomain
            Try
                mScanStartUrl = New System.Uri(url)
                mScanStartPath = mScanStartUrl.AbsoluteUri.ToUpper()
                If mScanStartPath.LastIndexOf(".") > 0 Then
                    mScanStartPath = mScanStartPath.Substring(0, mScanStartPath.LastIndexOf("/") + 1)
                End If
            Catch ex As Exception
                MsgBox(url & vbCrLf & ex.Message, MsgBoxStyle.Information, "Unable to parse url")
                Return
            End Try
        End If

        Try
            docUrl = New System.Uri(url)
        Catch ex As Exception
            MsgBox(url & vbCrLf & ex.Message, MsgBoxStyle.Information, "Unable to parse url")
            Return
        End Try

        ' Lets a stop or window close end the recursion at its next call.
        If Me.state = ProjectState.Stopped Then Return

        ' filter depth level
        If mScanOptions.chkDepthFilter.Checked AndAlso level > mScanOptions.upDepthMaxLevel.Value Then
            ' Too-deep URLs are not downloaded but are listed in the report as Filtered with their
            ' level; e.g. with a maximum of 2, a link found at level 3 stops here.
            Me.addReport(New Slide(docUrl.AbsoluteUri, 0, Nothing, Nothing, Nothing), "Filtered", "Max depth level reach : " & CStr(level), 0, Nothing, Nothing)
            Return
        End If

        ' filter domain
        If mScanOptions.chkDomain.Checked AndAlso docUrl.Host <> mScanStartUrl.Host Then
            Return
        End If

        ' filter subdocuments
        If mScanOptions.chkSubDocuments.Checked AndAlso Not docUrl.ToString().ToUpper().StartsWith(mScanStartPath) Then
            Return
        End If

        ' The visited check comes after the filters, so a filtered URL is not marked visited and
        ' is tested again wherever it is linked from.
        If mScannedUrls(url) IsNot Nothing Then Return

        ' Marked before downloading and recursing, so a page that links back to itself or to an
        ' ancestor is not scanned twice.
        mScannedUrls.Add(url, url)

        ' find slide
        found = False
        ' Reuses the slide row whose text equals the URL exactly; otherwise a new slide is created
        ' and added, so lvi and slide always refer to the row for url below.
        For Each lvi In lvSlides.Items
            If lvi.Text = url Then
                found = True
                slide = lvi.Tag
                Exit For
            End If
        Next lvi
        If Not found Then
            slide = New Slide(url, 0, "", Nothing, Nothing)
            lvi = Me.addSlide(slide)
        End If

        ' download document
        response = downloadSlide(slide, False)

        If Not response Is Nothing Then
            lvi.SubItems(6).Text = response.ContentType
            ' An HttpWebResponse gives -1 for the length when the server sent none.
            If response.ContentLength = -1 Then
                lvi.SubItems(7).Text = "(unknown)"
            Else
                lvi.SubItems(7).Text = CStr(response.ContentLength)
            End If

            ' scan for links & frames on html pages
            If response.ContentType.ToUpper().IndexOf("/HTML") > 0 Then
                Dim elem As mshtml.IHTMLElement
                Dim href As String
                Dim htmlDoc As mshtml.HTMLDocument
                Dim tag As String

                Dim docFrame As mshtml.HTMLFrameElement
                Dim docAnchor As mshtml.HTMLAnchorElement
                Dim docImage As mshtml.HTMLImg
                Dim docMapArea As mshtml.HTMLAreaElement

                Try
                    ' The element walk then reads the document currently in mIE after
                    ' parseSlide(slide) has run.
                    parseSlide(slide)

                    htmlDoc = mIE.Document

                    For Each elem In htmlDoc.all
                        tag = elem.tagName.ToUpper()

                        If tag = "FRAME" OrElse tag = "IFRAME" Then
                            docFrame = elem
                            ' using absoluteUri
                            href = webdoctor.Tools.HTTP.getAbsoluteUrl(htmlDoc, docFrame.src)
                            links.Add(href, Nothing, Nothing, Nothing)
                        ElseIf tag = "A" Then
                            docAnchor = elem
                            ' using relative url
                            href = docAnchor.href
                            links.Add(href, Nothing, Nothing, Nothing)
                        ElseIf tag = "IMG" Then
                            docImage = elem
                            href = docImage.href
                            links.Add(href, Nothing, Nothing, Nothing)
                        ElseIf tag = "AREA" Then
                            docMapArea = elem
                            links.Add(docMapArea.href, Nothing, Nothing, Nothing)
                        End If

                    Next elem
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information)
                End Try
                ' Links are followed depth-first after the whole page is read; empty hrefs are
                ' skipped.
                For Each href In links
                    If href <> "" Then
                        scan(href, level + 1)
                    End If
                Next
            End If
        End If

    End Sub

#Region "Scan Menu"
    Private Sub mnuScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScan.Click
        ' Created once and reused, so the options chosen are kept between scans.
        If mScanOptions Is Nothing Then
            mScanOptions = New frmScanOptions()
        End If

        ' As with frmSlide, a False result means the dialog was accepted; the state is set to
        ' Scanning before the thread starts.
        If Not mScanOptions.showDialog() Then
            Me.state = ProjectState.Scanning
            startScanThread(mScanOptions.txtURL.Text)
        End If
    End Sub
#End Region

#Region " threads "
    ''' <summary>
    ''' True plays only the selected slides, False plays them all; the started thread is returned.
    ''' </summary>
    Private Function startPlayThread(ByVal selectedItems As Boolean) As System.Threading.Thread
        Return New PlayThreadStarter(Me, selectedItems).start()
    End Function
    Private Function startScanThread(ByVal startUrl As String) As System.Threading.Thread
        Return New ScanThreadStarter(Me, startUrl).start()
    End Function
#End Region

    Private Sub ctxScanFromSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxScanFromSlide.Click
        mnuScanFromSlide_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuScanFromSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScanFromSlide.Click
        ' Needs a selection; only the first selected slide's URL is used, pre-filled into the
        ' options dialog where it can still be changed.
        If lvSlides.SelectedItems.Count = 0 Then Return

        Dim lvi As System.Windows.Forms.ListViewItem
        Dim slide As Project.Slide

        lvi = lvSlides.SelectedItems.Item(0)
        slide = lvi.Tag

        If mScanOptions Is Nothing Then
            mScanOptions = New frmScanOptions()
        End If
        mScanOptions.txtURL.Text = slide.URL
        If Not mScanOptions.showDialog() Then
            Me.state = ProjectState.Scanning
            startScanThread(mScanOptions.txtURL.Text)
        End If
    End Sub

    Private Sub lvSlides_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvSlides.ColumnClick
        ' A new comparer for the clicked column is installed on each click, then the list is
        ' re-sorted by it.
        Me.lvSlides.ListViewItemSorter = New ListViewItemComparer(e.Column)
        lvSlides.Sort()
    End Sub

    Private Sub lvSlides_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvSlides.DragDrop
        Dim url As String
        Dim selItems As Windows.Forms.ListView.SelectedListViewItemCollection
        Dim lvi As System.Windows.Forms.ListViewItem
        Try
            ' Dropped text becomes one slide; dropped list rows each become a new slide built from
            ' their text alone, so other settings of those rows are not carried over.
            If e.Data.GetDataPresent(GetType(String)) Then
                url = CType(e.Data.GetData(GetType(String)), String)

                addSlide(New Slide(url, 0, Nothing, Nothing, Nothing))
            End If
            If e.Data.GetDataPresent(GetType(System.Windows.Forms.ListView.SelectedListViewItemCollection)) Then
                selItems = CType(e.Data.GetData(GetType(System.Windows.Forms.ListView.SelectedListViewItemCollection)), System.Windows.Forms.ListView.SelectedListViewItemCollection)

                For Each lvi In selItems
                    Me.addSlide(New Slide(lvi.Text, 0, Nothing, Nothing, Nothing))
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub lvSlides_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lvSlides.DragEnter
        ' Every drag over the list is accepted as a link, whatever its data; DragDrop then decides
        ' what it can use.
        e.Effect = DragDropEffects.Link
    End Sub

    Private Sub lvSlides_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSlides.SelectedIndexChanged

    End Sub

    Private Sub mnuAttachBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAttachBrowser.Click
        Dim selector As frmBrowserSelector
        selector = New frmBrowserSelector()
        Dim ie As InternetExplorer
        ' The selector is given the current browser; a non-Nothing result replaces mIE, and its
        ' events are then handled here.
        ie = selector.showDialog("Select target browser", mIE)
        If Not ie Is Nothing Then
            mIE = ie
            ' Makes the chosen browser visible and brings it up, then returns focus to this
            ' window.
            mIE.Visible = True
            WindowsManager.ShowWindow(mIE.HWND)
            Activate()
        End If
    End Sub

    Private Sub mnuEditDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditDocument.Click
        If mIE Is Nothing Then Return
        Dim frm As frmHtmlDocument
        frm = New frmHtmlDocument()
        frm.show(mIE)
    End Sub

    Private Sub mnuEditHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditHTML.Click
        If mIE Is Nothing Then Return

        Dim frm As frmHtmlElement

        Try
            Dim DomDoc As mshtml.HTMLDocument
            ' The editor is opened on the root element of the current document; any failure
            ' getting it is shown instead of raised.
            DomDoc = mIE.Document

            frm = New frmHtmlElement()
            frm.show(mIE, DomDoc.documentElement)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Unable to edit HTML element")
        End Try
    End Sub
End Class
