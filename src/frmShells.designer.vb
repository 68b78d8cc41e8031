Partial Class frmShells
    Inherits System.Windows.Forms.Form
    Implements webdoctor.mMain.SingleInstance.ISingleInstanceForm

    Friend WithEvents mnuCloseSelectedPopups As System.Windows.Forms.MenuItem
    Friend WithEvents ctxPopups As System.Windows.Forms.ContextMenu
    Friend WithEvents ctxCloseAllWindows As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSelectAllPopups As System.Windows.Forms.MenuItem
    Friend WithEvents ctxCloseSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents ctxRefreshPopups As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents ctxShowSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents ctxWindowsRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents ctxSelectAllWindows As System.Windows.Forms.MenuItem
    Friend WithEvents ctxWindows As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuCloseSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents ctxViewPopupsPropeties As System.Windows.Forms.MenuItem
    Friend WithEvents ctxCloseSelectedPopups As System.Windows.Forms.MenuItem
    Friend WithEvents ctxCloseAllPopups As System.Windows.Forms.MenuItem
    Friend WithEvents ctxArrangeSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents tbbBrowser As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuArrangeSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ctxArrangeSelectedBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuEditPopups As System.Windows.Forms.MenuItem
    Friend WithEvents tbbSettings As System.Windows.Forms.ToolBarButton
    Friend WithEvents ctxEditLocation As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctxEditHTML As System.Windows.Forms.MenuItem
    Friend WithEvents MenuExtender1 As MenuExtender.MenuExtender
    Friend WithEvents mnuEditProcess As System.Windows.Forms.MenuItem
    Friend WithEvents iml16 As System.Windows.Forms.ImageList
    Friend WithEvents mnuEditBrowser As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents ctxEditProcess As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents tbbTopmost As System.Windows.Forms.ToolBarButton
    Friend WithEvents ctxEditDocument As System.Windows.Forms.MenuItem
    Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents ctxEditBrowser As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents mnuShowSelectedBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCloseSelectedBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTopMost As System.Windows.Forms.MenuItem
    Friend WithEvents ctxCloseAllBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents ctxCloseSelectedBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents ctxShowSelectedBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuShowInTaskBar As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMinimizeSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCloseAllWindows As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCloseAllBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditLocation As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotifyCloseAllWindows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotifyCloseAllBrowsers As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMinimizeAllWindows As System.Windows.Forms.MenuItem
    Friend WithEvents ctxMinimizeSelectedWindows As System.Windows.Forms.MenuItem
    Friend WithEvents tbbProcess As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuNotifyExit As System.Windows.Forms.MenuItem
    Friend WithEvents ctxMinimizeAllWindows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotifyStopPopups As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditDocument As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNotifyShowWebdoctor As System.Windows.Forms.MenuItem
    Friend WithEvents ctxNotify As System.Windows.Forms.ContextMenu
    Friend WithEvents ctxBrowsers As System.Windows.Forms.ContextMenu
    Friend WithEvents tbbNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuEditSettings As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents ctxEditHTTPRequest As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditHTTPRequest As System.Windows.Forms.MenuItem
    Friend WithEvents tbbHTTPRequest As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDocument As System.Windows.Forms.ToolBarButton
    Friend WithEvents lvPopups As System.Windows.Forms.ListView
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents lvShells As System.Windows.Forms.ListView
    Friend WithEvents ctxSelectAll As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctxRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents tbbPopups As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPopups As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents mnuNewWebSlide As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCurrentProcess As System.Windows.Forms.MenuItem
    Friend WithEvents wbPopupHandler As AxSHDocVw.AxWebBrowser
    Friend WithEvents tbbHTMLWindow As System.Windows.Forms.ToolBarButton
    Friend WithEvents ctxEditHTMLWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditHTMLWindow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents lvRedirections As System.Windows.Forms.ListView
    Friend WithEvents tbbNewProject As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuToggleWebspy As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents ctxToggleWebspy As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDonate As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenProject As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvWindows As System.Windows.Forms.ListView
    Public Event windowRemoved As windowRemovedEventHandler
    Public Event windowAdded As windowAddedEventHandler

    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Private Event WndProc2 As mMain.SingleInstance.ISingleInstanceForm._WndProc Implements mMain.SingleInstance.ISingleInstanceForm.WndProc

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If (m.Msg = WM_QUERYENDSESSION) Then
            isSessionEnding = True
        End If
        Dim handled As Boolean = False
        ' raise the event and let the handler set handled to true'
        ' if it can handle the msg'
        RaiseEvent WndProc2(m, handled)
        If Not handled Then
            MyBase.WndProc(m)
        End If
    End Sub
    Public ReadOnly Property Handle() As IntPtr Implements mMain.SingleInstance.ISingleInstanceForm.Handle
        Get
            Return MyBase.Handle
        End Get
    End Property
    Public Sub HandleCommand(ByVal strCmd As String) Implements mMain.SingleInstance.ISingleInstanceForm.HandleCommand
        Dim arrCmd() As String
        Try
            arrCmd = CType(SerialHelper.DeserializeFromBase64String(strCmd), String())

            Call HandleCommand(arrCmd)
        Catch xcp As Exception
            MsgBox(xcp.ToString())
        Finally
            arrCmd = Nothing
        End Try
    End Sub
    Public Sub HandleCommand(ByVal args As String()) Implements mMain.SingleInstance.ISingleInstanceForm.HandleCommand
        Me.Show()
        Application.DoEvents()
        Call WindowsManager.showMainWindow()
        For Each s As String In args
            If s.ToUpper().Trim().EndsWith(".WDP") Then
                Call WindowsManager.openProject(s)
            Else
                Call Browsers.ShellsManager.newShell(s)
            End If
        Next
    End Sub
    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            Me.NotifyIcon1.Visible = False
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private Const WM_QUERYENDSESSION As Integer = &H11
    Private isSessionEnding As Boolean = False

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mnuCloseAllPopups As System.Windows.Forms.MenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents mnuEditHTML As System.Windows.Forms.MenuItem
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewHTTPRequest As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbbWebspy As System.Windows.Forms.ToolBarButton
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbLocation As System.Windows.Forms.ToolBarButton
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents tbbArrangeWindows As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbHTML As System.Windows.Forms.ToolBarButton
End Class
