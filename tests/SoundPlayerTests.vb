''' <summary>
''' Checks that ZendeRel.SoundPlayer plays and stops a WAV file from Sounds, and that a missing file
''' throws already at construction.
''' </summary>
Public Class SoundPlayerTests

    <Fact>
    Public Sub PlaysAndStopsALoadedFile()
        Dim sound As New ZendeRel.SoundPlayer("Sounds/deco.wav")
        sound.PlaySound()
        sound.StopPlaying()
    End Sub

    <Fact>
    Public Sub AMissingFileFailsAtConstruction()
        Assert.ThrowsAny(Of Exception)(Function() New ZendeRel.SoundPlayer("Sounds/missing.wav"))
    End Sub

End Class
