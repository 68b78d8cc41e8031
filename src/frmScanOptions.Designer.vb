Partial Class frmScanOptions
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbNewUrlsOnly As System.Windows.Forms.RadioButton
    Friend WithEvents rbScanAllUrls As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents upDepthMaxLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDepthFilter As System.Windows.Forms.CheckBox
    Friend WithEvents chkDomain As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubDocuments As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmScanOptions))
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbScanAllUrls = New System.Windows.Forms.RadioButton()
        Me.rbNewUrlsOnly = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkSubDocuments = New System.Windows.Forms.CheckBox()
        Me.upDepthMaxLevel = New System.Windows.Forms.NumericUpDown()
        Me.chkDepthFilter = New System.Windows.Forms.CheckBox()
        Me.chkDomain = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.upDepthMaxLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(8, 36)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(284, 21)
        Me.txtURL.TabIndex = 115
        Me.txtURL.Text = "http://"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Image = CType(resources.GetObject("Label3.Image"), System.Drawing.Image)
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(8, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 17)
        Me.Label3.TabIndex = 116
        Me.Label3.Text = "Start URL"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType(0, System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdCancel.Location = New System.Drawing.Point(224, 320)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
        Me.cmdCancel.TabIndex = 125
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType(0, System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.cmdOK.Location = New System.Drawing.Point(152, 320)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(64, 24)
        Me.cmdOK.TabIndex = 124
        Me.cmdOK.Text = "Ok"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbScanAllUrls)
        Me.GroupBox1.Controls.Add(Me.rbNewUrlsOnly)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(7, 213)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(285, 96)
        Me.GroupBox1.TabIndex = 130
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scan mode"
        '
        'rbScanAllUrls
        '
        Me.rbScanAllUrls.Checked = True
        Me.rbScanAllUrls.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rbScanAllUrls.Location = New System.Drawing.Point(16, 24)
        Me.rbScanAllUrls.Name = "rbScanAllUrls"
        Me.rbScanAllUrls.Size = New System.Drawing.Size(176, 24)
        Me.rbScanAllUrls.TabIndex = 131
        Me.rbScanAllUrls.TabStop = True
        Me.rbScanAllUrls.Text = "Scan all found urls"
        '
        'rbNewUrlsOnly
        '
        Me.rbNewUrlsOnly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.rbNewUrlsOnly.Location = New System.Drawing.Point(16, 56)
        Me.rbNewUrlsOnly.Name = "rbNewUrlsOnly"
        Me.rbNewUrlsOnly.Size = New System.Drawing.Size(176, 24)
        Me.rbNewUrlsOnly.TabIndex = 130
        Me.rbNewUrlsOnly.Text = "Scan new urls only"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkSubDocuments)
        Me.GroupBox2.Controls.Add(Me.upDepthMaxLevel)
        Me.GroupBox2.Controls.Add(Me.chkDepthFilter)
        Me.GroupBox2.Controls.Add(Me.chkDomain)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 77)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(285, 123)
        Me.GroupBox2.TabIndex = 131
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filters"
        '
        'chkSubDocuments
        '
        Me.chkSubDocuments.Checked = True
        Me.chkSubDocuments.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSubDocuments.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkSubDocuments.Location = New System.Drawing.Point(18, 87)
        Me.chkSubDocuments.Name = "chkSubDocuments"
        Me.chkSubDocuments.Size = New System.Drawing.Size(222, 24)
        Me.chkSubDocuments.TabIndex = 132
        Me.chkSubDocuments.Text = "Sub documents and directories only"
        '
        'upDepthMaxLevel
        '
        Me.upDepthMaxLevel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.upDepthMaxLevel.Location = New System.Drawing.Point(200, 56)
        Me.upDepthMaxLevel.Name = "upDepthMaxLevel"
        Me.upDepthMaxLevel.Size = New System.Drawing.Size(56, 21)
        Me.upDepthMaxLevel.TabIndex = 131
        Me.upDepthMaxLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.upDepthMaxLevel.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'chkDepthFilter
        '
        Me.chkDepthFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkDepthFilter.Location = New System.Drawing.Point(18, 55)
        Me.chkDepthFilter.Name = "chkDepthFilter"
        Me.chkDepthFilter.Size = New System.Drawing.Size(168, 24)
        Me.chkDepthFilter.TabIndex = 130
        Me.chkDepthFilter.Text = "Depth filter"
        '
        'chkDomain
        '
        Me.chkDomain.Checked = True
        Me.chkDomain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDomain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.chkDomain.Location = New System.Drawing.Point(18, 23)
        Me.chkDomain.Name = "chkDomain"
        Me.chkDomain.Size = New System.Drawing.Size(160, 24)
        Me.chkDomain.TabIndex = 129
        Me.chkDomain.Text = "Domain filter"
        '
        'frmScanOptions
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(298, 359)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(177, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScanOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scan options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.upDepthMaxLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
