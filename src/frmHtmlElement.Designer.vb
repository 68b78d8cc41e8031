Partial Public Class frmHtmlElement
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
	Friend WithEvents iml16 As System.Windows.Forms.ImageList
	Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuClickElement As System.Windows.Forms.MenuItem
	Friend WithEvents mnuSelectElement As System.Windows.Forms.MenuItem
	Friend WithEvents mnuFocusElement As System.Windows.Forms.MenuItem
	Friend WithEvents mnuBlurElement As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuEditElement As System.Windows.Forms.MenuItem
	Friend WithEvents mnuCurrentStyle As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
	Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
	Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
	Friend WithEvents mnuArrangeWindows As System.Windows.Forms.MenuItem
	Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
	Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
	Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbEditElement As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbCurrentStyle As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbSelectElement As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbArrangeWindows As System.Windows.Forms.ToolBarButton
	Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
	Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
	Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHtmlElement))
		Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
		Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MainMenu
		Me.MenuItem1 = New System.Windows.Forms.MenuItem
		Me.mnuExit = New System.Windows.Forms.MenuItem
		Me.MenuItem2 = New System.Windows.Forms.MenuItem
		Me.mnuClickElement = New System.Windows.Forms.MenuItem
		Me.mnuSelectElement = New System.Windows.Forms.MenuItem
		Me.mnuFocusElement = New System.Windows.Forms.MenuItem
		Me.mnuBlurElement = New System.Windows.Forms.MenuItem
		Me.MenuItem3 = New System.Windows.Forms.MenuItem
		Me.mnuEditElement = New System.Windows.Forms.MenuItem
		Me.mnuCurrentStyle = New System.Windows.Forms.MenuItem
		Me.MenuItem4 = New System.Windows.Forms.MenuItem
		Me.mnuRefresh = New System.Windows.Forms.MenuItem
		Me.mnuTopMost = New System.Windows.Forms.MenuItem
		Me.mnuArrangeWindows = New System.Windows.Forms.MenuItem
		Me.mnuWebDoctor = New System.Windows.Forms.MenuItem
		Me.ToolBar1 = New System.Windows.Forms.ToolBar
		Me.tbbRefresh = New System.Windows.Forms.ToolBarButton
		Me.tbbEditElement = New System.Windows.Forms.ToolBarButton
		Me.tbbCurrentStyle = New System.Windows.Forms.ToolBarButton
		Me.tbbSelectElement = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
		Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
		Me.tbbArrangeWindows = New System.Windows.Forms.ToolBarButton
		Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton
		Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
		Me.TreeView1 = New System.Windows.Forms.TreeView
		Me.Splitter1 = New System.Windows.Forms.Splitter
		Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
		Me.StatusBar1 = New System.Windows.Forms.StatusBar
		Me.SuspendLayout()
		'
		'MenuExtender1
		'
		Me.MenuExtender1.Font = Nothing
		Me.MenuExtender1.ImageList = Me.iml16
		Me.MenuExtender1.SystemFont = True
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
		Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem4})
		'
		'MenuItem1
		'
		Me.MenuItem1.Index = 0
		Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
		Me.MenuItem1.Text = "&File"
		'
		'mnuExit
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuExit, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuExit, -1)
		Me.mnuExit.Index = 0
		Me.mnuExit.OwnerDraw = True
		Me.mnuExit.Text = "Close"
		'
		'MenuItem2
		'
		Me.MenuItem2.Index = 1
		Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuClickElement, Me.mnuSelectElement, Me.mnuFocusElement, Me.mnuBlurElement, Me.MenuItem3, Me.mnuEditElement, Me.mnuCurrentStyle})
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
		'MenuItem3
		'
		Me.MenuExtender1.SetImageIndex(Me.MenuItem3, -1)
		Me.MenuItem3.Index = 4
		Me.MenuItem3.Text = "-"
		'
		'mnuEditElement
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuEditElement, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuEditElement, 3)
		Me.mnuEditElement.Index = 5
		Me.mnuEditElement.OwnerDraw = True
		Me.mnuEditElement.Shortcut = System.Windows.Forms.Shortcut.CtrlE
		Me.mnuEditElement.Text = "Open in its editor..."
		'
		'mnuCurrentStyle
		'
		Me.MenuExtender1.SetExtEnable(Me.mnuCurrentStyle, True)
		Me.MenuExtender1.SetImageIndex(Me.mnuCurrentStyle, 4)
		Me.mnuCurrentStyle.Index = 6
		Me.mnuCurrentStyle.OwnerDraw = True
		Me.mnuCurrentStyle.Text = "Current style..."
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
		'ToolBar1
		'
		Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
		Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbRefresh, Me.tbbEditElement, Me.tbbCurrentStyle, Me.tbbSelectElement, Me.ToolBarButton2, Me.tbbTopmost, Me.tbbArrangeWindows, Me.tbbWebDoctor, Me.ToolBarButton1})
		Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
		Me.ToolBar1.DropDownArrows = True
		Me.ToolBar1.ImageList = Me.iml16
		Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
		Me.ToolBar1.Name = "ToolBar1"
		Me.ToolBar1.ShowToolTips = True
		Me.ToolBar1.Size = New System.Drawing.Size(600, 28)
		Me.ToolBar1.TabIndex = 76
		'
		'tbbRefresh
		'
		Me.tbbRefresh.ImageIndex = 0
		Me.tbbRefresh.Tag = "Refresh"
		Me.tbbRefresh.ToolTipText = "Refresh properties"
		'
		'tbbEditElement
		'
		Me.tbbEditElement.ImageIndex = 3
		Me.tbbEditElement.Tag = "Editor"
		Me.tbbEditElement.ToolTipText = "Open in its editor"
		'
		'tbbCurrentStyle
		'
		Me.tbbCurrentStyle.ImageIndex = 4
		Me.tbbCurrentStyle.Tag = "Style"
		Me.tbbCurrentStyle.ToolTipText = "Current style"
		'
		'tbbSelectElement
		'
		Me.tbbSelectElement.ImageIndex = 7
		Me.tbbSelectElement.Tag = "Select"
		Me.tbbSelectElement.ToolTipText = "Select element"
		'
		'ToolBarButton2
		'
		Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
		'TreeView1
		'
		Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Left
		Me.TreeView1.HideSelection = False
		Me.TreeView1.Location = New System.Drawing.Point(0, 28)
		Me.TreeView1.Name = "TreeView1"
		Me.TreeView1.Size = New System.Drawing.Size(220, 467)
		Me.TreeView1.TabIndex = 77
		'
		'Splitter1
		'
		Me.Splitter1.Location = New System.Drawing.Point(220, 28)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(3, 467)
		Me.Splitter1.TabIndex = 78
		Me.Splitter1.TabStop = False
		'
		'PropertyGrid1
		'
		Me.PropertyGrid1.CommandsVisibleIfAvailable = True
		Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PropertyGrid1.HelpVisible = False
		Me.PropertyGrid1.LargeButtons = False
		Me.PropertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar
		Me.PropertyGrid1.Location = New System.Drawing.Point(223, 28)
		Me.PropertyGrid1.Name = "PropertyGrid1"
		Me.PropertyGrid1.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
		Me.PropertyGrid1.Size = New System.Drawing.Size(377, 467)
		Me.PropertyGrid1.TabIndex = 79
		Me.PropertyGrid1.Text = "PropertyGrid1"
		Me.PropertyGrid1.ToolbarVisible = False
		Me.PropertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window
		Me.PropertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText
		'
		'StatusBar1
		'
		Me.StatusBar1.Location = New System.Drawing.Point(0, 495)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(600, 24)
		Me.StatusBar1.TabIndex = 74
		Me.StatusBar1.Text = "Ready."
		'
		'frmHtmlElement
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
		Me.ClientSize = New System.Drawing.Size(600, 519)
		Me.Controls.Add(Me.PropertyGrid1)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.TreeView1)
		Me.Controls.Add(Me.ToolBar1)
		Me.Controls.Add(Me.StatusBar1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Menu = Me.MainMenu1
		Me.Name = "frmHtmlElement"
		Me.Text = "HTML Element"
		Me.ResumeLayout(False)

	End Sub

#End Region

End Class
