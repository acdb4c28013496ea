' Transcodes the media file whose path is read from the window title into a format the user picks
' in a save dialog. On load it starts a polling timer, asks for the output path, builds the
' stream-output option that matches the chosen filter, and starts MediaEncoder playing the media.
' On each tick the timer copies the encoder position to the progress bar. Once the encoder state
' is Ended, the timer closes the window and opens the output file's folder. Pressing F11 stops the
' encoder.
Imports System.Windows
Imports System.Windows.Threading
Imports Microsoft.Win32
Imports QuickPlay.Engine.Core.Interops.Signatures.LibVlc.MediaPlayer


Class ShareWindow
    ''' <summary>
    ''' Polls the encoder. It is started in the Loaded handler and disabled once the encoder reports
    ''' Ended.
    ''' </summary>
    Dim TimerPosition As New DispatcherTimer
    Public Filename As String
    Public OutputFilename As String

    Private Sub ShareWindow_KeyUp(sender As Object, e As Input.KeyEventArgs) Handles Me.KeyUp
        Select Case e.Key
            Case Input.Key.F10
            Case Input.Key.F11
                MediaEncoder.Stop()
        End Select
    End Sub

    Private Sub timerPosition_Tick(sender As System.Object, e As System.EventArgs)
        progressEncoder.Value = MediaEncoder.Position

        If MediaEncoder.State = QuickPlay.Engine.Core.Interops.Signatures.LibVlc.Media.States.Ended Then
            Me.Close()
            TimerPosition.IsEnabled = False
            ' OutputFilename is set in the Loaded handler before Play, so here it holds the path
            ' chosen in the save dialog.
            Dim fileinfo As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(OutputFilename)
            System.Diagnostics.Process.Start(fileinfo.DirectoryName)
        End If
    End Sub

    Private Sub ShareWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Filename = Title
        AddHandler TimerPosition.Tick, AddressOf Me.timerPosition_Tick
        ' With a 1 ms interval the timer fires as often as the dispatcher allows.
        TimerPosition.Interval = TimeSpan.FromMilliseconds(1)
        TimerPosition.IsEnabled = True

        Dim OutputFileDialog As New SaveFileDialog

        ' FilterIndex is 1-based and follows the order of these entries, so 1 maps to the .mkv
        ' option and 7 to the last MP3 entry. The three MP3 entries share one extension and differ
        ' only in the ab bitrate: 64, 128 and 320.
        OutputFileDialog.Filter = "QuickPlay media file (H.264 video)|*.mkv|" &
            "QuickPlay High Quality Compression (v1)|*.qpHQv1|" &
            "QuickPlay High Quality Compression (v2)|*.qpHQv2|" &
            "H.264 video (YouTube 1080p)|*.mp4|" &
            "MP3 Low Quality|*.mp3|" &
            "MP3 Medium Quality|*.mp3|" &
            "MP3 High Quality|*.mp3"

        ' If the dialog is cancelled, no media is assigned and the encoder is not started.
        If OutputFileDialog.ShowDialog() = True Then
            'Media to transcode
            Dim media As New QuickPlay.Engine.Core.Medias.PathMedia(Filename)

            'Media options
            If OutputFileDialog.FilterIndex = 1 Then
                'Same as .mkv file
                media.AddOption(":sout=#transcode{vcodec=h264,vb=3000," &
                                "acodec=a52,ab=128,channels=2,samplerate=48000}" &
                                ":std{access=file,mux=mkv,dst=" & OutputFileDialog.FileName)
            ElseIf OutputFileDialog.FilterIndex = 2 Then
                media.AddOption(":sout=#transcode{vcodec=h264,vb=10000," &
                                "acodec=a52,ab=320,channels=2,samplerate=48000}" &
                                ":std{access=file,mux=mkv,dst=" & OutputFileDialog.FileName)
            ElseIf OutputFileDialog.FilterIndex = 3 Then
                media.AddOption(":sout=#transcode{vcodec=vp8,vb=15000," &
                                "acodec=vorb,ab=320,channels=2,samplerate=48000}" &
                                ":std{access=file,mux=ogg,dst=" & OutputFileDialog.FileName)
            ElseIf OutputFileDialog.FilterIndex = 4 Then
                media.AddOption(":sout=#transcode{vcodec=h264,vb=4000," &
                                "acodec=aac,ab=192,channels=2,samplerate=48000}" &
                                ":std{access=file,mux=mp4,dst=" & OutputFileDialog.FileName)
            ElseIf OutputFileDialog.FilterIndex = 5 Then
                media.AddOption(":sout=#transcode{vcodec=none,acodec=mp3,ab=64," &
                                "channels=2,samplerate=44100}:std{access=file,dst=" & OutputFileDialog.FileName)
            ElseIf OutputFileDialog.FilterIndex = 6 Then
                media.AddOption(":sout=#transcode{vcodec=none,acodec=mp3,ab=128," &
                                "channels=2,samplerate=44100}:std{access=file,dst=" & OutputFileDialog.FileName)
            ElseIf OutputFileDialog.FilterIndex = 7 Then
                media.AddOption(":sout=#transcode{vcodec=none,acodec=mp3,ab=320," &
                                "channels=2,samplerate=44100}:std{access=file,dst=" & OutputFileDialog.FileName)
            End If

            OutputFilename = OutputFileDialog.FileName

            MediaEncoder.Media = media
            MediaEncoder.Play()
        End If
    End Sub

End Class
