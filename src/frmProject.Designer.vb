Option Strict Off
Option Explicit On 

Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.IO
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports system.Xml

Partial Public Class frmProject
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProject))
		Me.mnuExit = New System.Windows.Forms.MenuItem
		Me.stbMain = New System.Windows.Forms.StatusBar
		Me.sbpMain = New System.Windows.Forms.StatusBarPanel
		Me.sbpProgress = New System.Windows.Forms.StatusBarPanel
		Me.sbpCounter = New System.Windows.Forms.StatusBarPanel
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.mnuAttachBrowser = New System.Windows.Forms.MenuItem
		Me.MenuItem14 = New System.Windows.Forms.MenuItem
		Me.mnuNewSlideshow = New System.Windows.Forms.MenuItem
		Me.mnuOpenSlideshow = New System.Windows.Forms.MenuItem
		Me.mnuSave = New System.Windows.Forms.MenuItem
		Me.mnuSaveAs = New System.Windows.Forms.MenuItem
		Me.MenuItem8 = New System.Windows.Forms.MenuItem
		Me.MenuItem2 = New System.Windows.Forms.MenuItem
		Me.mnuSelectAll = New System.Windows.Forms.MenuItem
		Me.mnuCopy = New System.Windows.Forms.MenuItem
		Me.mnuPaste = New System.Windows.Forms.MenuItem
		Me.MenuItem12 = New System.Windows.Forms.MenuItem
		Me.mnuPlay = New System.Windows.Forms.MenuItem
		Me.mnuRecord = New System.Windows.Forms.MenuItem
		Me.mnuStop = New System.Windows.Forms.MenuItem
		Me.MenuItem11 = New System.Windows.Forms.MenuItem
		Me.MenuItem6 = New System.Windows.Forms.MenuItem
		Me.mnuEditBrowserProperties = New System.Windows.Forms.MenuItem
		Me.mnuEditDocument = New System.Windows.Forms.MenuItem
		Me.mnuEditHTML = New System.Windows.Forms.MenuItem
		Me.mnuEditLocation = New System.Windows.Forms.MenuItem
		Me.MenuItem3 = New System.Windows.Forms.MenuItem
		Me.mnuPlaySelectedSlides = New System.Windows.Forms.MenuItem
		Me.MenuItem9 = New System.Windows.Forms.MenuItem
		Me.mnuAddSlide = New System.Windows.Forms.MenuItem
		Me.mnuEditSlides = New System.Windows.Forms.MenuItem
		Me.mnuRemoveSlides = New System.Windows.Forms.MenuItem
		Me.MenuItem10 = New System.Windows.Forms.MenuItem
		Me.mnuSlidesSetActionBrowse = New System.Windows.Forms.MenuItem
		Me.mnuSlidesSetActionDownload = New System.Windows.Forms.MenuItem
		Me.mnuSlidesSetActionRequest = New System.Windows.Forms.MenuItem
		Me.mnuScanFromSlide = New System.Windows.Forms.MenuItem
		Me.mnuScan = New System.Windows.Forms.MenuItem
		Me.MenuItem4 = New System.Windows.Forms.MenuItem
		Me.mnuArrangeWindows = New System.Windows.Forms.MenuItem
		Me.mnuTopMost = New System.Windows.Forms.MenuItem
		Me.mnuWebDoctor = New System.Windows.Forms.MenuItem
		Me.ToolBar1 = New System.Windows.Forms.ToolBar
		Me.tbbNew = New System.Windows.Forms.ToolBarButton
		Me.tbbOpen = New System.Windows.Forms.ToolBarButton
		Me.tbbSave = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
		Me.tbbPlay = New System.Windows.Forms.ToolBarButton
		Me.ctxSlides = New System.Windows.Forms.ContextMenu
		Me.ctxSelectAllSlides = New System.Windows.Forms.MenuItem
		Me.ctxCopySlides = New System.Windows.Forms.MenuItem
		Me.ctxPasteSlides = New System.Windows.Forms.MenuItem
		Me.MenuItem7 = New System.Windows.Forms.MenuItem
		Me.ctxPlay = New System.Windows.Forms.MenuItem
		Me.ctxRecord = New System.Windows.Forms.MenuItem
		Me.ctxStop = New System.Windows.Forms.MenuItem
		Me.MenuItem5 = New System.Windows.Forms.MenuItem
		Me.ctxPlaySelectedSlides = New System.Windows.Forms.MenuItem
		Me.MenuItem17 = New System.Windows.Forms.MenuItem
		Me.ctxNewSlide = New System.Windows.Forms.MenuItem
		Me.ctxEditSlides = New System.Windows.Forms.MenuItem
		Me.ctxRemoveSlides = New System.Windows.Forms.MenuItem
		Me.MenuItem13 = New System.Windows.Forms.MenuItem
		Me.ctxSetSlidesActionBrowse = New System.Windows.Forms.MenuItem
		Me.ctxSetSlidesActionDownload = New System.Windows.Forms.MenuItem
		Me.ctxSetSlidesActionRequest = New System.Windows.Forms.MenuItem
		Me.ctxScanFromSlide = New System.Windows.Forms.MenuItem
		Me.tbbRecord = New System.Windows.Forms.ToolBarButton
		Me.tbbScan = New System.Windows.Forms.ToolBarButton
		Me.tbbStop = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
		Me.tbbAddSlide = New System.Windows.Forms.ToolBarButton
		Me.tbbEditSlides = New System.Windows.Forms.ToolBarButton
		Me.tbbRemove = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
		Me.tbbAttach = New System.Windows.Forms.ToolBarButton
		Me.tbbEditDocument = New System.Windows.Forms.ToolBarButton
		Me.tbbHTML = New System.Windows.Forms.ToolBarButton
		Me.tbbLocation = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
		Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
		Me.tbbArrangeWindows = New System.Windows.Forms.ToolBarButton
		Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton
		Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
		Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.tpSlides = New System.Windows.Forms.TabPage
		Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
		Me.lvSlides = New System.Windows.Forms.ListView
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
		Me.tpProperties = New System.Windows.Forms.TabPage
		Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
		Me.tpReport = New System.Windows.Forms.TabPage
		Me.lvReport = New System.Windows.Forms.ListView
		Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		CType(Me.sbpMain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.sbpProgress, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.sbpCounter, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabControl1.SuspendLayout()
		Me.tpSlides.SuspendLayout()
		Me.tpProperties.SuspendLayout()
		Me.tpReport.SuspendLayout()
		Me.SuspendLayout()
		'
		'mnuExit
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuExit, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuExit, -1)
		Me.mnuExit.Index = 7
		Me.mnuExit.OwnerDraw = True
		Me.mnuExit.Text = "Close"
		'
		'stbMain
		'
		Me.stbMain.Location = New System.Drawing.Point(0, 552)
		Me.stbMain.Name = "stbMain"
		Me.stbMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbpMain, Me.sbpProgress, Me.sbpCounter})
		Me.stbMain.ShowPanels = True
		Me.stbMain.Size = New System.Drawing.Size(656, 24)
		Me.stbMain.TabIndex = 74
		Me.stbMain.Text = "Ready."
		'
		'sbpMain
		'
		Me.sbpMain.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
		Me.sbpMain.Text = "Ready."
		Me.sbpMain.Width = 510
		'
		'sbpProgress
		'
		'
		'sbpCounter
		'
		Me.sbpCounter.Alignment = System.Windows.Forms.HorizontalAlignment.Center
		Me.sbpCounter.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
		Me.sbpCounter.Text = "0/0"
		Me.sbpCounter.ToolTipText = "Current slide / total"
		Me.sbpCounter.Width = 30
		'
		'MainMenu1
		'
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem4})
		'
		'MenuItem1
		'
		Me.MenuItem1.Index = 0
		Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAttachBrowser, Me.MenuItem14, Me.mnuNewSlideshow, Me.mnuOpenSlideshow, Me.mnuSave, Me.mnuSaveAs, Me.MenuItem8, Me.mnuExit})
		Me.MenuItem1.Text = "&File"
		'
		'mnuAttachBrowser
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuAttachBrowser, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuAttachBrowser, 15)
		Me.mnuAttachBrowser.Index = 0
		Me.mnuAttachBrowser.OwnerDraw = True
		Me.mnuAttachBrowser.Text = "Attach to browser..."
		'
		'MenuItem14
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem14, -1)
		Me.MenuItem14.Index = 1
		Me.MenuItem14.Text = "-"
		'
		'mnuNewSlideshow
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuNewSlideshow, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuNewSlideshow, 19)
		Me.mnuNewSlideshow.Index = 2
		Me.mnuNewSlideshow.OwnerDraw = True
		Me.mnuNewSlideshow.Text = "New project"
		Me.mnuNewSlideshow.Visible = False
		'
		'mnuOpenSlideshow
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuOpenSlideshow, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuOpenSlideshow, 11)
		Me.mnuOpenSlideshow.Index = 3
		Me.mnuOpenSlideshow.OwnerDraw = True
		Me.mnuOpenSlideshow.Text = "Open project..."
		'
		'mnuSave
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuSave, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuSave, 12)
		Me.mnuSave.Index = 4
		Me.mnuSave.OwnerDraw = True
		Me.mnuSave.Text = "Save project"
		'
		'mnuSaveAs
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuSaveAs, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuSaveAs, -1)
		Me.mnuSaveAs.Index = 5
		Me.mnuSaveAs.OwnerDraw = True
		Me.mnuSaveAs.Text = "Save project as..."
		'
		'MenuItem8
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem8, -1)
		Me.MenuItem8.Index = 6
		Me.MenuItem8.Text = "-"
		'
		'MenuItem2
		'
		Me.MenuItem2.Index = 1
		Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelectAll, Me.mnuCopy, Me.mnuPaste, Me.MenuItem12, Me.mnuPlay, Me.mnuRecord, Me.mnuStop, Me.MenuItem11, Me.MenuItem6, Me.MenuItem3, Me.mnuScan})
		Me.MenuItem2.Text = "Edit"
		'
		'mnuSelectAll
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuSelectAll, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuSelectAll, -1)
		Me.mnuSelectAll.Index = 0
		Me.mnuSelectAll.OwnerDraw = True
		Me.mnuSelectAll.Shortcut = System.Windows.Forms.Shortcut.CtrlA
		Me.mnuSelectAll.Text = "Select all"
		'
		'mnuCopy
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuCopy, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuCopy, 23)
		Me.mnuCopy.Index = 1
		Me.mnuCopy.OwnerDraw = True
		Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
		Me.mnuCopy.Text = "Copy"
		'
		'mnuPaste
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuPaste, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuPaste, -1)
		Me.mnuPaste.Index = 2
		Me.mnuPaste.OwnerDraw = True
		Me.mnuPaste.Shortcut = System.Windows.Forms.Shortcut.CtrlV
		Me.mnuPaste.Text = "Paste"
		'
		'MenuItem12
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem12, -1)
		Me.MenuItem12.Index = 3
		Me.MenuItem12.Text = "-"
		'
		'mnuPlay
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuPlay, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuPlay, 9)
		Me.mnuPlay.Index = 4
		Me.mnuPlay.OwnerDraw = True
		Me.mnuPlay.Text = "Play"
		'
		'mnuRecord
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuRecord, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuRecord, 8)
		Me.mnuRecord.Index = 5
		Me.mnuRecord.OwnerDraw = True
		Me.mnuRecord.Text = "Record"
		'
		'mnuStop
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuStop, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuStop, 10)
		Me.mnuStop.Index = 6
		Me.mnuStop.OwnerDraw = True
		Me.mnuStop.Text = "Stop"
		'
		'MenuItem11
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem11, -1)
		Me.MenuItem11.Index = 7
		Me.MenuItem11.Text = "-"
		'
		'MenuItem6
		'
		Me.MenuExtender1.SetExtEnable(Me.MenuItem6, True)
		Me.MenuExtender1.SetImageIndex(Me.MenuItem6, -1)
		Me.MenuItem6.Index = 8
		Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEditBrowserProperties, Me.mnuEditDocument, Me.mnuEditHTML, Me.mnuEditLocation})
		Me.MenuItem6.OwnerDraw = True
		Me.MenuItem6.Text = "Browser"
		'
		'mnuEditBrowserProperties
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuEditBrowserProperties, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuEditBrowserProperties, -1)
		Me.mnuEditBrowserProperties.Index = 0
		Me.mnuEditBrowserProperties.OwnerDraw = True
		Me.mnuEditBrowserProperties.Text = "Properties..."
		'
		'mnuEditDocument
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuEditDocument, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuEditDocument, 20)
		Me.mnuEditDocument.Index = 1
		Me.mnuEditDocument.OwnerDraw = True
		Me.mnuEditDocument.Text = "Document..."
		'
		'mnuEditHTML
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuEditHTML, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuEditHTML, 21)
		Me.mnuEditHTML.Index = 2
		Me.mnuEditHTML.OwnerDraw = True
		Me.mnuEditHTML.Text = "HTML element..."
		'
		'mnuEditLocation
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuEditLocation, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuEditLocation, 22)
		Me.mnuEditLocation.Index = 3
		Me.mnuEditLocation.OwnerDraw = True
		Me.mnuEditLocation.Text = "Location..."
		'
		'MenuItem3
		'
		Me.MenuExtender1.SetExtEnable(Me.MenuItem3, True)
		Me.MenuExtender1.SetImageIndex(Me.MenuItem3, 4)
		Me.MenuItem3.Index = 9
		Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPlaySelectedSlides, Me.MenuItem9, Me.mnuAddSlide, Me.mnuEditSlides, Me.mnuRemoveSlides, Me.MenuItem10, Me.mnuSlidesSetActionBrowse, Me.mnuSlidesSetActionDownload, Me.mnuSlidesSetActionRequest, Me.mnuScanFromSlide})
		Me.MenuItem3.OwnerDraw = True
		Me.MenuItem3.Text = "Slides"
		'
		'mnuPlaySelectedSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuPlaySelectedSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuPlaySelectedSlides, 9)
		Me.mnuPlaySelectedSlides.Index = 0
		Me.mnuPlaySelectedSlides.OwnerDraw = True
		Me.mnuPlaySelectedSlides.Text = "Play selected slides"
		'
		'MenuItem9
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem9, -1)
		Me.MenuItem9.Index = 1
		Me.MenuItem9.Text = "-"
		'
		'mnuAddSlide
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuAddSlide, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuAddSlide, 4)
		Me.mnuAddSlide.Index = 2
		Me.mnuAddSlide.OwnerDraw = True
		Me.mnuAddSlide.Shortcut = System.Windows.Forms.Shortcut.CtrlN
		Me.mnuAddSlide.Text = "Add slide..."
		'
		'mnuEditSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuEditSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuEditSlides, 6)
		Me.mnuEditSlides.Index = 3
		Me.mnuEditSlides.OwnerDraw = True
		Me.mnuEditSlides.Shortcut = System.Windows.Forms.Shortcut.CtrlE
		Me.mnuEditSlides.Text = "Edit selected slides..."
		'
		'mnuRemoveSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuRemoveSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuRemoveSlides, 14)
		Me.mnuRemoveSlides.Index = 4
		Me.mnuRemoveSlides.OwnerDraw = True
		Me.mnuRemoveSlides.Text = "Remove selected slides"
		'
		'MenuItem10
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem10, -1)
		Me.MenuItem10.Index = 5
		Me.MenuItem10.Text = "-"
		'
		'mnuSlidesSetActionBrowse
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuSlidesSetActionBrowse, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuSlidesSetActionBrowse, 15)
		Me.mnuSlidesSetActionBrowse.Index = 6
		Me.mnuSlidesSetActionBrowse.OwnerDraw = True
		Me.mnuSlidesSetActionBrowse.Shortcut = System.Windows.Forms.Shortcut.CtrlB
		Me.mnuSlidesSetActionBrowse.Text = "Switch to Browse"
		'
		'mnuSlidesSetActionDownload
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuSlidesSetActionDownload, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuSlidesSetActionDownload, 17)
		Me.mnuSlidesSetActionDownload.Index = 7
		Me.mnuSlidesSetActionDownload.OwnerDraw = True
		Me.mnuSlidesSetActionDownload.Shortcut = System.Windows.Forms.Shortcut.CtrlD
		Me.mnuSlidesSetActionDownload.Text = "Switch to Download"
		'
		'mnuSlidesSetActionRequest
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuSlidesSetActionRequest, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuSlidesSetActionRequest, 16)
		Me.mnuSlidesSetActionRequest.Index = 8
		Me.mnuSlidesSetActionRequest.OwnerDraw = True
		Me.mnuSlidesSetActionRequest.Shortcut = System.Windows.Forms.Shortcut.CtrlR
		Me.mnuSlidesSetActionRequest.Text = "Switch to Request"
		'
		'mnuScanFromSlide
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuScanFromSlide, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuScanFromSlide, 18)
		Me.mnuScanFromSlide.Index = 9
		Me.mnuScanFromSlide.OwnerDraw = True
		Me.mnuScanFromSlide.Text = "Scan from this slide..."
		Me.mnuScanFromSlide.Visible = False
		'
		'mnuScan
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuScan, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuScan, 18)
		Me.mnuScan.Index = 10
		Me.mnuScan.OwnerDraw = True
		Me.mnuScan.Text = "Scan from url..."
		Me.mnuScan.Visible = False
		'
		'MenuItem4
		'
		Me.MenuItem4.Index = 2
		Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuArrangeWindows, Me.mnuTopMost, Me.mnuWebDoctor})
		Me.MenuItem4.Text = "View"
		'
		'mnuArrangeWindows
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuArrangeWindows, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuArrangeWindows, 13)
		Me.mnuArrangeWindows.Index = 0
		Me.mnuArrangeWindows.OwnerDraw = True
		Me.mnuArrangeWindows.Text = "Arrange windows"
		'
		'mnuTopMost
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuTopMost, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuTopMost, 1)
		Me.mnuTopMost.Index = 1
		Me.mnuTopMost.OwnerDraw = True
		Me.mnuTopMost.Text = "TopMost window"
		'
		'mnuWebDoctor
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
		Me.mnuWebDoctor.Index = 2
		Me.mnuWebDoctor.OwnerDraw = True
		Me.mnuWebDoctor.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
		Me.mnuWebDoctor.Text = "WebDoctor window"
		'
		'ToolBar1
		'
		Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
		Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbNew, Me.tbbOpen, Me.tbbSave, Me.ToolBarButton1, Me.tbbPlay, Me.tbbRecord, Me.tbbScan, Me.tbbStop, Me.ToolBarButton3, Me.tbbAddSlide, Me.tbbEditSlides, Me.tbbRemove, Me.ToolBarButton2, Me.tbbAttach, Me.tbbEditDocument, Me.tbbHTML, Me.tbbLocation, Me.ToolBarButton4, Me.tbbTopmost, Me.tbbArrangeWindows, Me.tbbWebDoctor})
		Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
		Me.ToolBar1.DropDownArrows = True
		Me.ToolBar1.ImageList = Me.iml16
		Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
		Me.ToolBar1.Name = "ToolBar1"
		Me.ToolBar1.ShowToolTips = True
		Me.ToolBar1.Size = New System.Drawing.Size(656, 28)
		Me.ToolBar1.TabIndex = 76
		'
		'tbbNew
		'
		Me.tbbNew.ImageIndex = 19
		Me.tbbNew.Tag = "New"
		Me.tbbNew.ToolTipText = "New project"
		Me.tbbNew.Visible = False
		'
		'tbbOpen
		'
		Me.tbbOpen.ImageIndex = 11
		Me.tbbOpen.Tag = "Open"
		Me.tbbOpen.ToolTipText = "Open project..."
		'
		'tbbSave
		'
		Me.tbbSave.ImageIndex = 12
		Me.tbbSave.Tag = "Save"
		Me.tbbSave.ToolTipText = "Save project"
		'
		'ToolBarButton1
		'
		Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'tbbPlay
		'
		Me.tbbPlay.DropDownMenu = Me.ctxSlides
		Me.tbbPlay.ImageIndex = 9
		Me.tbbPlay.Tag = "Play"
		Me.tbbPlay.ToolTipText = "Play"
		'
		'ctxSlides
		'
		Me.ctxSlides.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctxSelectAllSlides, Me.ctxCopySlides, Me.ctxPasteSlides, Me.MenuItem7, Me.ctxPlay, Me.ctxRecord, Me.ctxStop, Me.MenuItem5, Me.ctxPlaySelectedSlides, Me.MenuItem17, Me.ctxNewSlide, Me.ctxEditSlides, Me.ctxRemoveSlides, Me.MenuItem13, Me.ctxSetSlidesActionBrowse, Me.ctxSetSlidesActionDownload, Me.ctxSetSlidesActionRequest, Me.ctxScanFromSlide})
		'
		'ctxSelectAllSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxSelectAllSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxSelectAllSlides, -1)
		Me.ctxSelectAllSlides.Index = 0
		Me.ctxSelectAllSlides.OwnerDraw = True
		Me.ctxSelectAllSlides.Text = "Select all"
		'
		'ctxCopySlides
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxCopySlides, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxCopySlides, -1)
		Me.ctxCopySlides.Index = 1
		Me.ctxCopySlides.OwnerDraw = True
		Me.ctxCopySlides.Text = "Copy"
		'
		'ctxPasteSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxPasteSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxPasteSlides, -1)
		Me.ctxPasteSlides.Index = 2
		Me.ctxPasteSlides.OwnerDraw = True
		Me.ctxPasteSlides.Text = "Paste"
		'
		'MenuItem7
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem7, -1)
		Me.MenuItem7.Index = 3
		Me.MenuItem7.Text = "-"
		'
		'ctxPlay
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxPlay, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxPlay, 9)
		Me.ctxPlay.Index = 4
		Me.ctxPlay.OwnerDraw = True
		Me.ctxPlay.Text = "Play slideshow"
		'
		'ctxRecord
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxRecord, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxRecord, 8)
		Me.ctxRecord.Index = 5
		Me.ctxRecord.OwnerDraw = True
		Me.ctxRecord.Text = "Record slideshow"
		'
		'ctxStop
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxStop, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxStop, 10)
		Me.ctxStop.Index = 6
		Me.ctxStop.OwnerDraw = True
		Me.ctxStop.Text = "Stop slideshow"
		'
		'MenuItem5
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem5, -1)
		Me.MenuItem5.Index = 7
		Me.MenuItem5.Text = "-"
		'
		'ctxPlaySelectedSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxPlaySelectedSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxPlaySelectedSlides, 9)
		Me.ctxPlaySelectedSlides.Index = 8
		Me.ctxPlaySelectedSlides.OwnerDraw = True
		Me.ctxPlaySelectedSlides.Text = "Play selected slides"
		'
		'MenuItem17
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem17, -1)
		Me.MenuItem17.Index = 9
		Me.MenuItem17.Text = "-"
		'
		'ctxNewSlide
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxNewSlide, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxNewSlide, 4)
		Me.ctxNewSlide.Index = 10
		Me.ctxNewSlide.OwnerDraw = True
		Me.ctxNewSlide.Text = "Add slide..."
		'
		'ctxEditSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxEditSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxEditSlides, 6)
		Me.ctxEditSlides.Index = 11
		Me.ctxEditSlides.OwnerDraw = True
		Me.ctxEditSlides.Text = "Edit selected slides..."
		'
		'ctxRemoveSlides
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxRemoveSlides, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxRemoveSlides, 14)
		Me.ctxRemoveSlides.Index = 12
		Me.ctxRemoveSlides.OwnerDraw = True
		Me.ctxRemoveSlides.Text = "Remove selected slides"
		'
		'MenuItem13
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem13, -1)
		Me.MenuItem13.Index = 13
		Me.MenuItem13.Text = "-"
		'
		'ctxSetSlidesActionBrowse
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxSetSlidesActionBrowse, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxSetSlidesActionBrowse, 15)
		Me.ctxSetSlidesActionBrowse.Index = 14
		Me.ctxSetSlidesActionBrowse.OwnerDraw = True
		Me.ctxSetSlidesActionBrowse.Text = "Switch to Browse"
		'
		'ctxSetSlidesActionDownload
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxSetSlidesActionDownload, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxSetSlidesActionDownload, 17)
		Me.ctxSetSlidesActionDownload.Index = 15
		Me.ctxSetSlidesActionDownload.OwnerDraw = True
		Me.ctxSetSlidesActionDownload.Text = "Switch to Download"
		'
		'ctxSetSlidesActionRequest
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxSetSlidesActionRequest, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxSetSlidesActionRequest, 16)
		Me.ctxSetSlidesActionRequest.Index = 16
		Me.ctxSetSlidesActionRequest.OwnerDraw = True
		Me.ctxSetSlidesActionRequest.Text = "Switch to Request"
		'
		'ctxScanFromSlide
		'
		Me.MenuExtender1.SetExtEnable(Me.ctxScanFromSlide, True)
		Me.MenuExtender1.SetImageIndex(Me.ctxScanFromSlide, 18)
		Me.ctxScanFromSlide.Index = 17
		Me.ctxScanFromSlide.OwnerDraw = True
		Me.ctxScanFromSlide.Text = "Scan from this slide..."
		Me.ctxScanFromSlide.Visible = False
		'
		'tbbRecord
		'
		Me.tbbRecord.ImageIndex = 8
		Me.tbbRecord.Tag = "Record"
		Me.tbbRecord.ToolTipText = "Record"
		'
		'tbbScan
		'
		Me.tbbScan.ImageIndex = 18
		Me.tbbScan.Tag = "Scan"
		Me.tbbScan.ToolTipText = "Scan from URL..."
		Me.tbbScan.Visible = False
		'
		'tbbStop
		'
		Me.tbbStop.ImageIndex = 10
		Me.tbbStop.Tag = "Stop"
		Me.tbbStop.ToolTipText = "Stop"
		'
		'ToolBarButton3
		'
		Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'tbbAddSlide
		'
		Me.tbbAddSlide.ImageIndex = 4
		Me.tbbAddSlide.Tag = "Add"
		Me.tbbAddSlide.ToolTipText = "New slide..."
		'
		'tbbEditSlides
		'
		Me.tbbEditSlides.ImageIndex = 6
		Me.tbbEditSlides.Tag = "Edit"
		Me.tbbEditSlides.ToolTipText = "Edit selected slides..."
		'
		'tbbRemove
		'
		Me.tbbRemove.ImageIndex = 14
		Me.tbbRemove.Tag = "Remove"
		Me.tbbRemove.ToolTipText = "Remove selected slides"
		'
		'ToolBarButton2
		'
		Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'tbbAttach
		'
		Me.tbbAttach.ImageIndex = 15
		Me.tbbAttach.Tag = "Attach"
		Me.tbbAttach.ToolTipText = "Attach to browser..."
		'
		'tbbEditDocument
		'
		Me.tbbEditDocument.ImageIndex = 20
		Me.tbbEditDocument.Tag = "Document"
		Me.tbbEditDocument.ToolTipText = "Edit current document..."
		'
		'tbbHTML
		'
		Me.tbbHTML.ImageIndex = 21
		Me.tbbHTML.Tag = "HTML"
		Me.tbbHTML.ToolTipText = "Edit current HTML element..."
		'
		'tbbLocation
		'
		Me.tbbLocation.ImageIndex = 22
		Me.tbbLocation.Tag = "Location"
		Me.tbbLocation.ToolTipText = "Edit current location..."
		'
		'ToolBarButton4
		'
		Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
		'
		'tbbTopmost
		'
		Me.tbbTopmost.ImageIndex = 1
		Me.tbbTopmost.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
		Me.tbbTopmost.Tag = "TopMost"
		Me.tbbTopmost.ToolTipText = "Toggle TopMost window"
		'
		'tbbArrangeWindows
		'
		Me.tbbArrangeWindows.ImageIndex = 13
		Me.tbbArrangeWindows.Tag = "Arrange"
		Me.tbbArrangeWindows.ToolTipText = "Arrange windows"
		'
		'tbbWebDoctor
		'
		Me.tbbWebDoctor.ImageIndex = 2
		Me.tbbWebDoctor.Tag = "WebDoctor"
		Me.tbbWebDoctor.ToolTipText = "Show WebDoctor window"
		'
		'iml16
		'
		Me.iml16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.iml16.ImageSize = New System.Drawing.Size(16, 16)
		Me.iml16.ImageStream = CType(resources.GetObject("iml16.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.iml16.TransparentColor = System.Drawing.Color.Transparent
		'
		'MenuExtender1
		'
		Me.MenuExtender1.Font = Nothing
		Me.MenuExtender1.ImageList = Me.iml16
		Me.MenuExtender1.SystemFont = True
		'
		'TabControl1
		'
		Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
		Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.TabControl1.Controls.Add(Me.tpSlides)
		Me.TabControl1.Controls.Add(Me.tpProperties)
		Me.TabControl1.Controls.Add(Me.tpReport)
		Me.TabControl1.ImageList = Me.iml16
		Me.TabControl1.Location = New System.Drawing.Point(3, 25)
		Me.TabControl1.Multiline = True
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(652, 528)
		Me.TabControl1.TabIndex = 77
		'
		'tpSlides
		'
		Me.tpSlides.Controls.Add(Me.ProgressBar1)
		Me.tpSlides.Controls.Add(Me.lvSlides)
		Me.tpSlides.ImageIndex = 4
		Me.tpSlides.Location = New System.Drawing.Point(24, 4)
		Me.tpSlides.Name = "tpSlides"
		Me.tpSlides.Size = New System.Drawing.Size(624, 520)
		Me.tpSlides.TabIndex = 1
		Me.tpSlides.Tag = "Slides"
		Me.tpSlides.Text = "Slides"
		'
		'ProgressBar1
		'
		Me.ProgressBar1.Location = New System.Drawing.Point(344, 464)
		Me.ProgressBar1.Name = "ProgressBar1"
		Me.ProgressBar1.Size = New System.Drawing.Size(64, 16)
		Me.ProgressBar1.TabIndex = 9
		'
		'lvSlides
		'
		Me.lvSlides.AllowDrop = True
		Me.lvSlides.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.lvSlides.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader12, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader14, Me.ColumnHeader15})
		Me.lvSlides.ContextMenu = Me.ctxSlides
		Me.lvSlides.FullRowSelect = True
		Me.lvSlides.GridLines = True
		Me.lvSlides.HideSelection = False
		Me.lvSlides.Location = New System.Drawing.Point(0, 0)
		Me.lvSlides.Name = "lvSlides"
		Me.lvSlides.Size = New System.Drawing.Size(625, 520)
		Me.lvSlides.SmallImageList = Me.iml16
		Me.lvSlides.TabIndex = 7
		Me.lvSlides.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader2
		'
		Me.ColumnHeader2.Text = "URL"
		Me.ColumnHeader2.Width = 329
		'
		'ColumnHeader12
		'
		Me.ColumnHeader12.Text = "Status"
		Me.ColumnHeader12.Width = 100
		'
		'ColumnHeader3
		'
		Me.ColumnHeader3.Text = "Target"
		Me.ColumnHeader3.Width = 75
		'
		'ColumnHeader4
		'
		Me.ColumnHeader4.Text = "PostData"
		Me.ColumnHeader4.Width = 117
		'
		'ColumnHeader5
		'
		Me.ColumnHeader5.Text = "Headers"
		Me.ColumnHeader5.Width = 102
		'
		'ColumnHeader6
		'
		Me.ColumnHeader6.Text = "Flags"
		'
		'ColumnHeader14
		'
		Me.ColumnHeader14.Text = "Content Type"
		Me.ColumnHeader14.Width = 100
		'
		'ColumnHeader15
		'
		Me.ColumnHeader15.Text = "Content size"
		Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader15.Width = 100
		'
		'tpProperties
		'
		Me.tpProperties.Controls.Add(Me.PropertyGrid1)
		Me.tpProperties.ImageIndex = 6
		Me.tpProperties.Location = New System.Drawing.Point(23, 4)
		Me.tpProperties.Name = "tpProperties"
		Me.tpProperties.Size = New System.Drawing.Size(625, 520)
		Me.tpProperties.TabIndex = 0
		Me.tpProperties.Text = "Options"
		'
		'PropertyGrid1
		'
		Me.PropertyGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.PropertyGrid1.CommandsVisibleIfAvailable = True
		Me.PropertyGrid1.HelpVisible = False
		Me.PropertyGrid1.LargeButtons = False
		Me.PropertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar
		Me.PropertyGrid1.Location = New System.Drawing.Point(0, 0)
		Me.PropertyGrid1.Name = "PropertyGrid1"
		Me.PropertyGrid1.PropertySort = System.Windows.Forms.PropertySort.Categorized
		Me.PropertyGrid1.Size = New System.Drawing.Size(626, 520)
		Me.PropertyGrid1.TabIndex = 76
		Me.PropertyGrid1.Text = "PropertyGrid1"
		Me.PropertyGrid1.ToolbarVisible = False
		Me.PropertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window
		Me.PropertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText
		'
		'tpReport
		'
		Me.tpReport.Controls.Add(Me.lvReport)
		Me.tpReport.ImageIndex = 3
		Me.tpReport.Location = New System.Drawing.Point(24, 4)
		Me.tpReport.Name = "tpReport"
		Me.tpReport.Size = New System.Drawing.Size(624, 520)
		Me.tpReport.TabIndex = 2
		Me.tpReport.Text = "Report"
		'
		'lvReport
		'
		Me.lvReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.lvReport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader7, Me.ColumnHeader10, Me.ColumnHeader1, Me.ColumnHeader13, Me.ColumnHeader8, Me.ColumnHeader9})
		Me.lvReport.FullRowSelect = True
		Me.lvReport.GridLines = True
		Me.lvReport.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.lvReport.HideSelection = False
		Me.lvReport.Location = New System.Drawing.Point(0, 0)
		Me.lvReport.Name = "lvReport"
		Me.lvReport.Size = New System.Drawing.Size(625, 520)
		Me.lvReport.SmallImageList = Me.iml16
		Me.lvReport.TabIndex = 8
		Me.lvReport.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader11
		'
		Me.ColumnHeader11.Text = "Timestamp"
		Me.ColumnHeader11.Width = 118
		'
		'ColumnHeader7
		'
		Me.ColumnHeader7.Text = "Status code"
		Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader7.Width = 77
		'
		'ColumnHeader10
		'
		Me.ColumnHeader10.Text = "Status"
		Me.ColumnHeader10.Width = 127
		'
		'ColumnHeader1
		'
		Me.ColumnHeader1.Text = "URL"
		Me.ColumnHeader1.Width = 195
		'
		'ColumnHeader13
		'
		Me.ColumnHeader13.Text = "Size"
		Me.ColumnHeader13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader13.Width = 79
		'
		'ColumnHeader8
		'
		Me.ColumnHeader8.Text = "Download"
		Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader8.Width = 92
		'
		'ColumnHeader9
		'
		Me.ColumnHeader9.Text = "Document"
		Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ColumnHeader9.Width = 101
		'
		'Timer1
		'
		Me.Timer1.Interval = 1000
		'
		'frmProject
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
		Me.ClientSize = New System.Drawing.Size(656, 576)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.stbMain)
		Me.Controls.Add(Me.ToolBar1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Menu = Me.MainMenu1
		Me.Name = "frmProject"
		Me.Text = "WebDoctor Project"
		CType(Me.sbpMain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sbpProgress, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sbpCounter, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabControl1.ResumeLayout(False)
		Me.tpSlides.ResumeLayout(False)
		Me.tpProperties.ResumeLayout(False)
		Me.tpReport.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
