Imports System.IO
Imports SyraTo.My.MyProject

''' <summary>
''' Checks that pronounce on Form_mci2 plays only the recorded span of a listed word. Once the lyric
''' array has loaded with six entries and the player sits paused with Timer5 off, an unknown word
''' leaves the player paused where it was. "book" starts playback near two seconds and pauses it
''' again a little past three.
''' </summary>
Public Class RecordedDictionaryTests
    <Fact>
    Public Sub PronouncePlaysTheWordsSpan()
        Ui.Run(Sub()
                   ' dict.lrc and dict.wma ship beside the program, which is the working folder.
                   Directory.SetCurrentDirectory(System.Windows.Forms.Application.StartupPath)
                   Dim m As SyraTo.Form_mci2 = Forms.Form_mci2
                   m.Show()
                   Dim player As AxWMPLib.AxWindowsMediaPlayer = m.AxWindowsMediaPlayer1
                   Assert.True(Ui.WaitFor(Function() m.lrcArray IsNot Nothing AndAlso player.playState = WMPLib.WMPPlayState.wmppsPaused AndAlso Not m.Timer5.Enabled))
                   Assert.Equal(6, m.lrcArray.Length)
                   ' The position is read first, so the unknown word can be shown not to seek at
                   ' all.
                   Dim before As Double = player.Ctlcontrols.currentPosition
                   m.pronounce("nosuchword")
                   Ui.Pump(300)
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, player.playState)
                   Assert.Equal(before, player.Ctlcontrols.currentPosition)

                   m.pronounce("book")
                   Assert.True(Ui.WaitFor(Function() player.playState = WMPLib.WMPPlayState.wmppsPlaying))
                   Assert.InRange(player.Ctlcontrols.currentPosition, 1.8, 2.2)
                   Assert.True(Ui.WaitFor(Function() player.playState = WMPLib.WMPPlayState.wmppsPaused))
                   Assert.InRange(player.Ctlcontrols.currentPosition, 2.9, 3.4)
               End Sub)
    End Sub
End Class
