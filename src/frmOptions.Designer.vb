Partial Class frmOptions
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
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpProxy As System.Windows.Forms.TabPage
    Friend WithEvents rbNoProxy As System.Windows.Forms.RadioButton
    Friend WithEvents rbProxy As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProxyAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents upProxyPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpProxy = New System.Windows.Forms.TabPage()
        Me.rbNoProxy = New System.Windows.Forms.RadioButton()
        Me.rbProxy = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtProxyAddress = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.upProxyPort = New System.Windows.Forms.NumericUpDown()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tpProxy.SuspendLayout()
        CType(Me.upProxyPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpProxy)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(284, 152)
        Me.TabControl1.TabIndex = 0
        '
        'tpProxy
        '
        Me.tpProxy.Controls.Add(Me.rbNoProxy)
        Me.tpProxy.Controls.Add(Me.rbProxy)
        Me.tpProxy.Controls.Add(Me.Label1)
        Me.tpProxy.Controls.Add(Me.txtProxyAddress)
        Me.tpProxy.Controls.Add(Me.Label2)
        Me.tpProxy.Controls.Add(Me.upProxyPort)
        Me.tpProxy.Location = New System.Drawing.Point(4, 22)
        Me.tpProxy.Name = "tpProxy"
        Me.tpProxy.Size = New System.Drawing.Size(276, 126)
        Me.tpProxy.TabIndex = 0
        Me.tpProxy.Text = "Proxy"
        '
        'rbNoProxy
        '
        Me.rbNoProxy.Checked = True
        Me.rbNoProxy.Location = New System.Drawing.Point(12, 8)
        Me.rbNoProxy.Name = "rbNoProxy"
        Me.rbNoProxy.Size = New System.Drawing.Size(176, 24)
        Me.rbNoProxy.TabIndex = 0
        Me.rbNoProxy.TabStop = True
        Me.rbNoProxy.Text = "No proxy"
        '
        'rbProxy
        '
        Me.rbProxy.Location = New System.Drawing.Point(12, 36)
        Me.rbProxy.Name = "rbProxy"
        Me.rbProxy.Size = New System.Drawing.Size(176, 24)
        Me.rbProxy.TabIndex = 1
        Me.rbProxy.Text = "Use this proxy"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Address"
        '
        'txtProxyAddress
        '
        Me.txtProxyAddress.Location = New System.Drawing.Point(88, 66)
        Me.txtProxyAddress.Name = "txtProxyAddress"
        Me.txtProxyAddress.Size = New System.Drawing.Size(176, 21)
        Me.txtProxyAddress.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(28, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Port"
        '
        'upProxyPort
        '
        Me.upProxyPort.Location = New System.Drawing.Point(88, 94)
        Me.upProxyPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.upProxyPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.upProxyPort.Name = "upProxyPort"
        Me.upProxyPort.Size = New System.Drawing.Size(80, 21)
        Me.upProxyPort.TabIndex = 5
        Me.upProxyPort.Value = New Decimal(New Integer() {8080, 0, 0, 0})
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdCancel.Location = New System.Drawing.Point(228, 168)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(64, 24)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdOK.Location = New System.Drawing.Point(156, 168)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(64, 24)
        Me.cmdOK.TabIndex = 6
        Me.cmdOK.Text = "Ok"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(300, 202)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WebDoctor settings"
        Me.TabControl1.ResumeLayout(False)
        Me.tpProxy.ResumeLayout(False)
        Me.tpProxy.PerformLayout()
        CType(Me.upProxyPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
