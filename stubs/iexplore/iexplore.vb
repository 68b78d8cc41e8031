' Stand-in for Internet Explorer's program, iexplore.exe, as Process.Start("iexplore.exe", url)
' reaches it (through the script stubs/path/iexplore.exe on the PATH): opens a visible stand-in
' browser on the address given and runs until that browser quits.
Module iexplore

    Private WithEvents ie As SHDocVw.InternetExplorerClass
    Private quitted As New System.Threading.ManualResetEvent(False)

    Sub Main(ByVal args As String())
        ie = New SHDocVw.InternetExplorerClass
        ie.Visible = True
        ' A start without an address opens an empty page.
        If args.Length = 0 Then
            ie.Navigate2("about:blank")
        Else
            ie.Navigate2(String.Join(" ", args))
        End If
        quitted.WaitOne()
    End Sub

    Private Sub ie_OnQuit() Handles ie.OnQuit
        quitted.Set()
    End Sub

End Module
