' Wraps user32 and WinForms calls that show, hide, raise, place, retitle and redraw-lock windows
' by integer handle, and opens the project, web-request and project-selector forms. Most helpers
' pair ShowWindow, which sets the show state, with SetWindowPos, which sets z-order or bounds;
' several of them discard any exception. The shared mainWindow field holds the main form for
' showMainWindow. Project forms are built on the calling thread and polled until loaded, while
' DoEvents keeps that thread's messages flowing.
Imports System.Windows.Forms

Public Class WindowsManager
    ''' <summary>
    ''' Shared across the whole program and may be Nothing; showMainWindow does nothing until it is
    ''' assigned.
    ''' </summary>
    Public Shared mainWindow As frmShells
    ''' <summary>
    ''' These Short values widen to Integer when passed as hWndInsertAfter, so -1 and -2 keep their
    ''' sign.
    ''' </summary>
    Public Const HWND_TOP As Short = 0
    Public Const HWND_BOTTOM As Short = 1
    Public Const HWND_TOPMOST As Short = -1
    Public Const HWND_NOTOPMOST As Short = -2
    Public Const SWP_NOSIZE As Short = &H1
    Public Const SWP_NOMOVE As Short = &H2
    Public Const SWP_NOZORDER As Short = &H4
    Public Const SWP_NOREDRAW As Short = &H8
    Public Const SWP_NOACTIVATE As Short = &H10
    Public Const SWP_FRAMECHANGED As Short = &H20
    Public Const SWP_SHOWWINDOW As Short = &H40
    Public Const SWP_HIDEWINDOW As Short = &H80
    Public Const SWP_NOCOPYBITS As Short = &H100
    Public Const SWP_NOOWNERZORDER As Short = &H200
    Public Const SWP_NOSENDCHANGING As Short = &H400
    Public Const SWP_DEFERERASE As Short = &H2000
    Public Const SWP_ASYNCWINDOWPOS As Short = &H4000

    Public Const SW_HIDE = 0
    Public Const SW_NORMAL = 1
    Public Const SW_MINIMIZED = 2
    Public Const SW_MAXIMIZED = 3
    Public Const SW_SHOWNOACTIVATE = 4
    Public Const SW_SHOW = 5
    Public Const SW_MINIMIZE = 6
    Public Const SW_SHOWMINNOACTIVE = 7
    Public Const SW_SHOWNA = 8
    Public Const SW_RESTORE = 9
    Public Const SW_SHOWDEFAULT = 10
    Public Const SW_FORCEMINIMIZE = 11

    Private Const WM_SETREDRAW As Integer = &HB
    Private Const WM_USER As Integer = &H400
    Private Const EM_GETEVENTMASK As Integer = (WM_USER + 59)
    Private Const EM_SETEVENTMASK As Integer = (WM_USER + 69)
    Public Const GWL_HWNDPARENT = -8

    ''' <summary>
    ''' Declared as a Sub, so the success result of SetWindowPos is discarded.
    ''' </summary>
    Private Declare Sub SetWindowPos Lib "user32" (ByVal hWnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer)
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hWnd As Integer, ByVal lpString As String, ByVal cch As Integer) As Integer
    Private Declare Function SetWindowText Lib "user32" Alias "SetWindowTextA" (ByVal hWnd As Integer, ByVal lpString As String) As Integer
    Private Declare Function ShowWindow Lib "user32" (ByVal hWnd As Integer, ByVal nCmdShow As Integer) As Boolean
    Private Declare Function SetActiveWindow Lib "user32" (ByVal hWnd As Integer) As Integer
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Integer) As Boolean
    Private Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hWnd As Integer, ByVal index As Integer, ByVal newLong As Integer) As Integer
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' WM_SETREDRAW with wParam 0 stops repainting until resumeDrawing sends 1, so every call needs
    ''' a matching resume or the window stays frozen.
    ''' </summary>
    Public Shared Sub stopDrawing(ByVal hWnd As Integer)
        SendMessage(hWnd, WM_SETREDRAW, 0, IntPtr.Zero)
    End Sub
    Public Shared Sub resumeDrawing(ByVal hWnd As Integer)
        SendMessage(hWnd, WM_SETREDRAW, 1, IntPtr.Zero)

    End Sub
    ''' <summary>
    ''' Setting GWL_HWNDPARENT makes the second window the owner, so the first window stays above it
    ''' in z-order.
    ''' </summary>
    Public Shared Sub setToolWindow(ByVal hWnd As Integer, ByVal hWndParentWindow As Integer)
        SetWindowLong(hWnd, GWL_HWNDPARENT, hWndParentWindow)

    End Sub
    Public Shared Sub setWindowCaption(ByVal hwnd As Integer, ByVal caption As String)
        SetWindowText(hwnd, caption)
    End Sub

    ''' <summary>
    ''' Scans every running process and returns the first whose main window handle equals hWnd.
    ''' Returns Nothing when no match is found, including when hWnd is a secondary window of a
    ''' process.
    ''' </summary>
    Public Shared Function getWindowProcess(ByVal hWnd As Integer) As System.Diagnostics.Process
        Dim p As System.Diagnostics.Process
        Dim ps() As System.Diagnostics.Process
        Dim l As Integer

        ps = System.Diagnostics.Process.GetProcesses()

        For l = 0 To ps.Length - 1
            p = ps(l)
            If p.MainWindowHandle.ToInt32 = hWnd Then
                Return p
            End If

        Next

        Return Nothing

    End Function


    ''' <summary>
    ''' This one-argument Sub overloads the two-argument user32 ShowWindow, and the argument count
    ''' decides which one each call uses.
    ''' </summary>
    Public Shared Sub ShowWindow(ByVal hWnd As Integer)

        Try

            ShowWindow(hWnd, SW_RESTORE)
            ' Flags 1 + 2 = 3 mean no move and no resize, so the zero coordinates are ignored and
            ' only the z-order changes.
            SetWindowPos(hWnd, HWND_TOP, 0, 0, 0, 0, SWP_NOMOVE + SWP_NOSIZE)

        Catch ex As Exception

        End Try

    End Sub

    Public Shared Sub showWindowMaximized(ByVal hWnd As Integer)

        Try

            ShowWindow(hWnd, SW_MAXIMIZED)
            SetWindowPos(hWnd, HWND_TOP, 0, 0, 0, 0, SWP_NOMOVE + SWP_NOSIZE)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Unlike the other helpers, this reports a failure in a message box instead of ignoring it.
    ''' </summary>
    Public Shared Sub activateWindow(ByVal hWnd As Integer)
        Try

            ShowWindow(hWnd)
            SetForegroundWindow(hWnd)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Shared Sub hideWindow(ByVal hWnd As Integer)
        Try

            ' Hides the window, then sends it to the bottom of the z-order while keeping its
            ' position and size.
            ShowWindow(hWnd, SW_HIDE)
            SetWindowPos(hWnd, HWND_BOTTOM, 0, 0, 0, 0, SWP_NOMOVE + SWP_NOSIZE)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reorders the arguments into Win32's X, Y, cx, cy order. Flags of 0 mean the window is moved,
    ''' resized, raised and activated.
    ''' </summary>
    Public Shared Sub setWindowPosition(ByVal hWnd As Integer, ByVal top As Integer, ByVal left As Integer, ByVal height As Integer, ByVal width As Integer)
        SetWindowPos(hWnd, HWND_TOP, left, top, width, height, 0)
    End Sub

    Public Shared Sub showMainWindow()
        If Not (mainWindow Is Nothing) Then
            mainWindow.Visible = True
            mainWindow.WindowState = FormWindowState.Normal
            mainWindow.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Places the two windows side by side across the primary screen's working area, each taking
    ''' the full height.
    ''' </summary>
    Public Shared Sub arrangeWindowsVertically(ByVal hWnd1 As Integer, ByVal hWnd2 As Integer, ByVal ratio1 As Double)

        Dim topScrn As Integer
        Dim leftScrn As Integer
        Dim heightScrn As Integer
        Dim widthScrn1 As Integer
        Dim widthScrn2 As Integer

        Dim top2 As Integer
        Dim left2 As Integer
        Dim height2 As Integer
        Dim width2 As Integer

        Try

            topScrn = Screen.PrimaryScreen.WorkingArea.Top
            leftScrn = Screen.PrimaryScreen.WorkingArea.Left
            heightScrn = Screen.PrimaryScreen.WorkingArea.Height
            ' The Double product is rounded when assigned to an Integer. For example, a width of
            ' 1920 with ratio1 0.3 gives 576.
            widthScrn1 = Screen.PrimaryScreen.WorkingArea.Width * ratio1


            ShowWindow(hWnd1)
            SetWindowPos(hWnd1, HWND_TOP, leftScrn, topScrn, widthScrn1, heightScrn, 0)

            top2 = topScrn
            ' The second window starts where the first one ends. Continuing the example, it starts
            ' at left+576 and is 1920-576 = 1344 wide.
            left2 = leftScrn + widthScrn1
            height2 = heightScrn
            width2 = Screen.PrimaryScreen.WorkingArea.Width - widthScrn1

            ShowWindow(hWnd2)
            SetWindowPos(hWnd2, HWND_TOP, left2, top2, width2, height2, 0)

        Catch ex As Exception

        End Try

    End Sub

    Public Shared Function openProject(ByVal filename As String) As frmProject
        Return New ProjectStarter(filename).start()
    End Function

    Public Shared Function newProject() As frmProject
        ' Passing Nothing gives the new form no filename.
        Return New ProjectStarter(Nothing).start()


    End Function

    Public Shared Sub newRequest(ByVal URL As String)
        Call New RequestFormStarter(URL).start()
    End Sub

    Class ProjectStarter
        Dim mFilename As String
        Dim mForm As frmProject

        Sub New(ByVal filename As String)
            mFilename = filename
        End Sub

        ''' <summary>
        ''' Returns only after mForm exists and its loading flag is False. If loading never clears,
        ''' this loop never returns.
        ''' </summary>
        Function start() As Form
            Dim sleeping As Boolean

            ' The form is made on the thread that asks for it, the main window's, and runs in that
            ' thread's message loop: under Mono a second thread with a message loop freezes X11.
            runForm()

            sleeping = True

            'wait until form loaded

            While sleeping
                sleeping = False
                If mForm Is Nothing Then
                    sleeping = True
                ElseIf mForm.loading Then
                    sleeping = True
                End If
                ' Pumping messages here lets the form run its load work on this thread while the
                ' caller waits. The 10 ms sleep keeps the poll from spinning at full CPU.
                Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While

            Return mForm
        End Function

        Private Sub runForm()
            mForm = New frmProject

            ' The filename is set before Show so that it is present when the form loads.
            mForm.filename = mFilename

            mForm.Show()

        End Sub

    End Class

    Class RequestFormStarter
        Dim mURL As String

        Sub New(ByVal URL As String)
            mURL = URL
        End Sub

        Sub start()
            ' Unlike ProjectStarter, this does not wait for the form to finish loading.
            runForm()
        End Sub

        Private Sub runForm()
            Dim f As New frmWebRequest
            ' The URL is copied into the form's text box before the form is shown.
            f.txtURL.Text = mURL
            f.Show()
        End Sub

    End Class

    Public Shared Function selectProject(ByVal title As String) As frmProject
        Dim fps As New frmProjectSelector
        ' The function's result is the value returned by the selector's showDialog(title). The
        ' selector is closed once that call returns.
        selectProject = fps.showDialog(title)
        fps.Close()

    End Function

End Class
