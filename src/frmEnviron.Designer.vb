Partial Public Class frmEnviron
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

  Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
  Friend WithEvents iml16 As System.Windows.Forms.ImageList
  Friend WithEvents tbbWebDoctor As System.Windows.Forms.ToolBarButton
  Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
  Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
  Friend WithEvents mnuWebDoctor As System.Windows.Forms.MenuItem
  Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
  Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
  Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
  Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmEnviron))
    Me.tbbTopmost = New System.Windows.Forms.ToolBarButton
    Me.iml16 = New System.Windows.Forms.ImageList(Me.components)
    Me.tbbWebDoctor = New System.Windows.Forms.ToolBarButton
    Me.ToolBar1 = New System.Windows.Forms.ToolBar
    Me.mnuTopMost = New System.Windows.Forms.MenuItem
    Me.mnuWebDoctor = New System.Windows.Forms.MenuItem
    Me.MenuItem1 = New System.Windows.Forms.MenuItem
    Me.mnuExit = New System.Windows.Forms.MenuItem
    Me.MenuExtender1 = New MenuExtender.MenuExtender(Me.components)
    Me.MenuItem4 = New System.Windows.Forms.MenuItem
    Me.MainMenu1 = New System.Windows.Forms.MainMenu
    Me.rtValue = New System.Windows.Forms.RichTextBox
    Me.cmdClose = New System.Windows.Forms.Button
    Me.SuspendLayout()
    '
    'tbbTopmost
    '
    Me.tbbTopmost.ImageIndex = 1
    Me.tbbTopmost.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
    Me.tbbTopmost.Tag = "TopMost"
    Me.tbbTopmost.ToolTipText = "Toggle TopMost window"
    '
    'iml16
    '
    Me.iml16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
    Me.iml16.ImageSize = New System.Drawing.Size(16, 16)
    Me.iml16.ImageStream = CType(resources.GetObject("iml16.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.iml16.TransparentColor = System.Drawing.Color.Transparent
    '
    'tbbWebDoctor
    '
    Me.tbbWebDoctor.ImageIndex = 2
    Me.tbbWebDoctor.Tag = "WebDoctor"
    Me.tbbWebDoctor.ToolTipText = "Show WebDoctor window"
    '
    'ToolBar1
    '
    Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
    Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbbTopmost, Me.tbbWebDoctor})
    Me.ToolBar1.ButtonSize = New System.Drawing.Size(20, 20)
    Me.ToolBar1.DropDownArrows = True
    Me.ToolBar1.ImageList = Me.iml16
    Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
    Me.ToolBar1.Name = "ToolBar1"
    Me.ToolBar1.ShowToolTips = True
    Me.ToolBar1.Size = New System.Drawing.Size(240, 28)
    Me.ToolBar1.TabIndex = 76
    '
    'mnuTopMost
    '
    Me.MenuExtender1.SetExtEnable(Me.mnuTopMost, True)
    Me.MenuExtender1.SetImageIndex(Me.mnuTopMost, 1)
    Me.mnuTopMost.Index = 0
    Me.mnuTopMost.OwnerDraw = True
    Me.mnuTopMost.Text = "TopMost window"
    '
    'mnuWebDoctor
    '
    Me.MenuExtender1.SetExtEnable(Me.mnuWebDoctor, True)
    Me.MenuExtender1.SetImageIndex(Me.mnuWebDoctor, 2)
    Me.mnuWebDoctor.Index = 1
    Me.mnuWebDoctor.OwnerDraw = True
    Me.mnuWebDoctor.Shortcut = System.Windows.Forms.Shortcut.CtrlShift1
    Me.mnuWebDoctor.Text = "WebDoctor window"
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
    'MenuExtender1
    '
    Me.MenuExtender1.Font = Nothing
    Me.MenuExtender1.ImageList = Me.iml16
    Me.MenuExtender1.SystemFont = True
    '
    'MenuItem4
    '
    Me.MenuItem4.Index = 1
    Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuTopMost, Me.mnuWebDoctor})
    Me.MenuItem4.Text = "View"
    '
    'MainMenu1
    '
    Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem4})
    '
    'rtValue
    '
    Me.rtValue.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.rtValue.Location = New System.Drawing.Point(0, 27)
    Me.rtValue.Name = "rtValue"
    Me.rtValue.ReadOnly = True
    Me.rtValue.Size = New System.Drawing.Size(240, 117)
    Me.rtValue.TabIndex = 77
    Me.rtValue.Text = ""
    '
    'cmdClose
    '
    Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdClose.Location = New System.Drawing.Point(168, 152)
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.Size = New System.Drawing.Size(64, 24)
    Me.cmdClose.TabIndex = 78
    Me.cmdClose.Text = "Close"
    '
    'frmEnviron
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
    Me.CancelButton = Me.cmdClose
    Me.ClientSize = New System.Drawing.Size(240, 184)
    Me.Controls.Add(Me.cmdClose)
    Me.Controls.Add(Me.rtValue)
    Me.Controls.Add(Me.ToolBar1)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Menu = Me.MainMenu1
    Me.Name = "frmEnviron"
    Me.Text = "Environnement variable"
    Me.ResumeLayout(False)

  End Sub

#End Region

  Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
  Friend WithEvents rtValue As System.Windows.Forms.RichTextBox
  Friend WithEvents cmdClose As System.Windows.Forms.Button

End Class
