' Stand-in for the core of the libVLC binding QuickPlay.Engine, which no registry serves: only
' the members the program calls, handing the real work on to LibVLCSharp.
Namespace QuickPlay.Engine.Core

    Public Enum VlcLogVerbosities
        None
    End Enum

    Public Class VlcLogOptions
        Public Property LogInFile As Boolean
        Public Property ShowLoggerConsole As Boolean
        Public Property Verbosity As VlcLogVerbosities
    End Class

    Public Class VlcStartupOptions
        Friend ReadOnly Options As New List(Of String)
        Public Property IgnoreConfig As Boolean
        Public ReadOnly Property LogOptions As New VlcLogOptions

        Public Sub AddOption([option] As String)
            Options.Add([option])
        End Sub
    End Class

    Public NotInheritable Class VlcContext
        Public Shared Property LibVlcDllsPath As String
        Public Shared Property LibVlcPluginsPath As String
        Public Shared ReadOnly Property StartupOptions As New VlcStartupOptions
        Friend Shared LibVlc As Global.LibVLCSharp.Shared.LibVLC

        ''' <summary>
        ''' Loads libVLC from LibVlcDllsPath, with its plugins from LibVlcPluginsPath, and starts it
        ''' with the options gathered in StartupOptions.
        ''' </summary>
        Public Shared Sub Initialize()
            Environment.SetEnvironmentVariable("VLC_PLUGIN_PATH", LibVlcPluginsPath)
            Global.LibVLCSharp.Shared.Core.Initialize(LibVlcDllsPath)
            Dim options As New List(Of String)(StartupOptions.Options)
            If StartupOptions.IgnoreConfig Then options.Add("--ignore-config")
            If StartupOptions.LogOptions.LogInFile Then options.Add("--file-logging")
            If StartupOptions.LogOptions.ShowLoggerConsole Then options.Add("--extraintf=logger")
            If StartupOptions.LogOptions.Verbosity = VlcLogVerbosities.None Then options.Add("--quiet")
            LibVlc = New Global.LibVLCSharp.Shared.LibVLC(options.ToArray())
        End Sub
    End Class

End Namespace

Namespace QuickPlay.Engine.Core.Medias

    Public Class PathMedia
        Friend ReadOnly Media As Global.LibVLCSharp.Shared.Media

        Public Sub New(path As String)
            Media = New Global.LibVLCSharp.Shared.Media(VlcContext.LibVlc, path, Global.LibVLCSharp.Shared.FromType.FromPath)
        End Sub

        ''' <summary>Hands the option, such as a ":sout=" chain, to libVLC unchanged.</summary>
        Public Sub AddOption([option] As String)
            Media.AddOption([option])
        End Sub
    End Class

End Namespace

Namespace QuickPlay.Engine.Core.Interops.Signatures.LibVlc.Media

    ''' <summary>libVLC's player states, with libVLC's values so that the player's state casts over.</summary>
    Public Enum States
        Ended = 6
    End Enum

End Namespace
