Imports System.IO
Imports System.Net
Imports SyraTo.My.MyProject

''' <summary>Needs the dictionary stand-in running and http_proxy pointing at it, as tests/run does.</summary>
Public Class PronunciationTests
    ''' <summary>
    ''' Expected sound address for apple; the other lookups below follow the same form, the word
    ''' plus .mp3.
    ''' </summary>
    Private Const applePron As String = "http://dict-co.iciba.com/sound/apple.mp3"

    <Fact>
    Public Sub QuizShowsAndPlaysThePronunciation()
        Ui.Run(Sub()
                   ' Five word pairs; zzyzx gets no result from the service.
                   Dim folder As String = Ui.NewLibrary("w.txt", "apple" & vbLf & "苹果" & vbLf & "book" & vbLf & "书" & vbLf & "cat" & vbLf & "猫" & vbLf &
                                                        "dog" & vbLf & "狗" & vbLf & "zzyzx" & vbLf & "未知" & vbLf)
                   Dim f1 As SyraTo.Form1 = Forms.Form1
                   f1.Show()
                   Assert.True(f1.Label14.Visible)
                   f1.CheckBox1.Checked = True
                   ' CheckBox1 on and a 100 ms Timer1 move the quiz along quickly.
                   f1.Timer1.Interval = 100
                   Ui.Reply(DialogResult.No)
                   ' The first message box is answered No and OK is pressed on the Dialog2 that
                   ' opens, so comeInWithAfile runs without waiting for input.
                   Ui.Answer(Sub(f) CType(f, SyraTo.Dialog2).OK_Button.PerformClick())
                   f1.comeInWithAfile(Path.Combine(folder, "w.txt"))
                   Assert.True(Ui.WaitFor(Function() f1.Label1.Text = "apple"))
                   Assert.Equal("[ˈæpl]", f1.Label14.Text)
                   ' Showing apple loads its phonetic into Label14 and its sound into the player,
                   ' which starts playing.
                   Assert.Equal(applePron, f1.AxWindowsMediaPlayer1.URL)
                   Assert.True(Ui.WaitFor(Function() f1.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying))
                   f1.AxWindowsMediaPlayer1.Ctlcontrols.stop()
                   ' Button5 plays the current word's sound again from the same address.
                   f1.Button5.PerformClick()
                   Assert.Equal(applePron, f1.AxWindowsMediaPlayer1.URL)
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, f1.AxWindowsMediaPlayer1.playState)
                   ' CheckBox2 hides and shows the phonetic label.
                   f1.CheckBox2.Checked = False
                   Assert.False(f1.Label14.Visible)
                   f1.CheckBox2.Checked = True
                   Assert.True(f1.Label14.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub CinemaWordListShowsPhoneticsAndMeaning()
        Ui.Run(Sub()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   c.Show()
                   Assert.True(c.Button30.Visible)
                   c.ListBox1.Items.AddRange({"Apple", "zzyzx"})
                   c.ListBox1.SelectedIndex = 0
                   ' Apple, capitalised, gets apple's phonetic and meaning as soon as it is
                   ' selected.
                   Assert.Equal({"[ˈæpl]", "[n. 苹果]"}, {c.Label20.Text, c.Label21.Text})
                   ' The sound goes to AxWindowsMediaPlayer2, not to the film's player.
                   Assert.Equal(applePron, c.AxWindowsMediaPlayer2.URL)
                   Assert.True(Ui.WaitFor(Function() c.AxWindowsMediaPlayer2.playState = WMPLib.WMPPlayState.wmppsPlaying))
                   c.AxWindowsMediaPlayer2.Ctlcontrols.stop()
                   ' Button30 plays the selected word's sound again.
                   c.Button30.PerformClick()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, c.AxWindowsMediaPlayer2.playState)
                   c.ListBox1.SelectedIndex = 1
                   ' For zzyzx, both labels show fall-back texts.
                   Assert.Equal({"没有音标", "没查到词义"}, {c.Label20.Text, c.Label21.Text})
               End Sub)
    End Sub

    <Fact>
    Public Sub LookupFormsForKnownUnknownAndUnreachable()
        Ui.Run(Sub()
                   Dim f1 As SyraTo.Form1 = Forms.Form1
                   Dim pron As String = "", sound As String = "", meaning As String = ""
                   ' The three-argument form puts the sound address into pron and the phonetic
                   ' into sound.
                   f1.getPronounceInfoFromNet("book", pron, sound)
                   Assert.Equal({"http://dict-co.iciba.com/sound/book.mp3", "[bʊk]"}, {pron, sound})
                   ' The fourth argument receives the meaning.
                   f1.getPronounceInfoFromNet("book", pron, sound, meaning)
                   Assert.Equal("[n. 书；v. 预订]", meaning)
                   f1.getPronounceInfoFromNet("zzyzx", pron, sound, meaning)
                   ' An unknown word gives a local wave file path and two fall-back texts.
                   Assert.Equal({"c:\windows\media\ding.wav", "没有音标", "没查到词义"}, {pron, sound, meaning})
                   ' pronounce returns the address and loads it into AxWindowsMediaPlayer1.
                   Assert.Equal("http://dict-co.iciba.com/sound/cat.mp3", f1.pronounce("cat"))
                   Assert.Equal("http://dict-co.iciba.com/sound/cat.mp3", f1.AxWindowsMediaPlayer1.URL)
                   ' pronounce1 also puts the phonetic into Label14.
                   f1.pronounce1("dog")
                   Assert.Equal("[dɒɡ]", f1.Label14.Text)
                   Assert.Equal("http://dict-co.iciba.com/sound/dog.mp3", f1.AxWindowsMediaPlayer1.URL)
                   ' For an unknown word both methods throw.
                   Assert.ThrowsAny(Of Exception)(Sub() f1.pronounce("zzyzx"))
                   Assert.ThrowsAny(Of Exception)(Sub() f1.pronounce1("zzyzx"))

                   ' The service down: the same fall-backs.
                   Dim proxy As IWebProxy = WebRequest.DefaultWebProxy
                   ' A proxy on port 1 of the local machine makes requests fail; Finally restores
                   ' the old proxy even if the call throws, so later tests reach the service
                   ' again.
                   WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
                   Try
                       f1.getPronounceInfoFromNet("book", pron, sound, meaning)
                   Finally
                       WebRequest.DefaultWebProxy = proxy
                   End Try
                   ' The same fall-back texts as for an unknown word.
                   Assert.Equal({"没有音标", "没查到词义"}, {sound, meaning})
               End Sub)
    End Sub
End Class
