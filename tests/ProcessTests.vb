Imports webdoctor

''' <summary>
''' frmProcess on this process with the windows it opens, and the proxy that frmOptions sets.
''' </summary>
Public Class ProcessTests

    ''' <summary>
    ''' Searches the form's whole control tree and takes the first control with that name. If no
    ''' control matches, indexing the empty result throws, so a renamed control fails the test at
    ''' this point. The Control is narrowed to T implicitly.
    ''' </summary>
    Private Shared Function find(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        Return frm.Controls.Find(name, True)(0)
    End Function

    ' Brings the list's tab to the front, selects the item and raises the list's DoubleClick as a
    ' user's double-click does (under Mono a list on a hidden tab has no selection).
    Private Shared Sub doubleClick(ByVal lv As ListView, ByVal item As ListViewItem)
        ' The list's Parent is its TabPage, and that page's Parent is the TabControl. The cast
        ' fails if the list is placed anywhere else.
        CType(lv.Parent.Parent, TabControl).SelectedTab = lv.Parent
        ' Lets the tab switch be processed before the item is selected.
        Application.DoEvents()
        item.Selected = True
        ' OnDoubleClick is protected on Control, so it is reached by reflection. It raises
        ' DoubleClick, whose handler then sees the item selected just above.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lv, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ProcessWindowOpensModuleAndVariable()
        ' Sets a variable in this process, so the environment list has an entry with a known name
        ' and value to open.
        Environment.SetEnvironmentVariable("WEBDOCTOR_PROCESS_TEST", "value of the test")
        Dim shells As New frmShells
        ' Makes a fresh frmShells the main window, so the test can look for frm in its Windows
        ' list.
        WindowsManager.mainWindow = shells
        Dim p As Process = Process.GetCurrentProcess()
        Dim main As ProcessModule = p.MainModule
        Dim frm As New frmProcess
        frm.show(p)
        Try
            ' The property grid must hold the very Process object that was passed in, not a copy.
            Assert.Same(p, find(Of PropertyGrid)(frm, "PropertyGrid1").SelectedObject)
            ' Showing the window registers it in the main window's list, with the form itself as
            ' the item's Tag.
            Assert.Contains(find(Of ListView)(shells, "lvWindows").Items.Cast(Of ListViewItem)(), Function(i) i.Tag Is frm)

            Dim modules As ListView = find(Of ListView)(frm, "lvModules")
            doubleClick(modules, modules.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = main.ModuleName))
            ' Takes the last frmFile in OpenForms as the one the double-click just opened.
            Dim file As frmFile = Application.OpenForms.OfType(Of frmFile)().Last()
            ' The title begins with the module's full path followed by a space.
            Assert.StartsWith(main.FileName & " ", file.Text)
            file.Close()

            Dim vars As ListView = find(Of ListView)(frm, "lvEnvironment")
            doubleClick(vars, vars.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "WEBDOCTOR_PROCESS_TEST"))
            Dim env As frmEnviron = Application.OpenForms.OfType(Of frmEnviron)().Last()
            Assert.Equal("WEBDOCTOR_PROCESS_TEST", env.Text)
            Assert.Equal("value of the test", find(Of RichTextBox)(env, "rtValue").Text)
            env.Close()
        Finally
            ' Closing in Finally keeps a failed assertion from leaving the window open. The check
            ' after the Try then needs the close to have removed the form from the Windows list.
            frm.Close()
        End Try
        Assert.DoesNotContain(find(Of ListView)(shells, "lvWindows").Items.Cast(Of ListViewItem)(), Function(i) i.Tag Is frm)
    End Sub

    <Fact>
    Public Sub OptionsSetTheProxyAndNoProxyClearsIt()
        Dim frm As New frmOptions
        frm.Show()
        Try
            find(Of RadioButton)(frm, "rbProxy").Checked = True
            find(Of TextBox)(frm, "txtProxyAddress").Text = "127.0.0.1"
            find(Of NumericUpDown)(frm, "upProxyPort").Value = 3128
            find(Of Button)(frm, "cmdOK").PerformClick()
            Assert.Equal(New Uri("http://127.0.0.1:3128/"), proxyManager.proxy.Address)
        Finally
            frm.Close()
        End Try

        ' Opened again, the dialog shows the proxy in use.
        frm = New frmOptions
        frm.Show()
        Try
            Assert.True(find(Of RadioButton)(frm, "rbProxy").Checked)
            Assert.Equal("127.0.0.1", find(Of TextBox)(frm, "txtProxyAddress").Text)
            Assert.Equal(3128D, find(Of NumericUpDown)(frm, "upProxyPort").Value)
            find(Of RadioButton)(frm, "rbNoProxy").Checked = True
            find(Of Button)(frm, "cmdOK").PerformClick()
            Assert.Null(proxyManager.proxy)
        Finally
            frm.Close()
        End Try
    End Sub

End Class
