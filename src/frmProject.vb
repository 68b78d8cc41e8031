' Declares the designer half of a Windows Forms window: its constructor, its disposal, the
' WithEvents fields for its menus, toolbar buttons, tabs, list views, property grid, file dialogs,
' timer and status bar, and the private state that the form's other partial code shares.
' Construction runs the base Form constructor, then the field initializers, then
' InitializeComponent. Disposal releases the components container before the base form tears
' itself down. The private fields hold the open project object, its file name, a cookie store,
' navigation and document timing values, and scan bookkeeping used alongside a background work
' thread.
Imports System.Threading

Partial Public Class frmProject
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The base constructor call must be the first statement here. Field initializers such as
    ''' mLoading, mTimeStarted and mCookiesContainer run right after it, before InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, where disposing is True. On
        ' the finalizer path disposing is False and other managed objects may already be gone, so
        ' they are left alone. A Nothing container is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths and runs last, so the base form's own cleanup follows the release of
        ' the components it owns.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this class bind to these controls. Assigning a
    ''' new object to a field moves that event wiring to the new object.
    ''' </summary>
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
    Friend WithEvents iml16 As System.Windows.Forms.ImageList
    Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpProperties As System.Windows.Forms.TabPage
    Friend WithEvents tpSlides As System.Windows.Forms.TabPage
    Friend WithEvents tpReport As System.Windows.Forms.TabPage
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvSlides As System.Windows.Forms.ListView
    Friend WithEvents mnuPlay As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctxPlay As System.Windows.Forms.MenuItem
    Friend WithEvents ctxRecord As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRecord As System.Windows.Forms.MenuItem
    Friend WithEvents tbbPlay As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbRecord As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ctxEditSlides As System.Windows.Forms.MenuItem
    Friend WithEvents ctxStop As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewSlideshow As System.Windows.Forms.MenuItem
    Friend WithEvents ctxNewSlide As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSelectAllSlides As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSlides As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuEditSlides As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenSlideshow As System.Windows.Forms.MenuItem
    Friend WithEvents lvReport As System.Windows.Forms.ListView
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents tbbAddSlide As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuAddSlide As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents mnuRemoveSlides As System.Windows.Forms.MenuItem
    Friend WithEvents ctxRemoveSlides As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may touch these controls
    ''' directly. Code running on mWorkThread may not.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents sbpMain As System.Windows.Forms.StatusBarPanel
    Friend WithEvents stbMain As System.Windows.Forms.StatusBar
    Friend WithEvents mnuPlaySelectedSlides As System.Windows.Forms.MenuItem
    Friend WithEvents ctxPlaySelectedSlides As System.Windows.Forms.MenuItem
    Friend WithEvents tbbEditSlides As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbRemove As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuSlidesSetActionBrowse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSlidesSetActionDownload As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSlidesSetActionRequest As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSetSlidesActionBrowse As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSetSlidesActionDownload As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSetSlidesActionRequest As System.Windows.Forms.MenuItem
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents sbpCounter As System.Windows.Forms.StatusBarPanel
    Friend WithEvents sbpProgress As System.Windows.Forms.StatusBarPanel
    Friend WithEvents mnuScan As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuScanFromSlide As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents ctxScanFromSlide As System.Windows.Forms.MenuItem
    Friend WithEvents tbbNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbScan As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuAttachBrowser As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditDocument As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditBrowserProperties As System.Windows.Forms.MenuItem
    Friend WithEvents tbbAttach As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbEditDocument As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuEditLocation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.MenuItem
    Friend WithEvents ctxCopySlides As System.Windows.Forms.MenuItem
    Friend WithEvents ctxPasteSlides As System.Windows.Forms.MenuItem
    Friend WithEvents tbbHTML As System.Windows.Forms.ToolBarButton
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuEditHTML As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbStop As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuStop As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
#End Region

    ''' <summary>
    ''' Dispose releases this container only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Set to True by the field initializer, before InitializeComponent runs. It is therefore
    ''' already True while the designer code creates and configures the controls.
    ''' </summary>
    Private mLoading As Boolean = True
    ''' <summary>
    ''' The argument is the container's total cookie capacity, 1024. Once that many cookies are
    ''' held, the container removes some to make room for new ones.
    ''' </summary>
    Private mCookiesContainer As System.Net.CookieContainer = New System.Net.CookieContainer(1024)

    Private mState As ProjectState
    ''' <summary>
    ''' Evaluated once, as local time, when the form instance is constructed. Opening the project or
    ''' pressing play does not set it.
    ''' </summary>
    Private mTimeStarted As Date = Now
    ''' <summary>
    ''' The open project object; its type comes from the webdoctor.project namespace.
    ''' </summary>
    Private mSlideshow As webdoctor.project.Project
    ''' <summary>
    ''' Explicitly starts as Nothing, not an empty string, so any test for whether a file name
    ''' exists must check for Nothing.
    ''' </summary>
    Private mFilename As String = Nothing
    Private mCurrentTarget As String
    ''' <summary>
    ''' Typed as Object, so any member use on it must be late-bound or go through a cast.
    ''' </summary>
    Private mPDispTarget As Object
    Private mStatusCode As String
    ''' <summary>
    ''' Navigation completion and document completion are tracked as two separate flags, so one can
    ''' be True while the other is still False.
    ''' </summary>
    Private mNavigationComplete As Boolean
    Private mDocumentComplete As Boolean
    ''' <summary>
    ''' These four values are TimeSpan, not Date, so they hold elapsed amounts rather than
    ''' wall-clock times. Subtracting a start value from its matching complete value gives a
    ''' duration.
    ''' </summary>
    Private mNavigationStartTime As TimeSpan
    Private mNavigationCompleteTime As TimeSpan
    Private mDocumentStartTime As TimeSpan
    Private mDocumentCompleteTime As TimeSpan

    ' Used to calculate time out
    Private mTicks As Long = 0

    ' The global progress bar
    Private sbcProgressBar As StatusBarChild

    ' Background thread that encapsulates scaning or playing
    Private mWorkThread As System.Threading.Thread = Nothing
    ''' <summary>
    ''' The scan fields all start unset, as Nothing or as the default empty String, until scan code
    ''' fills them.
    ''' </summary>
    Private mScanStartUrl As Uri = Nothing
    Private mScanStartPath As String
    ''' <summary>
    ''' A Hashtable supports many readers alongside one writer without locking. Writes from both the
    ''' work thread and the UI thread would need to be coordinated.
    ''' </summary>
    Private mScannedUrls As Hashtable = Nothing
    Private mScanOptions As frmScanOptions = Nothing
    ''' <summary>
    ''' These control fields sit outside the designer region but are the same kind of WithEvents
    ''' declarations, so Handles clauses can bind to them as well.
    ''' </summary>
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents tbbLocation As System.Windows.Forms.ToolBarButton
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArrangeWindows As System.Windows.Forms.MenuItem
    Friend WithEvents tbbArrangeWindows As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem

End Class
