Partial Class frmHtmlImg
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents iml16 As System.Windows.Forms.ImageList
    Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbEditHTML As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents lnkUrl As System.Windows.Forms.LinkLabel
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditHtml As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClickElement As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuSelectElement As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFocusElement As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBlurElement As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewBrowser As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewHTTP As System.Windows.Forms.MenuItem
    Friend WithEvents tbbHTTP As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuArrangeWindows As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHtmlImg))
        Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuRefresh = New System.Windows.Forms.MenuItem()
        Me.mnuTopMost = New System.Windows.Forms.MenuItem()
        Me.mnuWebDoctor = New System.Windows.Forms.MenuItem()
        Me.mnuClickElement = New System.Windows.Forms.MenuItem()
        Me.mnuSelectElement = New System.Windows.Forms.MenuItem()
        Me.mnuFocusElement = New System.Windows.Forms.MenuItem()
        Me.mnuBlurElement = New System.Windows.Forms.MenuItem()
        Me.mnuEditHtml = New System.Windows.Forms.MenuItem()
        Me.mnuNewBrowser = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnuNewHTTP = New System.Windows.Forms.MenuItem()
        Me.mnuArrangeWindows = New System.Windows.Forms.MenuItem()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.tbbTopmost = New System.Windows.Forms.ToolBarButton()
        Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid()
        Me.tbbRefresh = New System.Windows.Forms.ToolBarButton()
        Me.tbbEditHTML = New System.Windows.Forms.ToolBarButton()
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.tbbHTTP = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.lnkUrl = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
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
        Me.MenuExtender1.SetExtEnable(Me.mnuExit, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuExit, -1)
        '
        'mnuExit
        '
        Me.mnuExit.Index = 3
        Me.mnuExit.OwnerDraw = True
        Me.mnuExit.Text = "Close"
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
        'mnuWebDoctor
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
        Me.mnuWebDoctor.Index = 3
        Me.mnuWebDoctor.OwnerDraw = True
        Me.mnuWebDoctor.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
        Me.mnuWebDoctor.Text = "WebDoctor window"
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
        Me.MenuExtender1.SetImageIndex(Me.mnuSelectElement, 7)
        Me.mnuSelectElement.Index = 1
        Me.mnuSelectElement.OwnerDraw = True
        Me.mnuSelectElement.Text = "Select element"
        '
        'mnuFocusElement
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuFocusElement, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuFocusElement, -1)
        Me.mnuFocusElement.Index = 2
        Me.mnuFocusElement.OwnerDraw = True
        Me.mnuFocusElement.Text = "Give focus to element"
        '
        'mnuBlurElement
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuBlurElement, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuBlurElement, -1)
        Me.mnuBlurElement.Index = 3
        Me.mnuBlurElement.OwnerDraw = True
        Me.mnuBlurElement.Text = "Blur element"
        '
        'mnuEditHtml
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuEditHtml, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuEditHtml, 3)
        Me.mnuEditHtml.Index = 4
        Me.mnuEditHtml.OwnerDraw = True
        Me.mnuEditHtml.Text = "Edit HTML element..."
        '
        'mnuNewBrowser
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuNewBrowser, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuNewBrowser, 4)
        Me.mnuNewBrowser.Index = 0
        Me.mnuNewBrowser.OwnerDraw = True
        Me.mnuNewBrowser.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNewBrowser.Text = "New browser..."
        '
        'MenuItem2
        '
        Me.MenuExtender1.SetImageIndex(Me.MenuItem2, -1)
        Me.MenuItem2.Index = 2
        Me.MenuItem2.Text = "-"
        '
        'mnuNewHTTP
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuNewHTTP, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuNewHTTP, 5)
        Me.mnuNewHTTP.Index = 1
        Me.mnuNewHTTP.OwnerDraw = True
        Me.mnuNewHTTP.Shortcut = System.Windows.Forms.Shortcut.CtrlH
        Me.mnuNewHTTP.Text = "New HTTP request..."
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
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbTopmost
        '
        Me.tbbTopmost.ImageIndex = 1
        Me.tbbTopmost.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbbTopmost.Tag = "TopMost"
        Me.tbbTopmost.ToolTipText = "Toggle TopMost window"
        '
        'tbbWebDoctor
        '
        Me.tbbWebDoctor.ImageIndex = 2
        Me.tbbWebDoctor.Tag = "WebDoctor"
        Me.tbbWebDoctor.ToolTipText = "Show WebDoctor window"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewBrowser, Me.mnuNewHTTP, Me.MenuItem2, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClickElement, Me.mnuSelectElement, Me.mnuFocusElement, Me.mnuBlurElement, Me.mnuEditHtml})
        Me.MenuItem3.Text = "&Edit"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh, Me.mnuTopMost, Me.mnuArrangeWindows, Me.mnuWebDoctor})
        Me.MenuItem4.Text = "&View"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 536)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(472, 24)
        Me.StatusBar1.TabIndex = 81
        Me.StatusBar1.Text = "Ready."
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
        Me.PropertyGrid1.Location = New System.Drawing.Point(0, 27)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.PropertyGrid1.Size = New System.Drawing.Size(472, 509)
        Me.PropertyGrid1.TabIndex = 82
        Me.PropertyGrid1.Text = "PropertyGrid1"
        Me.PropertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window
        Me.PropertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText
        '
        'tbbRefresh
        '
        Me.tbbRefresh.ImageIndex = 0
        Me.tbbRefresh.Tag = "Refresh"
        Me.tbbRefresh.ToolTipText = "Refresh properties"
        '
        'tbbEditHTML
        '
        Me.tbbEditHTML.ImageIndex = 3
        Me.tbbEditHTML.Tag = "HTML"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbRefresh, Me.ToolBarButton4, Me.tbbEditHTML, Me.tbbHTTP, Me.ToolBarButton2, Me.tbbTopmost, Me.ToolBarButton3, Me.tbbWebDoctor, Me.ToolBarButton1})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.iml16
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(472, 28)
        Me.ToolBar1.TabIndex = 83
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.ImageIndex = 7
        Me.ToolBarButton4.Tag = "Select"
        Me.ToolBarButton4.ToolTipText = "Select element"
        '
        'tbbHTTP
        '
        Me.tbbHTTP.ImageIndex = 5
        Me.tbbHTTP.Tag = "HTTP"
        Me.tbbHTTP.ToolTipText = "New HTTP request..."
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 6
        Me.ToolBarButton3.Tag = "Arrange"
        Me.ToolBarButton3.ToolTipText = "Arrange windows"
        '
        'lnkUrl
        '
        Me.lnkUrl.AutoSize = True
        Me.lnkUrl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.lnkUrl.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkUrl.Location = New System.Drawing.Point(181, 6)
        Me.lnkUrl.Name = "lnkUrl"
        Me.lnkUrl.Size = New System.Drawing.Size(103, 17)
        Me.lnkUrl.TabIndex = 85
        Me.lnkUrl.TabStop = True
        Me.lnkUrl.Text = "http://www.url.com"
        '
        'frmHtmlImg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(472, 560)
        Me.Controls.Add(Me.lnkUrl)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.PropertyGrid1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmHtmlImg"
        Me.Text = "HTML Image"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
