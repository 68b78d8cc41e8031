Imports webdoctor

Public Class StartTests

    <Fact>
    Public Sub HandedOverCommandLineOpensBrowserAndProject()
        Using server As New TestServer(Function(path, req) TestServer.Page("<html><head><title>Start</title></head><body>x</body></html>"))
            ' The file name under the temp folder is fixed. The project saved there has no slides.
            Dim wdp As String = IO.Path.Combine(IO.Path.GetTempPath(), "start-test.wdp")
            Dim p As New project.Project
            p.Slides = New project.Slide() {}
            Assert.True(p.save(wdp))
            Dim main As New frmShells
            main.Show()
            Try
                ' As a second start hands it over: serialized, then read back by the running window.
                main.HandleCommand(SerialHelper.SerializeToBase64String(New String() {server.BaseUrl, wdp}))
                ' A browser counts as opened once a row's second column shows the URL.
                Assert.True(TestServer.WaitFor(Function() main.lvShells.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(1).Text = server.BaseUrl)))
                Assert.True(TestServer.WaitFor(Function() main.lvWindows.Items.Cast(Of ListViewItem).Any(Function(i) TypeOf i.Tag Is frmProject)))
            Finally
                For Each i As ListViewItem In main.lvShells.Items
                    CType(i.Tag, Browsers.ShellListener).quit()
                Next
                ' The items are copied into an ArrayList first, because closing a window removes
                ' its row from lvWindows.
                For Each i As ListViewItem In New ArrayList(main.lvWindows.Items)
                    CType(i.Tag, Form).Close()
                Next
                main.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub WindowsTabListsLoadedFormUntilClosed()
        Dim main As New frmShells
        main.Show()
        Dim frm As New frmEnviron
        ' Shows the environment window with a variable name and value. DoEvents lets it register
        ' in the list.
        frm.show("WEBDOCTOR_TEST", "1")
        Application.DoEvents()
        ' Exactly one row must have this form as its Tag.
        Assert.Equal(1, main.lvWindows.Items.Cast(Of ListViewItem).Count(Function(i) i.Tag Is frm))
        ' The tray shows the icon only when it has one; its menu closes the listed windows.
        Assert.NotNull(main.NotifyIcon1.Icon)
        main.mnuNotifyCloseAllWindows.PerformClick()
        ' After the menu closes the windows and the messages are processed, the list is empty.
        Application.DoEvents()
        Assert.Equal(0, main.lvWindows.Items.Count)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub ProjectFilesAreRegisteredWithTheirDefaultAction()
        ' As the start registers the .wdp type; the Run verb is then made its default action.
        Tools.FileAssociation.RegisterWebDoctorFiles()
        Tools.FileAssociation.SetDefaultAction("WDPFile", "Run")
        ' The .wdp extension's default value names the WDPFile type.
        Assert.Equal("WDPFile", Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(".wdp").GetValue(""))
        Dim shell As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("WDPFile\Shell")
        ' The Shell key's default value makes Run the default action.
        Assert.Equal("Run", shell.GetValue(""))
        ' The command quotes the executable path and the %1 placeholder that stands for the opened
        ' file.
        Assert.Equal("""" & Application.ExecutablePath & """ ""%1""", shell.OpenSubKey("Run\Command").GetValue(""))
    End Sub

End Class
