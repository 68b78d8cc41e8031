<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHtmlAnchor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents mnuEditHtml As System.Windows.Forms.MenuItem
    Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbbEditHTML As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents iml16 As System.Windows.Forms.ImageList
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
    Friend WithEvents lnkUrl As System.Windows.Forms.LinkLabel
    Friend WithEvents mnuBlur As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFocus As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectElement As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClickElement As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewHTTPRequest As System.Windows.Forms.MenuItem
    Friend WithEvents tbbHTTP As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuNewBrowser As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArrangeWindows As System.Windows.Forms.MenuItem
    Friend WithEvents tbbArrangeWindows As System.Windows.Forms.ToolBarButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHtmlAnchor))
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuRefresh = New System.Windows.Forms.MenuItem
        Me.mnuTopMost = New System.Windows.Forms.MenuItem
        Me.mnuArrangeWindows = New System.Windows.Forms.MenuItem
        Me.mnuWebDoctor = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuNewBrowser = New System.Windows.Forms.MenuItem
        Me.mnuNewHTTPRequest = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.mnuEditHtml = New System.Windows.Forms.MenuItem
        Me.tbbRefresh = New System.Windows.Forms.ToolBarButton
        Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbEditHTML = New System.Windows.Forms.ToolBarButton
        Me.tbbHTTP = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.tbbArrangeWindows = New System.Windows.Forms.ToolBarButton
        Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuClickElement = New System.Windows.Forms.MenuItem
        Me.mnuSelectElement = New System.Windows.Forms.MenuItem
        Me.mnuFocus = New System.Windows.Forms.MenuItem
        Me.mnuBlur = New System.Windows.Forms.MenuItem
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
        Me.lnkUrl = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh, Me.mnuTopMost, Me.mnuArrangeWindows, Me.mnuWebDoctor})
        Me.MenuItem4.Text = "&View"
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
        'mnuTopMost
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuTopMost, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuTopMost, 1)
        Me.mnuTopMost.Index = 1
        Me.mnuTopMost.OwnerDraw = True
        Me.mnuTopMost.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTopMost.Text = "TopMost window"
        '
        'mnuArrangeWindows
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuArrangeWindows, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuArrangeWindows, 6)
        Me.mnuArrangeWindows.Index = 2
        Me.mnuArrangeWindows.OwnerDraw = True
        Me.mnuArrangeWindows.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.mnuArrangeWindows.Text = "Arrange windows"
        '
        'mnuWebDoctor
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
        Me.mnuWebDoctor.Index = 3
        Me.mnuWebDoctor.OwnerDraw = True
        Me.mnuWebDoctor.Text = "WebDoctor window"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewBrowser, Me.mnuNewHTTPRequest, Me.MenuItem3, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuNewBrowser
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuNewBrowser, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuNewBrowser, 5)
        Me.mnuNewBrowser.Index = 0
        Me.mnuNewBrowser.OwnerDraw = True
        Me.mnuNewBrowser.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNewBrowser.Text = "Open in a new browser..."
        '
        'mnuNewHTTPRequest
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuNewHTTPRequest, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuNewHTTPRequest, 4)
        Me.mnuNewHTTPRequest.Index = 1
        Me.mnuNewHTTPRequest.OwnerDraw = True
        Me.mnuNewHTTPRequest.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.mnuNewHTTPRequest.Text = "New HTTP request..."
        '
        'MenuItem3
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem3, -1)
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mnuExit
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuExit, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuExit, -1)
        Me.mnuExit.Index = 3
        Me.mnuExit.OwnerDraw = True
        Me.mnuExit.Text = "Close"
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PropertyGrid1.CommandsVisibleIfAvailable = True
        Me.PropertyGrid1.HelpVisible = False
        Me.PropertyGrid1.LargeButtons = False
        Me.PropertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.PropertyGrid1.Location = New System.Drawing.Point(0, 29)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.PropertyGrid1.Size = New System.Drawing.Size(400, 467)
        Me.PropertyGrid1.TabIndex = 82
        Me.PropertyGrid1.Text = "PropertyGrid1"
        Me.PropertyGrid1.ToolbarVisible = False
        Me.PropertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window
        Me.PropertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText
        '
        'mnuEditHtml
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditHtml, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditHtml, 3)
        Me.mnuEditHtml.Index = 4
        Me.mnuEditHtml.OwnerDraw = True
        Me.mnuEditHtml.Text = "Edit HTML element..."
        '
        'tbbRefresh
        '
        Me.tbbRefresh.ImageIndex = 0
        Me.tbbRefresh.Tag = "Refresh"
        Me.tbbRefresh.ToolTipText = "Refresh properties"
        '
        'tbbTopmost
        '
        Me.tbbTopmost.ImageIndex = 1
        Me.tbbTopmost.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbTopmost.Tag = "TopMost"
        Me.tbbTopmost.ToolTipText = "Toggle TopMost window"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbRefresh, Me.tbbEditHTML, Me.tbbHTTP, Me.ToolBarButton2, Me.tbbTopmost, Me.tbbArrangeWindows, Me.tbbWebDoctor, Me.ToolBarButton1})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.iml16
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(400, 28)
        Me.ToolBar1.TabIndex = 83
        '
        'tbbEditHTML
        '
        Me.tbbEditHTML.ImageIndex = 3
        Me.tbbEditHTML.Tag = "HTML"
        '
        'tbbHTTP
        '
        Me.tbbHTTP.ImageIndex = 4
        Me.tbbHTTP.Tag = "HTTP"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbArrangeWindows
        '
        Me.tbbArrangeWindows.ImageIndex = 6
        Me.tbbArrangeWindows.Tag = "Arrange"
        Me.tbbArrangeWindows.ToolTipText = "Arrange windows"
        '
        'tbbWebDoctor
        '
        Me.tbbWebDoctor.ImageIndex = 2
        Me.tbbWebDoctor.Tag = "WebDoctor"
        Me.tbbWebDoctor.ToolTipText = "Show WebDoctor window"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'iml16
        '
        Me.iml16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.iml16.ImageSize = New System.Drawing.Size(16, 16)
        Me.iml16.ImageStream = CType(resources.GetObject("iml16.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.iml16.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 495)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(400, 24)
        Me.StatusBar1.TabIndex = 81
        Me.StatusBar1.Text = "Ready."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClickElement, Me.mnuSelectElement, Me.mnuFocus, Me.mnuBlur, Me.mnuEditHtml})
        Me.MenuItem2.Text = "&Edit"
        '
        'mnuClickElement
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuClickElement, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuClickElement, -1)
        Me.mnuClickElement.Index = 0
        Me.mnuClickElement.OwnerDraw = True
        Me.mnuClickElement.Text = "Click element"
        '
        'mnuSelectElement
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuSelectElement, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuSelectElement, -1)
        Me.mnuSelectElement.Index = 1
        Me.mnuSelectElement.OwnerDraw = True
        Me.mnuSelectElement.Text = "Select element"
        '
        'mnuFocus
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuFocus, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuFocus, -1)
        Me.mnuFocus.Index = 2
        Me.mnuFocus.OwnerDraw = True
        Me.mnuFocus.Text = "Give focus to element"
        '
        'mnuBlur
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuBlur, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuBlur, -1)
        Me.mnuBlur.Index = 3
        Me.mnuBlur.OwnerDraw = True
        Me.mnuBlur.Text = "Blur element"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem4})
        '
        'MenuExtender1
        '
        Me.MenuExtender1.Font = Nothing
        Me.MenuExtender1.ImageList = Me.iml16
        Me.MenuExtender1.SystemFont = True
        '
        'lnkUrl
        '
        Me.lnkUrl.AutoSize = True
        Me.lnkUrl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lnkUrl.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkUrl.Location = New System.Drawing.Point(154, 8)
        Me.lnkUrl.Name = "lnkUrl"
        Me.lnkUrl.Size = New System.Drawing.Size(103, 17)
        Me.lnkUrl.TabIndex = 84
        Me.lnkUrl.TabStop = True
        Me.lnkUrl.Text = "http://www.url.com"
        '
        'frmHtmlAnchor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(400, 519)
        Me.Controls.Add(Me.lnkUrl)
        Me.Controls.Add(Me.PropertyGrid1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmHtmlAnchor"
        Me.Text = "HTML Anchor"
        Me.ResumeLayout(False)

    End Sub

End Class
