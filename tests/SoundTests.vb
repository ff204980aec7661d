''' <summary>
''' Checks the shot sound. WINMM_OUT names the file that playback writes here. The play button's
''' output must equal the gun_001 resource, a trigger line must produce the file, and none is
''' expected once サウンドON_CheckBox is cleared.
''' </summary>
Public Class SoundTests

    <Fact>
    Public Sub PlayButtonAndTriggerPlayTheShotSoundUnlessItIsOff()
        Dim played As String = Path.Combine(Path.GetTempPath(), "shot-sound.wav")
        Dim sound As New MemoryStream()
        Global.Pistol_Tartget.My.Resources.gun_001.CopyTo(sound)
        Environment.SetEnvironmentVariable("WINMM_OUT", played)
        Using station As New Station()
            File.Delete(played)
            station.Click(station.Form.Sound_play_Button)
            Assert.Equal(sound.ToArray(), File.ReadAllBytes(played))

            File.Delete(played)
            station.Start()
            station.Send("9.0,0,0,0,0,T")
            Assert.True(File.Exists(played))

            File.Delete(played)
            station.Form.サウンドON_CheckBox.Checked = False
            station.Send("9.0,0,0,0,0,T")
            Assert.False(File.Exists(played))
        End Using
    End Sub

End Class
