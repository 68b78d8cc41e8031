Partial Public Class frmShells
    Inherits System.Windows.Forms.Form
    Implements mMain.SingleInstance.ISingleInstanceForm

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmShells))
        Me.ctxBrowsers = New System.Windows.Forms.ContextMenu
        Me.ctxSelectAll = New System.Windows.Forms.MenuItem
        Me.ctxRefresh = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.ctxShowSelectedBrowsers = New System.Windows.Forms.MenuItem
        Me.ctxCloseSelectedBrowsers = New System.Windows.Forms.MenuItem
        Me.ctxArrangeSelectedBrowsers = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.ctxCloseAllBrowsers = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.ctxToggleWebspy = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.ctxEditBrowser = New System.Windows.Forms.MenuItem
        Me.ctxEditProcess = New System.Windows.Forms.MenuItem
        Me.ctxEditDocument = New System.Windows.Forms.MenuItem
        Me.ctxEditHTMLWindow = New System.Windows.Forms.MenuItem
        Me.ctxEditHTML = New System.Windows.Forms.MenuItem
        Me.ctxEditLocation = New System.Windows.Forms.MenuItem
        Me.ctxEditHTTPRequest = New System.Windows.Forms.MenuItem
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbNew = New System.Windows.Forms.ToolBarButton
        Me.tbbNewProject = New System.Windows.Forms.ToolBarButton
        Me.tbbHTTPRequest = New System.Windows.Forms.ToolBarButton
        Me.tbbWebspy = New System.Windows.Forms.ToolBarButton
        Me.tbbBrowser = New System.Windows.Forms.ToolBarButton
        Me.tbbProcess = New System.Windows.Forms.ToolBarButton
        Me.tbbDocument = New System.Windows.Forms.ToolBarButton
        Me.tbbHTMLWindow = New System.Windows.Forms.ToolBarButton
        Me.tbbHTML = New System.Windows.Forms.ToolBarButton
        Me.tbbLocation = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.tbbPopups = New System.Windows.Forms.ToolBarButton
        Me.tbbSettings = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbbRefresh = New System.Windows.Forms.ToolBarButton
        Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
        Me.tbbArrangeWindows = New System.Windows.Forms.ToolBarButton
        Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuNewWebSlide = New System.Windows.Forms.MenuItem
        Me.mnuOpenProject = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuNewHTTPRequest = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuPopups = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuSelectAll = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuShowSelectedBrowsers = New System.Windows.Forms.MenuItem
        Me.mnuCloseSelectedBrowsers = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.mnuCloseAllBrowsers = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuToggleWebspy = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.mnuEditBrowser = New System.Windows.Forms.MenuItem
        Me.mnuEditProcess = New System.Windows.Forms.MenuItem
        Me.mnuEditDocument = New System.Windows.Forms.MenuItem
        Me.mnuEditHTMLWindow = New System.Windows.Forms.MenuItem
        Me.mnuEditHTML = New System.Windows.Forms.MenuItem
        Me.mnuEditLocation = New System.Windows.Forms.MenuItem
        Me.mnuEditHTTPRequest = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.mnuShowSelectedWindows = New System.Windows.Forms.MenuItem
        Me.mnuMinimizeSelectedWindows = New System.Windows.Forms.MenuItem
        Me.mnuMinimizeAllWindows = New System.Windows.Forms.MenuItem
        Me.mnuCloseSelectedWindows = New System.Windows.Forms.MenuItem
        Me.mnuCloseAllWindows = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.mnuEditPopups = New System.Windows.Forms.MenuItem
        Me.mnuCloseSelectedPopups = New System.Windows.Forms.MenuItem
        Me.mnuCloseAllPopups = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.mnuCurrentProcess = New System.Windows.Forms.MenuItem
        Me.mnuEditSettings = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuRefresh = New System.Windows.Forms.MenuItem
        Me.mnuShowInTaskBar = New System.Windows.Forms.MenuItem
        Me.mnuTopMost = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuArrangeSelectedWindows = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuDonate = New System.Windows.Forms.MenuItem
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.lvShells = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.wbPopupHandler = New AxSHDocVw.AxWebBrowser
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.lvWindows = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ctxWindows = New System.Windows.Forms.ContextMenu
        Me.ctxSelectAllWindows = New System.Windows.Forms.MenuItem
        Me.ctxWindowsRefresh = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.ctxShowSelectedWindows = New System.Windows.Forms.MenuItem
        Me.ctxMinimizeSelectedWindows = New System.Windows.Forms.MenuItem
        Me.ctxMinimizeAllWindows = New System.Windows.Forms.MenuItem
        Me.ctxCloseSelectedWindows = New System.Windows.Forms.MenuItem
        Me.ctxCloseAllWindows = New System.Windows.Forms.MenuItem
        Me.ctxArrangeSelectedWindows = New System.Windows.Forms.MenuItem
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lvPopups = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ctxPopups = New System.Windows.Forms.ContextMenu
        Me.ctxSelectAllPopups = New System.Windows.Forms.MenuItem
        Me.ctxRefreshPopups = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.ctxViewPopupsPropeties = New System.Windows.Forms.MenuItem
        Me.ctxCloseSelectedPopups = New System.Windows.Forms.MenuItem
        Me.ctxCloseAllPopups = New System.Windows.Forms.MenuItem
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.lvRedirections = New System.Windows.Forms.ListView
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ctxNotify = New System.Windows.Forms.ContextMenu
        Me.mnuNotifyShowWebdoctor = New System.Windows.Forms.MenuItem
        Me.mnuNotifyStopPopups = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuNotifyCloseAllBrowsers = New System.Windows.Forms.MenuItem
        Me.mnuNotifyCloseAllWindows = New System.Windows.Forms.MenuItem
        Me.mnuNotifyExit = New System.Windows.Forms.MenuItem
        Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.wbPopupHandler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ctxBrowsers
        '
        Me.ctxBrowsers.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctxSelectAll, Me.ctxRefresh, Me.MenuItem13, Me.ctxShowSelectedBrowsers, Me.ctxCloseSelectedBrowsers, Me.ctxArrangeSelectedBrowsers, Me.MenuItem20, Me.ctxCloseAllBrowsers, Me.MenuItem4, Me.ctxToggleWebspy, Me.MenuItem19, Me.ctxEditBrowser, Me.ctxEditProcess, Me.ctxEditDocument, Me.ctxEditHTMLWindow, Me.ctxEditHTML, Me.ctxEditLocation, Me.ctxEditHTTPRequest})
        '
        'ctxSelectAll
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxSelectAll, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxSelectAll, -1)
        Me.ctxSelectAll.Index = 0
        Me.ctxSelectAll.OwnerDraw = True
        Me.ctxSelectAll.Text = "Select all"
        '
        'ctxRefresh
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxRefresh, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxRefresh, 0)
        Me.ctxRefresh.Index = 1
        Me.ctxRefresh.OwnerDraw = True
        Me.ctxRefresh.Text = "Refresh"
        '
        'MenuItem13
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem13, -1)
        Me.MenuItem13.Index = 2
        Me.MenuItem13.Text = "-"
        '
        'ctxShowSelectedBrowsers
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxShowSelectedBrowsers, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxShowSelectedBrowsers, -1)
        Me.ctxShowSelectedBrowsers.Index = 3
        Me.ctxShowSelectedBrowsers.OwnerDraw = True
        Me.ctxShowSelectedBrowsers.Text = "Show selected browsers"
        '
        'ctxCloseSelectedBrowsers
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxCloseSelectedBrowsers, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxCloseSelectedBrowsers, 22)
        Me.ctxCloseSelectedBrowsers.Index = 4
        Me.ctxCloseSelectedBrowsers.OwnerDraw = True
        Me.ctxCloseSelectedBrowsers.Text = "Close selected browsers"
        '
        'ctxArrangeSelectedBrowsers
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxArrangeSelectedBrowsers, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxArrangeSelectedBrowsers, 6)
        Me.ctxArrangeSelectedBrowsers.Index = 5
        Me.ctxArrangeSelectedBrowsers.OwnerDraw = True
        Me.ctxArrangeSelectedBrowsers.Text = "Arrange selected browsers"
        '
        'MenuItem20
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem20, -1)
        Me.MenuItem20.Index = 6
        Me.MenuItem20.Text = "-"
        '
        'ctxCloseAllBrowsers
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxCloseAllBrowsers, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxCloseAllBrowsers, 22)
        Me.ctxCloseAllBrowsers.Index = 7
        Me.ctxCloseAllBrowsers.OwnerDraw = True
        Me.ctxCloseAllBrowsers.Text = "Close all browsers"
        '
        'MenuItem4
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem4, -1)
        Me.MenuItem4.Index = 8
        Me.MenuItem4.Text = "-"
        '
        'ctxToggleWebspy
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxToggleWebspy, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxToggleWebspy, 24)
        Me.ctxToggleWebspy.Index = 9
        Me.ctxToggleWebspy.OwnerDraw = True
        Me.ctxToggleWebspy.Text = "Toggle webspy mode"
        '
        'MenuItem19
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem19, -1)
        Me.MenuItem19.Index = 10
        Me.MenuItem19.Text = "-"
        '
        'ctxEditBrowser
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxEditBrowser, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxEditBrowser, 2)
        Me.ctxEditBrowser.Index = 11
        Me.ctxEditBrowser.OwnerDraw = True
        Me.ctxEditBrowser.Text = "Edit browser properties..."
        '
        'ctxEditProcess
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxEditProcess, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxEditProcess, 10)
        Me.ctxEditProcess.Index = 12
        Me.ctxEditProcess.OwnerDraw = True
        Me.ctxEditProcess.Text = "Edit process..."
        '
        'ctxEditDocument
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxEditDocument, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxEditDocument, 7)
        Me.ctxEditDocument.Index = 13
        Me.ctxEditDocument.OwnerDraw = True
        Me.ctxEditDocument.Text = "Edit document..."
        '
        'ctxEditHTMLWindow
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxEditHTMLWindow, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxEditHTMLWindow, 17)
        Me.ctxEditHTMLWindow.Index = 14
        Me.ctxEditHTMLWindow.OwnerDraw = True
        Me.ctxEditHTMLWindow.Text = "Edit HTML window..."
        '
        'ctxEditHTML
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxEditHTML, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxEditHTML, 9)
        Me.ctxEditHTML.Index = 15
        Me.ctxEditHTML.OwnerDraw = True
        Me.ctxEditHTML.Text = "Edit HTML element..."
        '
        'ctxEditLocation
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxEditLocation, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxEditLocation, 8)
        Me.ctxEditLocation.Index = 16
        Me.ctxEditLocation.OwnerDraw = True
        Me.ctxEditLocation.Text = "Edit location..."
        '
        'ctxEditHTTPRequest
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxEditHTTPRequest, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxEditHTTPRequest, 20)
        Me.ctxEditHTTPRequest.Index = 17
        Me.ctxEditHTTPRequest.OwnerDraw = True
        Me.ctxEditHTTPRequest.Text = "Edit HTTP request..."
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 344)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(512, 16)
        Me.StatusBar1.TabIndex = 2
        Me.StatusBar1.Text = "Ready."
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbNew, Me.tbbNewProject, Me.tbbHTTPRequest, Me.tbbWebspy, Me.tbbBrowser, Me.tbbProcess, Me.tbbDocument, Me.tbbHTMLWindow, Me.tbbHTML, Me.tbbLocation, Me.ToolBarButton2, Me.tbbPopups, Me.tbbSettings, Me.ToolBarButton1, Me.tbbRefresh, Me.tbbTopmost, Me.tbbArrangeWindows})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(16, 16)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.iml16
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(512, 28)
        Me.ToolBar1.TabIndex = 3
        Me.ToolBar1.Wrappable = False
        '
        'tbbNew
        '
        Me.tbbNew.ImageIndex = 2
        Me.tbbNew.Tag = "New"
        Me.tbbNew.ToolTipText = "New browser..."
        '
        'tbbNewProject
        '
        Me.tbbNewProject.ImageIndex = 21
        Me.tbbNewProject.Tag = "WebSlide"
        Me.tbbNewProject.ToolTipText = "New project..."
        '
        'tbbHTTPRequest
        '
        Me.tbbHTTPRequest.ImageIndex = 20
        Me.tbbHTTPRequest.Tag = "HTTPRequest"
        Me.tbbHTTPRequest.ToolTipText = "New HTTP request..."
        '
        'tbbWebspy
        '
        Me.tbbWebspy.ImageIndex = 24
        Me.tbbWebspy.Tag = "Webspy"
        Me.tbbWebspy.ToolTipText = "Toggle webspy mode"
        Me.tbbWebspy.Visible = False
        '
        'tbbBrowser
        '
        Me.tbbBrowser.ImageIndex = 4
        Me.tbbBrowser.Tag = "Properties"
        Me.tbbBrowser.ToolTipText = "Edit browser..."
        Me.tbbBrowser.Visible = False
        '
        'tbbProcess
        '
        Me.tbbProcess.ImageIndex = 10
        Me.tbbProcess.Tag = "Processes"
        Me.tbbProcess.ToolTipText = "Edit process..."
        Me.tbbProcess.Visible = False
        '
        'tbbDocument
        '
        Me.tbbDocument.ImageIndex = 7
        Me.tbbDocument.Tag = "Documents"
        Me.tbbDocument.ToolTipText = "Edit document..."
        Me.tbbDocument.Visible = False
        '
        'tbbHTMLWindow
        '
        Me.tbbHTMLWindow.ImageIndex = 17
        Me.tbbHTMLWindow.Tag = "Window"
        Me.tbbHTMLWindow.ToolTipText = "Edit HTML window..."
        Me.tbbHTMLWindow.Visible = False
        '
        'tbbHTML
        '
        Me.tbbHTML.ImageIndex = 9
        Me.tbbHTML.Tag = "HTML"
        Me.tbbHTML.ToolTipText = "Edit HTML element..."
        Me.tbbHTML.Visible = False
        '
        'tbbLocation
        '
        Me.tbbLocation.ImageIndex = 8
        Me.tbbLocation.Tag = "Locations"
        Me.tbbLocation.ToolTipText = "Edit location..."
        Me.tbbLocation.Visible = False
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbPopups
        '
        Me.tbbPopups.ImageIndex = 3
        Me.tbbPopups.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbPopups.Tag = "Popups"
        Me.tbbPopups.ToolTipText = "Stop popups"
        '
        'tbbSettings
        '
        Me.tbbSettings.ImageIndex = 19
        Me.tbbSettings.Tag = "Settings"
        Me.tbbSettings.ToolTipText = "Edit WebDoctor settings..."
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbRefresh
        '
        Me.tbbRefresh.ImageIndex = 0
        Me.tbbRefresh.Tag = "Refresh"
        Me.tbbRefresh.ToolTipText = "Refresh"
        '
        'tbbTopmost
        '
        Me.tbbTopmost.ImageIndex = 5
        Me.tbbTopmost.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbTopmost.Tag = "TopMost"
        Me.tbbTopmost.ToolTipText = "Top most window"
        '
        'tbbArrangeWindows
        '
        Me.tbbArrangeWindows.ImageIndex = 6
        Me.tbbArrangeWindows.Tag = "ArrangeWindows"
        Me.tbbArrangeWindows.ToolTipText = "Arrange selected windows"
        '
        'iml16
        '
        Me.iml16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.iml16.ImageSize = New System.Drawing.Size(16, 16)
        Me.iml16.ImageStream = CType(resources.GetObject("iml16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml16.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.mnuEdit, Me.MenuItem3, Me.mnuHelp})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewWebSlide, Me.mnuOpenProject, Me.MenuItem21, Me.mnuNew, Me.mnuNewHTTPRequest, Me.MenuItem7, Me.mnuPopups, Me.MenuItem2, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuNewWebSlide
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuNewWebSlide, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuNewWebSlide, 21)
        Me.mnuNewWebSlide.Index = 0
        Me.mnuNewWebSlide.OwnerDraw = True
        Me.mnuNewWebSlide.Text = "New project..."
        '
        'mnuOpenProject
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuOpenProject, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuOpenProject, 1)
        Me.mnuOpenProject.Index = 1
        Me.mnuOpenProject.OwnerDraw = True
        Me.mnuOpenProject.Text = "Open project..."
        Me.mnuOpenProject.Visible = False
        '
        'MenuItem21
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem21, -1)
        Me.MenuItem21.Index = 2
        Me.MenuItem21.Text = "-"
        '
        'mnuNew
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuNew, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuNew, 2)
        Me.mnuNew.Index = 3
        Me.mnuNew.OwnerDraw = True
        Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNew.Text = "&New browser..."
        '
        'mnuNewHTTPRequest
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuNewHTTPRequest, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuNewHTTPRequest, 20)
        Me.mnuNewHTTPRequest.Index = 4
        Me.mnuNewHTTPRequest.OwnerDraw = True
        Me.mnuNewHTTPRequest.Text = "New HTTP request..."
        '
        'MenuItem7
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem7, -1)
        Me.MenuItem7.Index = 5
        Me.MenuItem7.Text = "-"
        '
        'mnuPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuPopups, 3)
        Me.mnuPopups.Index = 6
        Me.mnuPopups.OwnerDraw = True
        Me.mnuPopups.RadioCheck = True
        Me.mnuPopups.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        Me.mnuPopups.Text = "Stop popups"
        '
        'MenuItem2
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem2, -1)
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "-"
        '
        'mnuExit
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuExit, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuExit, -1)
        Me.mnuExit.Index = 8
        Me.mnuExit.OwnerDraw = True
        Me.mnuExit.Shortcut = System.Windows.Forms.Shortcut.CtrlX
        Me.mnuExit.Text = "E&xit WebDoctor.Net"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSelectAll, Me.MenuItem10, Me.MenuItem9, Me.MenuItem14, Me.MenuItem11, Me.MenuItem15, Me.mnuCurrentProcess, Me.mnuEditSettings})
        Me.mnuEdit.Text = "&Edit"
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
        'MenuItem10
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem10, -1)
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuExtender1.SetExtEnable(Me.MenuItem9, True)
        Me.MenuExtender1.SetImageIndex(Me.MenuItem9, 2)
        Me.MenuItem9.Index = 2
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShowSelectedBrowsers, Me.mnuCloseSelectedBrowsers, Me.MenuItem12, Me.mnuCloseAllBrowsers, Me.MenuItem6, Me.mnuToggleWebspy, Me.MenuItem16, Me.mnuEditBrowser, Me.mnuEditProcess, Me.mnuEditDocument, Me.mnuEditHTMLWindow, Me.mnuEditHTML, Me.mnuEditLocation, Me.mnuEditHTTPRequest})
        Me.MenuItem9.OwnerDraw = True
        Me.MenuItem9.Text = "Browsers"
        '
        'mnuShowSelectedBrowsers
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuShowSelectedBrowsers, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuShowSelectedBrowsers, -1)
        Me.mnuShowSelectedBrowsers.Index = 0
        Me.mnuShowSelectedBrowsers.OwnerDraw = True
        Me.mnuShowSelectedBrowsers.Text = "Show selected browsers"
        '
        'mnuCloseSelectedBrowsers
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuCloseSelectedBrowsers, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuCloseSelectedBrowsers, 22)
        Me.mnuCloseSelectedBrowsers.Index = 1
        Me.mnuCloseSelectedBrowsers.OwnerDraw = True
        Me.mnuCloseSelectedBrowsers.Shortcut = System.Windows.Forms.Shortcut.CtrlK
        Me.mnuCloseSelectedBrowsers.Text = "Close selected browsers"
        '
        'MenuItem12
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem12, -1)
        Me.MenuItem12.Index = 2
        Me.MenuItem12.Text = "-"
        '
        'mnuCloseAllBrowsers
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuCloseAllBrowsers, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuCloseAllBrowsers, 22)
        Me.mnuCloseAllBrowsers.Index = 3
        Me.mnuCloseAllBrowsers.OwnerDraw = True
        Me.mnuCloseAllBrowsers.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftK
        Me.mnuCloseAllBrowsers.Text = "Close all browsers"
        '
        'MenuItem6
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem6, -1)
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "-"
        '
        'mnuToggleWebspy
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuToggleWebspy, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuToggleWebspy, 24)
        Me.mnuToggleWebspy.Index = 5
        Me.mnuToggleWebspy.OwnerDraw = True
        Me.mnuToggleWebspy.Text = "Toggle webspy mode"
        '
        'MenuItem16
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem16, -1)
        Me.MenuItem16.Index = 6
        Me.MenuItem16.Text = "-"
        '
        'mnuEditBrowser
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditBrowser, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditBrowser, 2)
        Me.mnuEditBrowser.Index = 7
        Me.mnuEditBrowser.OwnerDraw = True
        Me.mnuEditBrowser.Text = "Edit browser properties..."
        '
        'mnuEditProcess
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditProcess, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditProcess, 10)
        Me.mnuEditProcess.Index = 8
        Me.mnuEditProcess.OwnerDraw = True
        Me.mnuEditProcess.Text = "Edit process..."
        '
        'mnuEditDocument
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditDocument, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditDocument, 7)
        Me.mnuEditDocument.Index = 9
        Me.mnuEditDocument.OwnerDraw = True
        Me.mnuEditDocument.Text = "Edit document..."
        '
        'mnuEditHTMLWindow
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditHTMLWindow, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditHTMLWindow, 17)
        Me.mnuEditHTMLWindow.Index = 10
        Me.mnuEditHTMLWindow.OwnerDraw = True
        Me.mnuEditHTMLWindow.Text = "Edit HTML window..."
        '
        'mnuEditHTML
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditHTML, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditHTML, 9)
        Me.mnuEditHTML.Index = 11
        Me.mnuEditHTML.OwnerDraw = True
        Me.mnuEditHTML.Text = "Edit HTML element..."
        '
        'mnuEditLocation
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditLocation, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditLocation, 8)
        Me.mnuEditLocation.Index = 12
        Me.mnuEditLocation.OwnerDraw = True
        Me.mnuEditLocation.Text = "Edit location..."
        '
        'mnuEditHTTPRequest
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditHTTPRequest, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditHTTPRequest, 20)
        Me.mnuEditHTTPRequest.Index = 13
        Me.mnuEditHTTPRequest.OwnerDraw = True
        Me.mnuEditHTTPRequest.Text = "Edit HTTP request..."
        '
        'MenuItem14
        '
        Me.MenuExtender1.SetExtEnable(Me.MenuItem14, True)
        Me.MenuExtender1.SetImageIndex(Me.MenuItem14, 4)
        Me.MenuItem14.Index = 3
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShowSelectedWindows, Me.mnuMinimizeSelectedWindows, Me.mnuMinimizeAllWindows, Me.mnuCloseSelectedWindows, Me.mnuCloseAllWindows})
        Me.MenuItem14.OwnerDraw = True
        Me.MenuItem14.Text = "Windows"
        '
        'mnuShowSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuShowSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuShowSelectedWindows, 4)
        Me.mnuShowSelectedWindows.Index = 0
        Me.mnuShowSelectedWindows.OwnerDraw = True
        Me.mnuShowSelectedWindows.Text = "Show selected windows"
        '
        'mnuMinimizeSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuMinimizeSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuMinimizeSelectedWindows, -1)
        Me.mnuMinimizeSelectedWindows.Index = 1
        Me.mnuMinimizeSelectedWindows.OwnerDraw = True
        Me.mnuMinimizeSelectedWindows.Text = "Minimize selected windows"
        '
        'mnuMinimizeAllWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuMinimizeAllWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuMinimizeAllWindows, -1)
        Me.mnuMinimizeAllWindows.Index = 2
        Me.mnuMinimizeAllWindows.OwnerDraw = True
        Me.mnuMinimizeAllWindows.Text = "Minimize all windows"
        '
        'mnuCloseSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuCloseSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuCloseSelectedWindows, 22)
        Me.mnuCloseSelectedWindows.Index = 3
        Me.mnuCloseSelectedWindows.OwnerDraw = True
        Me.mnuCloseSelectedWindows.Text = "Close selected windows"
        '
        'mnuCloseAllWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuCloseAllWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuCloseAllWindows, 22)
        Me.mnuCloseAllWindows.Index = 4
        Me.mnuCloseAllWindows.OwnerDraw = True
        Me.mnuCloseAllWindows.Text = "Close all windows"
        '
        'MenuItem11
        '
        Me.MenuExtender1.SetExtEnable(Me.MenuItem11, True)
        Me.MenuExtender1.SetImageIndex(Me.MenuItem11, 3)
        Me.MenuItem11.Index = 4
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEditPopups, Me.mnuCloseSelectedPopups, Me.mnuCloseAllPopups})
        Me.MenuItem11.OwnerDraw = True
        Me.MenuItem11.Text = "Popups"
        '
        'mnuEditPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditPopups, 4)
        Me.mnuEditPopups.Index = 0
        Me.mnuEditPopups.OwnerDraw = True
        Me.mnuEditPopups.Text = "View popup properties..."
        '
        'mnuCloseSelectedPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuCloseSelectedPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuCloseSelectedPopups, 22)
        Me.mnuCloseSelectedPopups.Index = 1
        Me.mnuCloseSelectedPopups.OwnerDraw = True
        Me.mnuCloseSelectedPopups.Text = "Close selected popups"
        '
        'mnuCloseAllPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuCloseAllPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuCloseAllPopups, 22)
        Me.mnuCloseAllPopups.Index = 2
        Me.mnuCloseAllPopups.OwnerDraw = True
        Me.mnuCloseAllPopups.Text = "Close all popups"
        '
        'MenuItem15
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem15, -1)
        Me.MenuItem15.Index = 5
        Me.MenuItem15.Text = "-"
        '
        'mnuCurrentProcess
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuCurrentProcess, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuCurrentProcess, 10)
        Me.mnuCurrentProcess.Index = 6
        Me.mnuCurrentProcess.OwnerDraw = True
        Me.mnuCurrentProcess.Text = "WebDoctor process..."
        '
        'mnuEditSettings
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditSettings, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditSettings, 19)
        Me.mnuEditSettings.Index = 7
        Me.mnuEditSettings.OwnerDraw = True
        Me.mnuEditSettings.Text = "WebDoctor settings..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh, Me.mnuShowInTaskBar, Me.mnuTopMost, Me.MenuItem5, Me.mnuArrangeSelectedWindows})
        Me.MenuItem3.Text = "&View"
        '
        'mnuRefresh
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuRefresh, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuRefresh, 0)
        Me.mnuRefresh.Index = 0
        Me.mnuRefresh.OwnerDraw = True
        Me.mnuRefresh.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuRefresh.Text = "Refresh"
        '
        'mnuShowInTaskBar
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuShowInTaskBar, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuShowInTaskBar, -1)
        Me.mnuShowInTaskBar.Index = 1
        Me.mnuShowInTaskBar.OwnerDraw = True
        Me.mnuShowInTaskBar.Text = "Show in task bar"
        '
        'mnuTopMost
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuTopMost, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuTopMost, 5)
        Me.mnuTopMost.Index = 2
        Me.mnuTopMost.OwnerDraw = True
        Me.mnuTopMost.RadioCheck = True
        Me.mnuTopMost.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTopMost.Text = "TopMost window"
        '
        'MenuItem5
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem5, -1)
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuArrangeSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuArrangeSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuArrangeSelectedWindows, 6)
        Me.mnuArrangeSelectedWindows.Index = 4
        Me.mnuArrangeSelectedWindows.OwnerDraw = True
        Me.mnuArrangeSelectedWindows.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.mnuArrangeSelectedWindows.Text = "Arrange selected windows"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbout, Me.mnuDonate})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuAbout
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuAbout, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuAbout, 23)
        Me.mnuAbout.Index = 0
        Me.mnuAbout.OwnerDraw = True
        Me.mnuAbout.Text = "About WebDoctor.Net..."
        '
        'mnuDonate
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuDonate, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuDonate, -1)
        Me.mnuDonate.Index = 1
        Me.mnuDonate.OwnerDraw = True
        Me.mnuDonate.Text = "Donate..."
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.ImageList = Me.iml16
        Me.TabControl1.Location = New System.Drawing.Point(2, 28)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(509, 311)
        Me.TabControl1.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lvShells)
        Me.TabPage1.Controls.Add(Me.wbPopupHandler)
        Me.TabPage1.ImageIndex = 2
        Me.TabPage1.Location = New System.Drawing.Point(24, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(481, 303)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "Browsers"
        Me.TabPage1.Text = "Browsers"
        '
        'lvShells
        '
        Me.lvShells.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvShells.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvShells.ContextMenu = Me.ctxBrowsers
        Me.lvShells.FullRowSelect = True
        Me.lvShells.GridLines = True
        Me.lvShells.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvShells.HideSelection = False
        Me.lvShells.Location = New System.Drawing.Point(0, 0)
        Me.lvShells.Name = "lvShells"
        Me.lvShells.Size = New System.Drawing.Size(485, 306)
        Me.lvShells.SmallImageList = Me.iml16
        Me.lvShells.TabIndex = 6
        Me.lvShells.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 110
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "URL"
        Me.ColumnHeader2.Width = 210
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "State"
        Me.ColumnHeader3.Width = 75
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "hWnd"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 71
        '
        'wbPopupHandler
        '
        Me.wbPopupHandler.ContainingControl = Me
        Me.wbPopupHandler.Enabled = True
        Me.wbPopupHandler.Location = New System.Drawing.Point(16, 184)
        Me.wbPopupHandler.OcxState = CType(resources.GetObject("wbPopupHandler.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wbPopupHandler.Size = New System.Drawing.Size(300, 150)
        Me.wbPopupHandler.TabIndex = 8
        Me.wbPopupHandler.Visible = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.lvWindows)
        Me.TabPage3.ImageIndex = 4
        Me.TabPage3.Location = New System.Drawing.Point(24, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(481, 303)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "Windows"
        Me.TabPage3.Text = "Windows"
        '
        'lvWindows
        '
        Me.lvWindows.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvWindows.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader9})
        Me.lvWindows.ContextMenu = Me.ctxWindows
        Me.lvWindows.FullRowSelect = True
        Me.lvWindows.GridLines = True
        Me.lvWindows.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvWindows.HideSelection = False
        Me.lvWindows.Location = New System.Drawing.Point(0, 0)
        Me.lvWindows.Name = "lvWindows"
        Me.lvWindows.Size = New System.Drawing.Size(484, 303)
        Me.lvWindows.SmallImageList = Me.iml16
        Me.lvWindows.TabIndex = 8
        Me.lvWindows.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Name"
        Me.ColumnHeader10.Width = 390
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Timestamp"
        Me.ColumnHeader9.Width = 66
        '
        'ctxWindows
        '
        Me.ctxWindows.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctxSelectAllWindows, Me.ctxWindowsRefresh, Me.MenuItem17, Me.ctxShowSelectedWindows, Me.ctxMinimizeSelectedWindows, Me.ctxMinimizeAllWindows, Me.ctxCloseSelectedWindows, Me.ctxCloseAllWindows, Me.ctxArrangeSelectedWindows})
        '
        'ctxSelectAllWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxSelectAllWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxSelectAllWindows, -1)
        Me.ctxSelectAllWindows.Index = 0
        Me.ctxSelectAllWindows.OwnerDraw = True
        Me.ctxSelectAllWindows.Text = "Select all"
        '
        'ctxWindowsRefresh
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxWindowsRefresh, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxWindowsRefresh, 0)
        Me.ctxWindowsRefresh.Index = 1
        Me.ctxWindowsRefresh.OwnerDraw = True
        Me.ctxWindowsRefresh.Text = "Refresh"
        '
        'MenuItem17
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem17, -1)
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "-"
        '
        'ctxShowSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxShowSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxShowSelectedWindows, 4)
        Me.ctxShowSelectedWindows.Index = 3
        Me.ctxShowSelectedWindows.OwnerDraw = True
        Me.ctxShowSelectedWindows.Text = "Show selected windows"
        '
        'ctxMinimizeSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxMinimizeSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxMinimizeSelectedWindows, -1)
        Me.ctxMinimizeSelectedWindows.Index = 4
        Me.ctxMinimizeSelectedWindows.OwnerDraw = True
        Me.ctxMinimizeSelectedWindows.Text = "Minimize selected windows"
        '
        'ctxMinimizeAllWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxMinimizeAllWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxMinimizeAllWindows, -1)
        Me.ctxMinimizeAllWindows.Index = 5
        Me.ctxMinimizeAllWindows.OwnerDraw = True
        Me.ctxMinimizeAllWindows.Text = "Minimize all windows"
        '
        'ctxCloseSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxCloseSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxCloseSelectedWindows, 22)
        Me.ctxCloseSelectedWindows.Index = 6
        Me.ctxCloseSelectedWindows.OwnerDraw = True
        Me.ctxCloseSelectedWindows.Text = "Close selected windows"
        '
        'ctxCloseAllWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxCloseAllWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxCloseAllWindows, 22)
        Me.ctxCloseAllWindows.Index = 7
        Me.ctxCloseAllWindows.OwnerDraw = True
        Me.ctxCloseAllWindows.Text = "Close all windows"
        '
        'ctxArrangeSelectedWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxArrangeSelectedWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxArrangeSelectedWindows, 6)
        Me.ctxArrangeSelectedWindows.Index = 8
        Me.ctxArrangeSelectedWindows.OwnerDraw = True
        Me.ctxArrangeSelectedWindows.Text = "Arrange selected windows"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lvPopups)
        Me.TabPage2.ImageIndex = 3
        Me.TabPage2.Location = New System.Drawing.Point(24, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(481, 303)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "Popups"
        Me.TabPage2.Text = "Popups"
        '
        'lvPopups
        '
        Me.lvPopups.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvPopups.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.lvPopups.ContextMenu = Me.ctxPopups
        Me.lvPopups.FullRowSelect = True
        Me.lvPopups.GridLines = True
        Me.lvPopups.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvPopups.HideSelection = False
        Me.lvPopups.Location = New System.Drawing.Point(0, 0)
        Me.lvPopups.Name = "lvPopups"
        Me.lvPopups.Size = New System.Drawing.Size(485, 303)
        Me.lvPopups.SmallImageList = Me.iml16
        Me.lvPopups.TabIndex = 7
        Me.lvPopups.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Timestamp"
        Me.ColumnHeader5.Width = 66
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "URL"
        Me.ColumnHeader6.Width = 276
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "State"
        Me.ColumnHeader7.Width = 63
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "id"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 53
        '
        'ctxPopups
        '
        Me.ctxPopups.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctxSelectAllPopups, Me.ctxRefreshPopups, Me.MenuItem18, Me.ctxViewPopupsPropeties, Me.ctxCloseSelectedPopups, Me.ctxCloseAllPopups})
        '
        'ctxSelectAllPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxSelectAllPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxSelectAllPopups, -1)
        Me.ctxSelectAllPopups.Index = 0
        Me.ctxSelectAllPopups.OwnerDraw = True
        Me.ctxSelectAllPopups.Text = "Select all"
        '
        'ctxRefreshPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxRefreshPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxRefreshPopups, 0)
        Me.ctxRefreshPopups.Index = 1
        Me.ctxRefreshPopups.OwnerDraw = True
        Me.ctxRefreshPopups.Text = "Refresh"
        '
        'MenuItem18
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem18, -1)
        Me.MenuItem18.Index = 2
        Me.MenuItem18.Text = "-"
        '
        'ctxViewPopupsPropeties
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxViewPopupsPropeties, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxViewPopupsPropeties, 4)
        Me.ctxViewPopupsPropeties.Index = 3
        Me.ctxViewPopupsPropeties.OwnerDraw = True
        Me.ctxViewPopupsPropeties.Text = "View popup properties..."
        '
        'ctxCloseSelectedPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxCloseSelectedPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxCloseSelectedPopups, 22)
        Me.ctxCloseSelectedPopups.Index = 4
        Me.ctxCloseSelectedPopups.OwnerDraw = True
        Me.ctxCloseSelectedPopups.Text = "Close selected popups"
        '
        'ctxCloseAllPopups
        '
        Me.MenuExtender1.SetExtEnable(Me.ctxCloseAllPopups, True)
        Me.MenuExtender1.SetImageIndex(Me.ctxCloseAllPopups, 22)
        Me.ctxCloseAllPopups.Index = 5
        Me.ctxCloseAllPopups.OwnerDraw = True
        Me.ctxCloseAllPopups.Text = "Close all poups"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lvRedirections)
        Me.TabPage4.ImageIndex = 24
        Me.TabPage4.Location = New System.Drawing.Point(24, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(481, 303)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Webspy"
        '
        'lvRedirections
        '
        Me.lvRedirections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvRedirections.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader14, Me.ColumnHeader16, Me.ColumnHeader15})
        Me.lvRedirections.FullRowSelect = True
        Me.lvRedirections.GridLines = True
        Me.lvRedirections.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvRedirections.HideSelection = False
        Me.lvRedirections.Location = New System.Drawing.Point(0, 0)
        Me.lvRedirections.Name = "lvRedirections"
        Me.lvRedirections.Size = New System.Drawing.Size(485, 304)
        Me.lvRedirections.SmallImageList = Me.iml16
        Me.lvRedirections.TabIndex = 8
        Me.lvRedirections.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Timestamp"
        Me.ColumnHeader11.Width = 66
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "URL"
        Me.ColumnHeader12.Width = 200
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Target"
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Redirection"
        Me.ColumnHeader16.Width = 200
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Hwnd"
        Me.ColumnHeader15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.ctxNotify
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "WebDoctor.Net"
        Me.NotifyIcon1.Visible = True
        '
        'ctxNotify
        '
        Me.ctxNotify.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNotifyShowWebdoctor, Me.mnuNotifyStopPopups, Me.MenuItem8, Me.mnuNotifyCloseAllBrowsers, Me.mnuNotifyCloseAllWindows, Me.mnuNotifyExit})
        '
        'mnuNotifyShowWebdoctor
        '
        Me.MenuExtender1.SetImageIndex(Me.mnuNotifyShowWebdoctor, -1)
        Me.mnuNotifyShowWebdoctor.Index = 0
        Me.mnuNotifyShowWebdoctor.Text = "Show WebDoctor.Net"
        '
        'mnuNotifyStopPopups
        '
        Me.MenuExtender1.SetImageIndex(Me.mnuNotifyStopPopups, -1)
        Me.mnuNotifyStopPopups.Index = 1
        Me.mnuNotifyStopPopups.Text = "Stop popups"
        '
        'MenuItem8
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem8, -1)
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        '
        'mnuNotifyCloseAllBrowsers
        '
        Me.MenuExtender1.SetImageIndex(Me.mnuNotifyCloseAllBrowsers, -1)
        Me.mnuNotifyCloseAllBrowsers.Index = 3
        Me.mnuNotifyCloseAllBrowsers.Text = "Close all browsers"
        '
        'mnuNotifyCloseAllWindows
        '
        Me.MenuExtender1.SetImageIndex(Me.mnuNotifyCloseAllWindows, -1)
        Me.mnuNotifyCloseAllWindows.Index = 4
        Me.mnuNotifyCloseAllWindows.Text = "Close all WebDoctor windows"
        '
        'mnuNotifyExit
        '
        Me.MenuExtender1.SetImageIndex(Me.mnuNotifyExit, -1)
        Me.mnuNotifyExit.Index = 5
        Me.mnuNotifyExit.Text = "Exit WebDoctor.Net"
        '
        'MenuExtender1
        '
        Me.MenuExtender1.Font = Nothing
        Me.MenuExtender1.ImageList = Me.iml16
        Me.MenuExtender1.SystemFont = True
        '
        'frmShells
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(512, 360)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmShells"
        Me.ShowInTaskbar = False
        Me.Text = "WebDoctor.Net"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.wbPopupHandler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
