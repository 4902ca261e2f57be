' Stand-in for Managed DirectX's Microsoft.DirectX.AudioVideoPlayback.Audio, which no registry
' serves here. It hands on to System.Media.SoundPlayer, which plays WAV files.

Namespace Microsoft.DirectX.AudioVideoPlayback

    Public Class Audio

        Private player As System.Media.SoundPlayer

        ''' <summary>Opens the file now, so a bad path fails here.</summary>
        Public Sub New(ByVal fileName As String)
            player = New System.Media.SoundPlayer(fileName)
            player.Load()
        End Sub

        Public Sub Play()
            player.Play()
        End Sub

        Public Sub [Stop]()
            player.Stop()
        End Sub

    End Class

End Namespace
