Imports SHDocVw

Namespace Browsers

    ''' <summary>
    ''' Listens to one browser and keeps its row of the Browsers list (Name, URL, State, hWnd) up to
    ''' date. The browser's events may come on another thread than the main window's, so every
    ''' change of a list is posted to the main window's thread.
    ''' </summary>
    Public Class ShellListener

        Public WithEvents ie As InternetExplorer
        Private mItem As ListViewItem
        Private mWebSpy As Boolean

        ''' <summary>
        ''' Adds the browser's row, with this listener in Tag. Call on the main window's thread.
        ''' </summary>
        Public Sub New(ByVal ie As InternetExplorer)
            Me.ie = ie
            mItem = ShellsManager.lvShells.Items.Add("")
            mItem.SubItems.Add("")
            mItem.SubItems.Add("")
            mItem.SubItems.Add("")
            mItem.Tag = Me
            display()
        End Sub

        ''' <summary>
        ''' Closes the browser; its OnQuit removes the row.
        ''' </summary>
        Public Sub quit()
            ie.Quit()
        End Sub

        ''' <summary>
        ''' In webspy mode each navigation and each new window the browser asks for is written to
        ''' the Webspy tab.
        ''' </summary>
        Public Sub toggleWebSpyMode()
            mWebSpy = Not mWebSpy
        End Sub

        ''' <summary>
        ''' Rewrites the row from the browser; the webspy image marks a browser in webspy mode.
        ''' </summary>
        Public Sub display()
            If ShellsManager.lvShells.InvokeRequired Then
                ShellsManager.lvShells.BeginInvoke(New MethodInvoker(AddressOf display))
                Return
            End If

            ' A browser that has quit in the meantime throws; its row is going anyway.
            Try
                mItem.Text = ie.LocationName
                mItem.SubItems(1).Text = ie.LocationURL
                If ie.Busy Then
                    mItem.SubItems(2).Text = "busy"
                Else
                    mItem.SubItems(2).Text = "ready"
                End If
                mItem.SubItems(3).Text = CStr(ie.HWND)
                If mWebSpy Then
                    mItem.ImageIndex = frmShells.IconIndex.Webspy
                Else
                    mItem.ImageIndex = frmShells.IconIndex.Browser
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Removes the row and stops listening. Call on the main window's thread.
        ''' </summary>
        Friend Sub release()
            mItem.Tag = Nothing
            mItem.Remove()
            ie = Nothing
        End Sub

        ''' <summary>
        ''' Posts one row to the Webspy tab; the handle is read now, while the browser is there.
        ''' </summary>
        Private Sub spy(ByVal URL As String, ByVal Target As String, ByVal Redirection As String)
            ShellsManager.lvShells.BeginInvoke(New addRedirectionHandler(AddressOf WindowsManager.mainWindow.addRedirection), _
                                               Now, URL, Target, Redirection, ie.HWND)
        End Sub

        Private Delegate Sub addRedirectionHandler(ByVal timestamp As Date, ByVal URL As String, ByVal Target As String, ByVal Redirection As String, ByVal Hwnd As Integer)

        Private Sub ie_BeforeNavigate2(ByVal pDisp As Object, ByRef URL As Object, ByRef Flags As Object, ByRef TargetFrameName As Object, _
                                       ByRef PostData As Object, ByRef Headers As Object, ByRef Cancel As Boolean) Handles ie.BeforeNavigate2
            ' Concatenating with "" turns a missing frame name into "".
            If mWebSpy Then spy(CStr(URL), "" & TargetFrameName, "navigation")
            display()
        End Sub

        Private Sub ie_NavigateComplete2(ByVal pDisp As Object, ByRef URL As Object) Handles ie.NavigateComplete2
            display()
        End Sub

        Private Sub ie_DocumentComplete(ByVal pDisp As Object, ByRef URL As Object) Handles ie.DocumentComplete
            display()
        End Sub

        ''' <summary>
        ''' With popups stopped the new window is the hidden popup browser, which is then asked to
        ''' load the address and catches it (ShellsManager.popupHandler_BeforeNavigate2).
        ''' </summary>
        Private Sub ie_NewWindow2(ByRef ppDisp As Object, ByRef Cancel As Boolean) Handles ie.NewWindow2
            If mWebSpy Then spy(ie.LocationURL, "", "new window")
            If ShellsManager.stopPopups Then
                ppDisp = ShellsManager.popupHandler.Application
            End If
        End Sub

        Private Sub ie_OnQuit() Handles ie.OnQuit
            ShellsManager.lvShells.BeginInvoke(New MethodInvoker(AddressOf release))
        End Sub

    End Class

End Namespace
