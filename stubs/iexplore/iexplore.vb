' Stand-in for Internet Explorer's program, iexplore.exe, as Process.Start("iexplore.exe", url)
' reaches it (through the script stubs/path/iexplore.exe on the PATH): opens a visible stand-in
' browser on the address given and runs its window's message loop until that browser quits.
Module iexplore

    Private WithEvents ie As SHDocVw.InternetExplorerClass

    Sub Main(ByVal args As String())
        ie = New SHDocVw.InternetExplorerClass
        ie.Visible = True
        ' A start without an address opens an empty page.
        If args.Length = 0 Then
            ie.Navigate2("about:blank")
        Else
            ie.Navigate2(String.Join(" ", args))
        End If
        Application.Run()
    End Sub

    ''' <summary>
    ''' OnQuit comes on a worker thread; there Mono's ExitThread posts the quit to the main thread's loop.
    ''' </summary>
    Private Sub ie_OnQuit() Handles ie.OnQuit
        Application.ExitThread()
    End Sub

End Module
