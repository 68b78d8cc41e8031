<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebRequest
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
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSend As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAddToProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
    Friend WithEvents iml16 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbbSend As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbAddToProject As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents cmdSend As System.Windows.Forms.Button
    Friend WithEvents pgRequest As System.Windows.Forms.PropertyGrid
    Friend WithEvents tabResponse As System.Windows.Forms.TabControl
    Friend WithEvents tpResponse As System.Windows.Forms.TabPage
    Friend WithEvents pgResponse As System.Windows.Forms.PropertyGrid
    Friend WithEvents tpHeaders As System.Windows.Forms.TabPage
    Friend WithEvents lvHeaders As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tpBody As System.Windows.Forms.TabPage
    Friend WithEvents txtResponse As System.Windows.Forms.TextBox
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmWebRequest))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuSend = New System.Windows.Forms.MenuItem
        Me.mnuAddToProject = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuTopMost = New System.Windows.Forms.MenuItem
        Me.mnuWebDoctor = New System.Windows.Forms.MenuItem
        Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
        Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbSend = New System.Windows.Forms.ToolBarButton
        Me.tbbAddToProject = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
        Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.cmdSend = New System.Windows.Forms.Button
        Me.pgRequest = New System.Windows.Forms.PropertyGrid
        Me.tabResponse = New System.Windows.Forms.TabControl
        Me.tpResponse = New System.Windows.Forms.TabPage
        Me.pgResponse = New System.Windows.Forms.PropertyGrid
        Me.tpHeaders = New System.Windows.Forms.TabPage
        Me.lvHeaders = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.tpBody = New System.Windows.Forms.TabPage
        Me.txtResponse = New System.Windows.Forms.TextBox
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.tabResponse.SuspendLayout()
        Me.tpResponse.SuspendLayout()
        Me.tpHeaders.SuspendLayout()
        Me.tpBody.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSend, Me.mnuAddToProject, Me.MenuItem3, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuSend
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuSend, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuSend, 4)
        Me.mnuSend.Index = 0
        Me.mnuSend.OwnerDraw = True
        Me.mnuSend.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnuSend.Text = "Send request"
        '
        'mnuAddToProject
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuAddToProject, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuAddToProject, -1)
        Me.mnuAddToProject.Index = 1
        Me.mnuAddToProject.OwnerDraw = True
        Me.mnuAddToProject.Text = "Add to project..."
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
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTopMost, Me.mnuWebDoctor})
        Me.MenuItem4.Text = "&View"
        '
        'mnuTopMost
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuTopMost, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuTopMost, 1)
        Me.mnuTopMost.Index = 0
        Me.mnuTopMost.OwnerDraw = True
        Me.mnuTopMost.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.mnuTopMost.Text = "TopMost window"
        '
        'mnuWebDoctor
        '
        Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
        Me.mnuWebDoctor.Index = 1
        Me.mnuWebDoctor.OwnerDraw = True
        Me.mnuWebDoctor.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
        Me.mnuWebDoctor.Text = "WebDoctor window"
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
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbSend, Me.tbbAddToProject, Me.ToolBarButton1, Me.tbbTopmost, Me.tbbWebDoctor})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.iml16
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(640, 28)
        Me.ToolBar1.TabIndex = 80
        '
        'tbbSend
        '
        Me.tbbSend.ImageIndex = 4
        Me.tbbSend.Tag = "Send"
        Me.tbbSend.ToolTipText = "Send request"
        '
        'tbbAddToProject
        '
        Me.tbbAddToProject.Tag = "Project"
        Me.tbbAddToProject.ToolTipText = "Add to project"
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 17)
        Me.Label1.TabIndex = 81
        Me.Label1.Text = "URL"
        '
        'txtURL
        '
        Me.txtURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtURL.Location = New System.Drawing.Point(48, 32)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(512, 21)
        Me.txtURL.TabIndex = 0
        Me.txtURL.Text = "http://"
        '
        'cmdSend
        '
        Me.cmdSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSend.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdSend.Location = New System.Drawing.Point(568, 31)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.Size = New System.Drawing.Size(64, 24)
        Me.cmdSend.TabIndex = 1
        Me.cmdSend.Text = "Send"
        '
        'pgRequest
        '
        Me.pgRequest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pgRequest.CommandsVisibleIfAvailable = True
        Me.pgRequest.HelpVisible = False
        Me.pgRequest.LargeButtons = False
        Me.pgRequest.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.pgRequest.Location = New System.Drawing.Point(0, 60)
        Me.pgRequest.Name = "pgRequest"
        Me.pgRequest.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.pgRequest.Size = New System.Drawing.Size(260, 436)
        Me.pgRequest.TabIndex = 2
        Me.pgRequest.Text = "pgRequest"
        Me.pgRequest.ToolbarVisible = False
        Me.pgRequest.ViewBackColor = System.Drawing.SystemColors.Window
        Me.pgRequest.ViewForeColor = System.Drawing.SystemColors.WindowText
        '
        'tabResponse
        '
        Me.tabResponse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabResponse.Controls.Add(Me.tpResponse)
        Me.tabResponse.Controls.Add(Me.tpHeaders)
        Me.tabResponse.Controls.Add(Me.tpBody)
        Me.tabResponse.Location = New System.Drawing.Point(264, 60)
        Me.tabResponse.Name = "tabResponse"
        Me.tabResponse.SelectedIndex = 0
        Me.tabResponse.Size = New System.Drawing.Size(376, 436)
        Me.tabResponse.TabIndex = 3
        '
        'tpResponse
        '
        Me.tpResponse.Controls.Add(Me.pgResponse)
        Me.tpResponse.Location = New System.Drawing.Point(4, 22)
        Me.tpResponse.Name = "tpResponse"
        Me.tpResponse.Size = New System.Drawing.Size(368, 410)
        Me.tpResponse.TabIndex = 0
        Me.tpResponse.Text = "Response"
        '
        'pgResponse
        '
        Me.pgResponse.CommandsVisibleIfAvailable = True
        Me.pgResponse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgResponse.HelpVisible = False
        Me.pgResponse.LargeButtons = False
        Me.pgResponse.LineColor = System.Drawing.SystemColors.ScrollBar
        Me.pgResponse.Location = New System.Drawing.Point(0, 0)
        Me.pgResponse.Name = "pgResponse"
        Me.pgResponse.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.pgResponse.Size = New System.Drawing.Size(368, 410)
        Me.pgResponse.TabIndex = 0
        Me.pgResponse.Text = "pgResponse"
        Me.pgResponse.ToolbarVisible = False
        Me.pgResponse.ViewBackColor = System.Drawing.SystemColors.Window
        Me.pgResponse.ViewForeColor = System.Drawing.SystemColors.WindowText
        '
        'tpHeaders
        '
        Me.tpHeaders.Controls.Add(Me.lvHeaders)
        Me.tpHeaders.Location = New System.Drawing.Point(4, 22)
        Me.tpHeaders.Name = "tpHeaders"
        Me.tpHeaders.Size = New System.Drawing.Size(368, 410)
        Me.tpHeaders.TabIndex = 1
        Me.tpHeaders.Text = "Headers"
        '
        'lvHeaders
        '
        Me.lvHeaders.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvHeaders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvHeaders.FullRowSelect = True
        Me.lvHeaders.GridLines = True
        Me.lvHeaders.Location = New System.Drawing.Point(0, 0)
        Me.lvHeaders.Name = "lvHeaders"
        Me.lvHeaders.Size = New System.Drawing.Size(368, 410)
        Me.lvHeaders.TabIndex = 0
        Me.lvHeaders.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        Me.ColumnHeader2.Width = 240
        '
        'tpBody
        '
        Me.tpBody.Controls.Add(Me.txtResponse)
        Me.tpBody.Location = New System.Drawing.Point(4, 22)
        Me.tpBody.Name = "tpBody"
        Me.tpBody.Size = New System.Drawing.Size(368, 410)
        Me.tpBody.TabIndex = 2
        Me.tpBody.Text = "Body"
        '
        'txtResponse
        '
        Me.txtResponse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtResponse.Location = New System.Drawing.Point(0, 0)
        Me.txtResponse.Multiline = True
        Me.txtResponse.Name = "txtResponse"
        Me.txtResponse.ReadOnly = True
        Me.txtResponse.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtResponse.Size = New System.Drawing.Size(368, 410)
        Me.txtResponse.TabIndex = 0
        Me.txtResponse.Text = ""
        Me.txtResponse.WordWrap = False
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 496)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(640, 24)
        Me.StatusBar1.TabIndex = 82
        Me.StatusBar1.Text = "Ready."
        '
        'frmWebRequest
        '
        Me.AcceptButton = Me.cmdSend
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(640, 520)
        Me.Controls.Add(Me.tabResponse)
        Me.Controls.Add(Me.pgRequest)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.StatusBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmWebRequest"
        Me.Text = "HTTP request"
        Me.tabResponse.ResumeLayout(False)
        Me.tpResponse.ResumeLayout(False)
        Me.tpHeaders.ResumeLayout(False)
        Me.tpBody.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
