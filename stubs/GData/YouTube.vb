' Stand-in for the GData client (Google.GData.Client, Google.YouTube), which no registry serves:
' only the members the program calls. It requests a feed over HTTP and reads its Atom entries.
Namespace Google.GData.Client

    Public Class Feed(Of T)
        Public ReadOnly Property Entries As New List(Of T)
    End Class

End Namespace

Namespace Google.YouTube

    Public Class Video
        Public Property Title As String
    End Class

    ''' <summary>Takes the developer key in the library's shape; this stand-in sends none.</summary>
    Public Class YouTubeRequestSettings
        Friend ReadOnly ApplicationName As String
        Public Property AutoPaging As Boolean

        Public Sub New(applicationName As String, developerKey As String)
            Me.ApplicationName = applicationName
        End Sub
    End Class

    Public Class YouTubeRequest
        Private ReadOnly Settings As YouTubeRequestSettings

        Public Sub New(settings As YouTubeRequestSettings)
            Me.Settings = settings
        End Sub

        ''' <summary>
        ''' Reads the entries of the Atom feed at uri and, when AutoPaging is set, of each page that
        ''' the feed's "next" links lead to. An HTTP error or a malformed feed throws.
        ''' </summary>
        Public Function [Get](Of T As {Video, New})(uri As Uri) As Google.GData.Client.Feed(Of T)
            Dim atom As XNamespace = "http://www.w3.org/2005/Atom"
            Dim feed As New Google.GData.Client.Feed(Of T)
            Do
                Dim client As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                client.Headers.Add("X-GData-Client", Settings.ApplicationName)
                Dim page = XDocument.Parse(client.DownloadString(uri)).Root
                For Each entry In page.Elements(atom + "entry")
                    feed.Entries.Add(New T With {.Title = entry.Element(atom + "title").Value})
                Next
                Dim nextLink = page.Elements(atom + "link").FirstOrDefault(Function(link) link.@rel = "next")
                If Not Settings.AutoPaging OrElse nextLink Is Nothing Then Return feed
                uri = New Uri(uri, nextLink.@href)
            Loop
        End Function
    End Class

End Namespace
