Imports QuickPlay.YouTube
Imports Xunit

Public Class QuickPlayTests

    ''' <summary>Answers one request on 127.0.0.1 with the status and body given, and returns the URL.</summary>
    Private Shared Function Serve(status As Integer, body As String) As String
        ' Binding to port 0 lets the system choose a free port, and the probe is stopped so that
        ' HttpListener can take that port through its prefix.
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim url = "http://127.0.0.1:" & CType(probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
        probe.Stop()
        Dim listener As New Net.HttpListener()
        listener.Prefixes.Add(url)
        listener.Start()
        ' Answers exactly one request in the background and then stops the listener, so each URL
        ' from Serve serves once.
        Task.Run(Sub()
                     Dim context = listener.GetContext()
                     Dim bytes = Text.Encoding.UTF8.GetBytes(body)
                     context.Response.StatusCode = status
                     context.Response.ContentLength64 = bytes.Length
                     context.Response.OutputStream.Write(bytes, 0, bytes.Length)
                     context.Response.Close()
                     listener.Stop()
                 End Sub)
        ' The prefix is the root, so the listener also answers this path beneath it.
        Return url & "feeds/api/videos?q=&v=2"
    End Function

    <Fact>
    Public Async Function SearchListsTheFeedsVideosInOrder() As Task
        Dim url = Serve(200, "<feed xmlns='http://www.w3.org/2005/Atom'>" &
                             "<entry><title>First video</title></entry>" &
                             "<entry><title>Second video</title></entry></feed>")
        ' Paging is off, so only the one page is fetched, which suits a listener that answers
        ' once.
        Dim feed = Await GetYouTubeData(url, False)
        ' The titles keep the feed's order because Get adds each entry as it reads it.
        Assert.Equal({"First video", "Second video"}, feed.Entries.Select(Function(video) video.Title))
    End Function

    <Fact>
    Public Async Function SearchFailsWhenTheFeedAnswersWithAnHttpError() As Task
        Dim url = Serve(500, "")
        ' WebClient turns the 500 status into a WebException, which the task carries to the Await.
        Await Assert.ThrowsAnyAsync(Of Net.WebException)(Function() GetYouTubeData(url, False))
    End Function

    <Fact>
    Public Sub SettingsSavedAreThereOnTheNextLoad()
        My.Settings.EnableHardwareAcceleration = True
        My.Settings.EnableAudioEnhancer = False
        My.Settings.EnableMegaBass = True
        My.Settings.Save()
        ' Changing the values after Save shows that Reload brings back the saved values.
        My.Settings.EnableHardwareAcceleration = False
        My.Settings.EnableAudioEnhancer = True
        My.Settings.EnableMegaBass = False
        My.Settings.Reload()
        Try
            Assert.True(My.Settings.EnableHardwareAcceleration)
            Assert.False(My.Settings.EnableAudioEnhancer)
            Assert.True(My.Settings.EnableMegaBass)
        Finally
            ' Reset puts the defaults back so that the saved values don't reach later runs.
            My.Settings.Reset()
        End Try
    End Sub

End Class
