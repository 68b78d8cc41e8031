Imports SHDocVw

Namespace Browsers

    ''' <summary>
    ''' Keeps the Browsers list in step with the browsers that SHDocVw.ShellWindows holds, opens
    ''' new browsers, and catches stopped popups in the hidden popup browser. The main window sets
    ''' lvShells and popupHandler when it loads.
    ''' </summary>
    Public Class ShellsManager

        Public Shared lvShells As ListView
        Public Shared WithEvents popupHandler As AxSHDocVw.AxWebBrowser
        Public Shared stopPopups As Boolean

        ''' <summary>
        ''' Lists every browser of ShellWindows, one row each with a ShellListener in Tag. A browser
        ''' already listed keeps its row and listener; rows of browsers that are gone leave the
        ''' list.
        ''' </summary>
        Public Shared Sub refresh()
            If lvShells.InvokeRequired Then
                lvShells.Invoke(New MethodInvoker(AddressOf refresh))
                Return
            End If

            Dim shellWindows As New ShellWindowsClass
            Dim ie As InternetExplorer
            Dim listed As New ArrayList

            For Each ie In shellWindows
                ' A window that throws while being read is skipped, so the others are still listed.
                Try
                    Dim listener As ShellListener = findListener(ie)
                    If listener Is Nothing Then
                        listener = New ShellListener(ie)
                    Else
                        listener.display()
                    End If
                    listed.Add(listener)
                Catch ex As Exception
                End Try
            Next
            ie = Nothing
            shellWindows = Nothing

            ' The rows are copied first, because removing a row changes the list being walked.
            Dim lvItems(lvShells.Items.Count - 1) As ListViewItem
            lvShells.Items.CopyTo(lvItems, 0)
            For Each lvItem As ListViewItem In lvItems
                If Not listed.Contains(lvItem.Tag) Then
                    CType(lvItem.Tag, ShellListener).release()
                End If
            Next
        End Sub

        ''' <summary>
        ''' The row whose listener holds this browser, matched by reference.
        ''' </summary>
        Private Shared Function findListener(ByVal ie As InternetExplorer) As ShellListener
            For Each lvItem As ListViewItem In lvShells.Items
                Dim listener As ShellListener = lvItem.Tag
                If listener.ie Is ie Then Return listener
            Next
            Return Nothing
        End Function

        Public Shared Sub newShell()
            newShell(Nothing)
        End Sub

        ''' <summary>
        ''' Opens a new visible browser, on the address when one is given, and lists it. The browser
        ''' is made on the main window's thread whichever thread asks.
        ''' </summary>
        Public Shared Sub newShell(ByVal url As String)
            If lvShells.InvokeRequired Then
                lvShells.Invoke(New Action(Of String)(AddressOf newShell), url)
                Return
            End If

            Dim ie As InternetExplorer = New InternetExplorerClass
            Dim listener As New ShellListener(ie)
            ie.Visible = True
            If Not url Is Nothing Then ie.Navigate2(url)
        End Sub

        ''' <summary>
        ''' Every navigation of the hidden browser is a popup that a listed browser sent here (see
        ''' ShellListener's NewWindow2): it is cancelled, listed on the Popups tab and announced.
        ''' </summary>
        Private Shared Sub popupHandler_BeforeNavigate2(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) _
                          Handles popupHandler.BeforeNavigate2
            e.cancel = True

            Dim pop As New Popup(CStr(e.uRL))
            lvShells.BeginInvoke(New Action(Of Popup)(AddressOf WindowsManager.mainWindow.addPopup), pop)

            lvShells.BeginInvoke(New Action(Of Object)(AddressOf showPopupNotice), pop)
        End Sub

        Private Shared Sub showPopupNotice(ByVal pop As Object)
            Dim frm As New frmPopup
            frm.show(pop)
        End Sub

    End Class

End Namespace
