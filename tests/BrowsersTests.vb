Imports webdoctor
Imports webdoctor.Browsers

''' <summary>
''' The Browsers, Popups and Webspy tabs of the main window, on pages served on 127.0.0.1.
''' </summary>
Public Class BrowsersTests
    Implements IDisposable

    Private mServer As TestServer
    Private mBase As String
    Private mMain As frmShells

    Public Sub New()
        mServer = New TestServer(Function(path, request) TestServer.Page("<html><head><title>" & path & "</title></head><body><a href=""/pop"" target=""_blank"">pop</a></body></html>"))
        mBase = mServer.BaseUrl
        mMain = New frmShells
        WindowsManager.mainWindow = mMain
        mMain.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each lvItem As ListViewItem In rows("lvShells")
            Try
                CType(lvItem.Tag, ShellListener).quit()
            Catch ex As Exception
            End Try
        Next
        TestServer.WaitFor(Function() False, 1)
        ShellsManager.stopPopups = False
        mMain.Dispose()
        mServer.Dispose()
    End Sub

    ''' <summary>
    ''' Searches the whole control tree of the main window by control name and takes the first
    ''' match; if no control has that name, Find returns an empty array and the index throws.
    ''' </summary>
    Private Function list(ByVal name As String) As ListView
        Return mMain.Controls.Find(name, True)(0)
    End Function

    ''' <summary>
    ''' Copies the rows into an array, so a test can enumerate them while the program adds or
    ''' removes rows in the list.
    ''' </summary>
    Private Function rows(ByVal name As String) As ListViewItem()
        Return list(name).Items.Cast(Of ListViewItem).ToArray()
    End Function

    ''' <summary>
    ''' Depth-first search of the menu tree for an exact text match. Submenus are searched before
    ''' the next sibling, and the result is Nothing if no item has that text.
    ''' </summary>
    Private Function menu(ByVal m As Menu, ByVal text As String) As MenuItem
        For Each item As MenuItem In m.MenuItems
            If item.Text = text Then Return item
            Dim found As MenuItem = menu(item, text)
            If Not found Is Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>A new browser of the program, listed and loaded on the address.</summary>
    Private Function openShell(ByVal url As String) As ShellListener
        ' Waits until a row of lvShells shows the address in its second column, then returns that
        ' row's Tag as the browser's listener.
        ShellsManager.newShell(url)
        Assert.True(TestServer.WaitFor(Function() rows("lvShells").Any(Function(r) r.SubItems(1).Text = url)))
        Return rows("lvShells").First(Function(r) r.SubItems(1).Text = url).Tag
    End Function

    <Fact>
    Public Sub RefreshListsANewBrowserAndDropsItAfterQuit()
        Dim url As String = mBase & "one"
        ' The browser is created outside the program, so only ShellsManager.refresh can bring it
        ' into lvShells.
        Dim ie As New SHDocVw.InternetExplorerClass
        ie.Navigate2(url)
        TestServer.WaitFor(Function() ie.LocationURL = url AndAlso Not ie.Busy)

        ShellsManager.refresh()
        Dim row As ListViewItem = rows("lvShells").Single(Function(r) CType(r.Tag, ShellListener).ie Is ie)
        Assert.Equal(url, row.SubItems(1).Text)
        ' A listed browser keeps its row and listener.
        ShellsManager.refresh()
        ' Assert.Same shows that a second refresh reuses the existing row object instead of
        ' rebuilding the list.
        Assert.Same(row, rows("lvShells").Single(Function(r) CType(r.Tag, ShellListener).ie Is ie))

        CType(row.Tag, ShellListener).quit()
        ' Quitting through the listener removes its row without a refresh, because a removed
        ' ListViewItem has no ListView. The refresh that follows must not list the browser again.
        Assert.True(TestServer.WaitFor(Function() row.ListView Is Nothing))
        ShellsManager.refresh()
        Assert.DoesNotContain(rows("lvShells"), Function(r) CType(r.Tag, ShellListener).ie Is ie)
    End Sub

    <Fact>
    Public Sub StoppedPopupIsListedAndOpenedOnDemand()
        Dim listener As ShellListener = openShell(mBase & "page")
        Dim browsers As Integer = New SHDocVw.ShellWindowsClass().Count
        menu(mMain.Menu, "Stop popups").PerformClick()
        Assert.True(ShellsManager.stopPopups)

        ' A _blank navigation asks for a new window. With stopPopups on, it must land in lvPopups
        ' as a stopped popup and not open a browser.
        listener.ie.Navigate2(mBase & "pop", Nothing, "_blank")
        Assert.True(TestServer.WaitFor(Function() rows("lvPopups").Length > 0))
        ' Waits with a condition that never holds, so a second popup row would have time to appear
        ' before Single requires exactly one.
        TestServer.WaitFor(Function() False, 1)
        Dim row As ListViewItem = rows("lvPopups").Single()
        Dim pop As Popup = row.Tag
        Assert.Equal(mBase & "pop", row.SubItems(1).Text)
        Assert.Equal(Popup.eStates.stopped, pop.state)
        Assert.Equal(browsers, New SHDocVw.ShellWindowsClass().Count)

        pop.open()
        Assert.True(TestServer.WaitFor(Function() rows("lvShells").Any(Function(r) r.SubItems(1).Text = mBase & "pop")))
        ' Refresh updates the third column of the popup row, which then reads "opened" after
        ' open() has shown /pop in a listed browser.
        menu(mMain.Menu, "Refresh").PerformClick()
        Assert.Equal("opened", row.SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub WebspyWritesANavigationWithItsTarget()
        Dim listener As ShellListener = openShell(mBase & "spied")
        ' display is called after toggling so the row's icon is redrawn; ImageIndex must then
        ' equal the Webspy icon.
        listener.toggleWebSpyMode()
        listener.display()
        Assert.Equal(CInt(frmShells.IconIndex.Webspy), rows("lvShells").Single(Function(r) r.Tag Is listener).ImageIndex)

        listener.ie.Navigate2(mBase & "next", Nothing, "_self")
        Assert.True(TestServer.WaitFor(Function() rows("lvRedirections").Any(Function(r) r.SubItems(1).Text = mBase & "next")))
        Assert.Equal("_self", rows("lvRedirections").First(Function(r) r.SubItems(1).Text = mBase & "next").SubItems(2).Text)
    End Sub

End Class
