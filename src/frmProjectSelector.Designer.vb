Partial Public Class frmProjectSelector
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lvWindows As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
    Friend WithEvents iml16 As System.Windows.Forms.ImageList
    Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProjectSelector))
        Me.lvWindows = New System.Windows.Forms.ListView
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuRefresh = New System.Windows.Forms.MenuItem
        Me.mnuTopMost = New System.Windows.Forms.MenuItem
        Me.mnuWebDoctor = New System.Windows.Forms.MenuItem
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.tbbRefresh = New System.Windows.Forms.ToolBarButton
        Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
        Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lvWindows
        '
        Me.lvWindows.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lvWindows.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader9})
        Me.lvWindows.FullRowSelect = True
        Me.lvWindows.GridLines = True
        Me.lvWindows.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvWindows.HideSelection = False
        Me.lvWindows.Location = New System.Drawing.Point(0, 29)
        Me.lvWindows.MultiSelect = False
        Me.lvWindows.Name = "lvWindows"
        Me.lvWindows.Size = New System.Drawing.Size(375, 191)
        Me.lvWindows.SmallImageList = Me.iml16
        Me.lvWindows.TabIndex = 9
        Me.lvWindows.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Name"
        Me.ColumnHeader10.Width = 290
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Timestamp"
        Me.ColumnHeader9.Width = 66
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
        Me.mnuExit.Index = 0
        Me.mnuExit.OwnerDraw = True
        Me.mnuExit.Text = "Close"
        Me.MenuExtender1.SetExtEnable(Me.mnuRefresh, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuRefresh, 0)
        Me.mnuRefresh.Index = 0
        Me.mnuRefresh.OwnerDraw = True
        Me.mnuRefresh.Text = "Refresh"
        Me.MenuExtender1.SetExtEnable(Me.mnuTopMost, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuTopMost, 1)
        Me.mnuTopMost.Index = 1
        Me.mnuTopMost.OwnerDraw = True
        Me.mnuTopMost.Text = "TopMost window"
        Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
        Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
        Me.mnuWebDoctor.Index = 2
        Me.mnuWebDoctor.OwnerDraw = True
        Me.mnuWebDoctor.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftW
        Me.mnuWebDoctor.Text = "WebDoctor window"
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
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbRefresh, Me.tbbTopmost, Me.tbbWebDoctor})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.iml16
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(374, 28)
        Me.ToolBar1.TabIndex = 74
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
        'cmdCancel
        '
        Me.cmdCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdCancel.Location = New System.Drawing.Point(300, 226)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(72, 24)
        Me.cmdCancel.TabIndex = 127
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdOK.Location = New System.Drawing.Point(223, 226)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(72, 24)
        Me.cmdOK.TabIndex = 126
        Me.cmdOK.Text = "Ok"
        '
        'cmdNew
        '
        Me.cmdNew.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdNew.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdNew.Location = New System.Drawing.Point(144, 226)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(72, 24)
        Me.cmdNew.TabIndex = 128
        Me.cmdNew.Text = "New"
        '
        'frmProjectSelector
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(374, 258)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.lvWindows)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Name = "frmProjectSelector"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select a project"
        Me.ResumeLayout(False)

    End Sub

End Class
