Partial Class frmBrowserSelector
  Inherits System.Windows.Forms.Form

  Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
  Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
  Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
  Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
  Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
  Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
  Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
  Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
  Friend WithEvents iml16 As System.Windows.Forms.ImageList
  Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
  Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
  Friend WithEvents cmdNew As System.Windows.Forms.Button
  Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
  Friend WithEvents cmdCancel As System.Windows.Forms.Button
  Friend WithEvents lvBrowsers As System.Windows.Forms.ListView
  Friend WithEvents cmdOK As System.Windows.Forms.Button

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose( _
    ByVal disposing As Boolean)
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
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBrowserSelector))
    Me.MenuItem1 = New System.Windows.Forms.MenuItem()
    Me.mnuExit = New System.Windows.Forms.MenuItem()
    Me.MainMenu1 = New System.Windows.Forms.MainMenu()
    Me.MenuItem4 = New System.Windows.Forms.MenuItem()
    Me.mnuRefresh = New System.Windows.Forms.MenuItem()
    Me.mnuTopMost = New System.Windows.Forms.MenuItem()
    Me.mnuWebDoctor = New System.Windows.Forms.MenuItem()
    Me.ToolBar1 = New System.Windows.Forms.ToolBar()
    Me.tbbRefresh = New System.Windows.Forms.ToolBarButton()
    Me.tbbTopmost = New System.Windows.Forms.ToolBarButton()
    Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton()
    Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
    Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
    Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
    Me.cmdNew = New System.Windows.Forms.Button()
    Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
    Me.cmdCancel = New System.Windows.Forms.Button()
    Me.lvBrowsers = New System.Windows.Forms.ListView()
    Me.cmdOK = New System.Windows.Forms.Button()
    Me.SuspendLayout()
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
    'MainMenu1
    '
    Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4})
    '
    'MenuItem4
    '
    Me.MenuItem4.Index = 1
    Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuRefresh, Me.mnuTopMost, Me.mnuWebDoctor})
    Me.MenuItem4.Text = "View"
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
    'mnuWebDoctor
    '
    Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
    Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
    Me.mnuWebDoctor.Index = 2
    Me.mnuWebDoctor.OwnerDraw = True
    Me.mnuWebDoctor.Shortcut = System.Windows.Forms.Shortcut.CtrlW
    Me.mnuWebDoctor.Text = "WebDoctor window"
    '
    'ToolBar1
    '
    Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
    Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbRefresh, Me.tbbTopmost, Me.tbbWebDoctor})
    Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
    Me.ToolBar1.DropDownArrows = True
    Me.ToolBar1.ImageList = Me.iml16
    Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
    Me.ToolBar1.Name = "ToolBar1"
    Me.ToolBar1.ShowToolTips = True
    Me.ToolBar1.Size = New System.Drawing.Size(418, 28)
    Me.ToolBar1.TabIndex = 130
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
    'ColumnHeader10
    '
    Me.ColumnHeader10.Text = "Name"
    Me.ColumnHeader10.Width = 173
    '
    'cmdNew
    '
    Me.cmdNew.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.cmdNew.ImageAlign = System.Drawing.ContentAlignment.TopRight
    Me.cmdNew.Location = New System.Drawing.Point(184, 376)
    Me.cmdNew.Name = "cmdNew"
    Me.cmdNew.Size = New System.Drawing.Size(72, 24)
    Me.cmdNew.TabIndex = 133
    Me.cmdNew.Text = "New"
    '
    'ColumnHeader9
    '
    Me.ColumnHeader9.Text = "URL"
    Me.ColumnHeader9.Width = 241
    '
    'cmdCancel
    '
    Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.TopRight
    Me.cmdCancel.Location = New System.Drawing.Point(344, 376)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(72, 24)
    Me.cmdCancel.TabIndex = 132
    Me.cmdCancel.Text = "Cancel"
    '
    'lvBrowsers
    '
    Me.lvBrowsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lvBrowsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader9})
    Me.lvBrowsers.FullRowSelect = True
    Me.lvBrowsers.GridLines = True
    Me.lvBrowsers.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
    Me.lvBrowsers.HideSelection = False
    Me.lvBrowsers.Location = New System.Drawing.Point(0, 27)
    Me.lvBrowsers.MultiSelect = False
    Me.lvBrowsers.Name = "lvBrowsers"
    Me.lvBrowsers.Size = New System.Drawing.Size(418, 343)
    Me.lvBrowsers.SmallImageList = Me.iml16
    Me.lvBrowsers.TabIndex = 129
    Me.lvBrowsers.View = System.Windows.Forms.View.Details
    '
    'cmdOK
    '
    Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!)
    Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.TopRight
    Me.cmdOK.Location = New System.Drawing.Point(264, 376)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.Size = New System.Drawing.Size(72, 24)
    Me.cmdOK.TabIndex = 134
    Me.cmdOK.Text = "OK"
    '
    'frmBrowserSelector
    '
    Me.AcceptButton = Me.cmdOK
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.cmdCancel
    Me.ClientSize = New System.Drawing.Size(418, 407)
    Me.Controls.Add(Me.cmdOK)
    Me.Controls.Add(Me.lvBrowsers)
    Me.Controls.Add(Me.ToolBar1)
    Me.Controls.Add(Me.cmdNew)
    Me.Controls.Add(Me.cmdCancel)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmBrowserSelector"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Select a browser"
    Me.ResumeLayout(False)

  End Sub

End Class
