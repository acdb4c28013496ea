' Stand-in for the WPF control of the libVLC binding QuickPlay.Engine, which no registry serves:
' an element over one LibVLCSharp player, with only the members the program calls. It shows no video.
Imports QuickPlay.Engine.Core
Imports QuickPlay.Engine.Core.Medias

Namespace QuickPlay.Engine.Wpf

    Public Class VlcControl : Inherits System.Windows.FrameworkElement
        Private ReadOnly Player As New Global.LibVLCSharp.Shared.MediaPlayer(VlcContext.LibVlc)

        Public Property Media As PathMedia

        Public Sub Play()
            Player.Play(Media.Media)
        End Sub

        Public Sub [Stop]()
            Player.Stop()
        End Sub

        ''' <summary>How far the player is through the media, from 0 to 1.</summary>
        Public ReadOnly Property Position As Single
            Get
                Return Player.Position
            End Get
        End Property

        Public ReadOnly Property State As Interops.Signatures.LibVlc.Media.States
            Get
                Return CType(Player.State, Interops.Signatures.LibVlc.Media.States)
            End Get
        End Property
    End Class

End Namespace
