' At startup, points the VLC wrapper at the libVLC DLLs and plugins in a vlc-core folder beside
' the executable, queues a fixed list of libVLC command-line options, and turns off saved
' configuration and logging before initializing the context. All of this is set on the shared
' VlcContext, so the paths and options have to be in place before Initialize runs at the end of
' the handler.
Imports System.Windows
Imports QuickPlay.Engine.Core


Partial Public Class Application

    Private Sub Application_Startup(ByVal sender As Object, ByVal e As System.Windows.StartupEventArgs) Handles Me.Startup
        '===================================================================================================================================
        VlcContext.LibVlcDllsPath = System.Windows.Forms.Application.StartupPath + "\vlc-core"
        VlcContext.LibVlcPluginsPath = System.Windows.Forms.Application.StartupPath + "\vlc-core\plugins"

        ' Each option is one libVLC switch, written exactly as on the VLC command line.
        VlcContext.StartupOptions.AddOption("--no-video-title-show")
        VlcContext.StartupOptions.AddOption("--freetype-font=Segoe UI")
        VlcContext.StartupOptions.AddOption("--freetype-outline-opacity=225")
        VlcContext.StartupOptions.AddOption("--freetype-outline-thickness=1")
        VlcContext.StartupOptions.AddOption("--freetype-shadow-distance=0.015")
        VlcContext.StartupOptions.AddOption("--freetype-shadow-opacity=200")
        VlcContext.StartupOptions.AddOption("--freetype-shadow-angle=0")
        VlcContext.StartupOptions.AddOption("--screen-fps=24")
        VlcContext.StartupOptions.AddOption("--input-fast-seek")
        VlcContext.StartupOptions.AddOption("--no-sout-transcode-hurry-up")
        VlcContext.StartupOptions.AddOption("--sout-transcode-audio-sync")
        VlcContext.StartupOptions.AddOption("--album-art=1")
        ' Caching is in milliseconds: 2.5 seconds of buffering for files and discs, 7.5 seconds
        ' for network streams.
        VlcContext.StartupOptions.AddOption("--file-caching=2500")
        VlcContext.StartupOptions.AddOption("--disc-caching=2500")
        VlcContext.StartupOptions.AddOption("--network-caching=7500")
        VlcContext.StartupOptions.AddOption("--mtu=50000")
        ' These protocol timeouts of 999999999 keep idle streams from timing out in practice.
        VlcContext.StartupOptions.AddOption("--rtsp-timeout=999999999")
        VlcContext.StartupOptions.AddOption("--sap-timeout=999999999")
        VlcContext.StartupOptions.AddOption("--netsync-timeout=999999999")
        VlcContext.StartupOptions.AddOption("--rtp-timeout=999999999")
        VlcContext.StartupOptions.AddOption("--mms-timeout=999999999")
        VlcContext.StartupOptions.AddOption("--ipv4-timeout=999999999")
        VlcContext.StartupOptions.AddOption("--no-ffmpeg-dr")
        '===================================================================================================================================
        If System.Diagnostics.Debugger.IsAttached Then
            VlcContext.StartupOptions.IgnoreConfig = True
            VlcContext.StartupOptions.LogOptions.LogInFile = False
            VlcContext.StartupOptions.LogOptions.ShowLoggerConsole = False
            VlcContext.StartupOptions.LogOptions.Verbosity = VlcLogVerbosities.None
        Else
            VlcContext.StartupOptions.IgnoreConfig = True
            VlcContext.StartupOptions.LogOptions.LogInFile = False
            VlcContext.StartupOptions.LogOptions.ShowLoggerConsole = False
            VlcContext.StartupOptions.LogOptions.Verbosity = VlcLogVerbosities.None
        End If
        ' Comes last so the paths and options above are set when the context starts.
        VlcContext.Initialize()
        '===================================================================================================================================
    End Sub

End Class
