Partial Public Class frmProcess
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
    Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpProcess As System.Windows.Forms.TabPage
    Friend WithEvents tpModules As System.Windows.Forms.TabPage
    Friend WithEvents tpEnvironment As System.Windows.Forms.TabPage
    Friend WithEvents lvModules As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvEnvironment As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProcess))
        Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
        Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuWebDoctor = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuRefresh = New System.Windows.Forms.MenuItem
        Me.mnuTopMost = New System.Windows.Forms.MenuItem
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbRefresh = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
        Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpProcess = New System.Windows.Forms.TabPage
        Me.tpModules = New System.Windows.Forms.TabPage
        Me.tpEnvironment = New System.Windows.Forms.TabPage
        Me.lvModules = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.lvEnvironment = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.TabControl1.SuspendLayout()
        Me.tpProcess.SuspendLayout()
        Me.tpModules.SuspendLayout()
        Me.tpEnvironment.SuspendLayout()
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
        'mnuWebDoctor
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
        Me.mnuWebDoctor.Index = 2
        Me.mnuWebDoctor.OwnerDraw = True
        Me.mnuWebDoctor.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
        Me.mnuWebDoctor.Text = "WebDoctor window"
        '
        'mnuExit
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuExit, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuExit, -1)
        Me.mnuExit.Index = 0
        Me.mnuExit.OwnerDraw = True
        Me.mnuExit.Text = "Close"
        '
        'mnuRefresh
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuRefresh, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuRefresh, 0)
        Me.mnuRefresh.Index = 0
        Me.mnuRefresh.OwnerDraw = True
        Me.mnuRefresh.Text = "Refresh"
        '
        'mnuTopMost
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuTopMost, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuTopMost, 1)
        Me.mnuTopMost.Index = 1
        Me.mnuTopMost.OwnerDraw = True
        Me.mnuTopMost.Text = "TopMost window"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 432)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(472, 24)
        Me.StatusBar1.TabIndex = 74
        Me.StatusBar1.Text = "Ready."
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.CommandsVisibleIfAvailable = True
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGrid1.HelpVisible = False
        Me.PropertyGrid1.LargeButtons = False
        Me.PropertyGrid1.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.PropertyGrid1.Location = New System.Drawing.Point(0, 0)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.PropertyGrid1.Size = New System.Drawing.Size(464, 376)
        Me.PropertyGrid1.TabIndex = 75
        Me.PropertyGrid1.Text = "PropertyGrid1"
        Me.PropertyGrid1.ToolbarVisible = False
        Me.PropertyGrid1.ViewBackColor = System.Drawing.SystemColors.Window
        Me.PropertyGrid1.ViewForeColor = System.Drawing.SystemColors.WindowText
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh, Me.mnuTopMost, Me.mnuWebDoctor})
        Me.MenuItem4.Text = "View"
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbRefresh, Me.ToolBarButton1, Me.tbbTopmost, Me.tbbWebDoctor})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.iml16
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(472, 28)
        Me.ToolBar1.TabIndex = 76
        '
        'tbbRefresh
        '
        Me.tbbRefresh.ImageIndex = 0
        Me.tbbRefresh.Tag = "Refresh"
        Me.tbbRefresh.ToolTipText = "Refresh properties"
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
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tpProcess)
        Me.TabControl1.Controls.Add(Me.tpModules)
        Me.TabControl1.Controls.Add(Me.tpEnvironment)
        Me.TabControl1.Location = New System.Drawing.Point(0, 28)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(472, 404)
        Me.TabControl1.TabIndex = 77
        '
        'tpProcess
        '
        Me.tpProcess.Controls.Add(Me.PropertyGrid1)
        Me.tpProcess.Location = New System.Drawing.Point(4, 24)
        Me.tpProcess.Name = "tpProcess"
        Me.tpProcess.Size = New System.Drawing.Size(464, 376)
        Me.tpProcess.TabIndex = 0
        Me.tpProcess.Text = "Process"
        '
        'tpModules
        '
        Me.tpModules.Controls.Add(Me.lvModules)
        Me.tpModules.Location = New System.Drawing.Point(4, 24)
        Me.tpModules.Name = "tpModules"
        Me.tpModules.Size = New System.Drawing.Size(464, 376)
        Me.tpModules.TabIndex = 1
        Me.tpModules.Text = "Modules"
        '
        'tpEnvironment
        '
        Me.tpEnvironment.Controls.Add(Me.lvEnvironment)
        Me.tpEnvironment.Location = New System.Drawing.Point(4, 24)
        Me.tpEnvironment.Name = "tpEnvironment"
        Me.tpEnvironment.Size = New System.Drawing.Size(464, 376)
        Me.tpEnvironment.TabIndex = 2
        Me.tpEnvironment.Text = "Environment"
        '
        'lvModules
        '
        Me.lvModules.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvModules.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvModules.FullRowSelect = True
        Me.lvModules.GridLines = True
        Me.lvModules.HideSelection = False
        Me.lvModules.Location = New System.Drawing.Point(0, 0)
        Me.lvModules.Name = "lvModules"
        Me.lvModules.Size = New System.Drawing.Size(464, 376)
        Me.lvModules.TabIndex = 0
        Me.lvModules.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Module"
        Me.ColumnHeader1.Width = 160
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "File name"
        Me.ColumnHeader2.Width = 280
        '
        'lvEnvironment
        '
        Me.lvEnvironment.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvEnvironment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvEnvironment.FullRowSelect = True
        Me.lvEnvironment.GridLines = True
        Me.lvEnvironment.HideSelection = False
        Me.lvEnvironment.Location = New System.Drawing.Point(0, 0)
        Me.lvEnvironment.Name = "lvEnvironment"
        Me.lvEnvironment.Size = New System.Drawing.Size(464, 376)
        Me.lvEnvironment.TabIndex = 0
        Me.lvEnvironment.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Name"
        Me.ColumnHeader3.Width = 160
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Value"
        Me.ColumnHeader4.Width = 280
        '
        'frmProcess
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(472, 456)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmProcess"
        Me.Text = "Process"
        Me.TabControl1.ResumeLayout(False)
        Me.tpProcess.ResumeLayout(False)
        Me.tpModules.ResumeLayout(False)
        Me.tpEnvironment.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
