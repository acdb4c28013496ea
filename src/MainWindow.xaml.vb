' Checks for an update when the window loads and runs a video search when Enter is pressed in the
' search box. Both handlers are Async Sub, so failures are caught locally and shown as a message
' box. Search results come from GetYouTubeData and are bound to VideoList.
Imports QuickPlay.Engine.Core
Imports QuickPlay.YouTube
Imports System.Windows
Imports System.Windows.Input
Imports Google.GData.Client
Imports Google.YouTube

Partial Public Class MainWindow : Inherits Window
    Private Async Sub CheckForUpdate() Handles Me.Loaded
        Try
            Dim newversion As String
            Dim WebClient As New Net.WebClient()
            newversion = Await WebClient.DownloadStringTaskAsync(New Uri("http://downloads.example/SetupFiles/version.current.txt"))
            ' This is an exact string comparison, so any other downloaded text opens SetupWindow,
            ' including the same version followed by a newline.
            Select Case newversion
                Case "3.0.2"
                    MessageBox.Show("There aren't any updates available.")
                Case Else
                    Dim Setup As New SetupWindow()
                    Setup.Show()
            End Select
        Catch ex As Exception
            MessageBox.Show("Can't connect to the update server.")
        End Try
    End Sub


    Private Async Sub SearchTextBox_KeyDown(sender As Object, e As KeyEventArgs) Handles SearchTextBox.KeyDown
        Try
            ' A blank box still sends a request, with an empty q parameter.
            If e.Key = Key.Enter And String.IsNullOrEmpty(SearchTextBox.Text) Then
                Dim feed As Feed(Of Video)
                feed = Await GetYouTubeData("https://gdata.youtube.com/feeds/api/videos?q=&v=2&start-index=1&max-results=25", False)
                VideoList.ItemsSource = feed.Entries
                ' Clears the selection so that no video is selected when the list is refilled.
                VideoList.SelectedIndex = -1
            ElseIf e.Key = Key.Enter Then
                Dim feed As Feed(Of Video)
                ' The search text is escaped so that characters such as spaces or & do not split
                ' the query parameters.
                feed = Await GetYouTubeData("https://gdata.youtube.com/feeds/api/videos?q=" & Uri.EscapeDataString(SearchTextBox.Text) & "&v=2&start-index=1&max-results=25", False)
                VideoList.ItemsSource = feed.Entries
                VideoList.SelectedIndex = -1
            End If
        Catch ex As Exception
            MessageBox.Show("QuickPlay can't connect with YouTube, please check your internet connection.")
        End Try

    End Sub

End Class
