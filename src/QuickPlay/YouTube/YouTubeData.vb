Imports Google.GData.Client
Imports Google.YouTube

Namespace QuickPlay.YouTube

    Public Module YouTubeData

        ''' <summary>
        ''' Fetches the video feed at url off the UI thread. The task fails when the feed can't be
        ''' had, and the caller shows its message.
        ''' </summary>
        Public Function GetYouTubeData(url As String, autoPaging As Boolean) As Task(Of Feed(Of Video))
            Return Task.Run(Function()
                                Dim settings As New YouTubeRequestSettings("QuickPlay", "") With {.AutoPaging = autoPaging}
                                Return New YouTubeRequest(settings).Get(Of Video)(New Uri(url))
                            End Function)
        End Function

    End Module

End Namespace
