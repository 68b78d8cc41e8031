Imports webdoctor.project

Public Class ProjectTests

    <Fact>
    Public Sub SaveAndLoadKeepSlidesAndSettings()
        Dim p As New Project
        ' Flags 2, the target "frame1" and one header line, with no post data. Action is never
        ' set, so the Browse asserted after loading is the default.
        Dim s1 As New Slide("http://127.0.0.1/a", 2, "frame1", Nothing, "X-A: 1")
        ' Post data is given as ASCII bytes and compared after loading as the string in PostData.
        Dim s2 As New Slide("http://127.0.0.1/b", 0, Nothing, System.Text.Encoding.ASCII.GetBytes("q=1&r=2"), Nothing)
        s2.Action = Slide.SlideAction.Request
        ' Empty strings for target and headers, where s2 uses Nothing, so both forms go through
        ' save and load.
        Dim s3 As New Slide("http://127.0.0.1/c.txt", 0, "", Nothing, "")
        s3.Action = Slide.SlideAction.Download
        p.Slides = New Slide() {s1, s2, s3}
        p.Delay = 3
        p.Loop = True
        p.PlayMode = Project.BrowserMode.Maximized
        ' GetTempFileName creates an empty file, which save overwrites. Finally deletes it whether
        ' or not an assertion fails.
        Dim file As String = IO.Path.GetTempFileName()
        Try
            Assert.True(p.save(file))
            Dim l As Project = Project.load(file)
            Assert.Equal(3, l.Slides.Length)
            Assert.Equal(New String() {"http://127.0.0.1/a", "http://127.0.0.1/b", "http://127.0.0.1/c.txt"}, l.Slides.Select(Function(s) s.URL).ToArray())
            Assert.Equal(Slide.SlideAction.Browse, l.Slides(0).Action)
            Assert.Equal(Slide.SlideAction.Request, l.Slides(1).Action)
            Assert.Equal(Slide.SlideAction.Download, l.Slides(2).Action)
            Assert.Equal("frame1", l.Slides(0).Target)
            Assert.Equal(2, l.Slides(0).Flags)
            Assert.Equal("X-A: 1", l.Slides(0).Headers)
            Assert.Equal("q=1&r=2", l.Slides(1).PostData)
            Assert.Equal(3, l.Delay)
            Assert.True(l.Loop)
            Assert.Equal(Project.BrowserMode.Maximized, l.PlayMode)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub RecordedPostDataKeepsEveryByteThroughSaveAndLoad()
        ' Values below and above 127 are mixed, so a round trip through text that changes high
        ' bytes would not return the same array.
        Dim bytes() As Byte = {65, 200, 66, 255}
        Dim p As New Project
        p.Slides = New Slide() {New Slide("http://127.0.0.1/", 0, Nothing, bytes, Nothing)}
        Dim file As String = IO.Path.GetTempFileName()
        Try
            Assert.True(p.save(file))
            ' Assert.Equal compares the two byte arrays element by element.
            Assert.Equal(bytes, Project.load(file).Slides(0).getPostDataAsBytes())
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class
