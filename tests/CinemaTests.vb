Imports System.IO
Imports System.Reflection
Imports SyraTo.My.MyProject

''' <summary>
''' Each test drives the cinema form through its default instance inside Ui.Run. It presses buttons
''' and menu items with PerformClick or raise, then reads labels, text boxes and player state back.
''' srt1 and srt2 share the same four time spans, so they load as subtitle one and two of the same
''' film.
''' </summary>
Public Class CinemaTests
    ''' <summary>
    ''' Four SubRip blocks, each a number, a time line, the text and a blank line, joined with bare
    ''' line feeds. The spans are 1.0–3.0, 3.5–5.0, 5.5–7.0 and 7.5–9.0 seconds, so a position such
    ''' as 3.6 falls inside one caption only.
    ''' </summary>
    Private Const srt1 As String = "1" & vbLf & "00:00:01,000 --> 00:00:03,000" & vbLf & "Hello there my friend" & vbLf & vbLf &
                                   "2" & vbLf & "00:00:03,500 --> 00:00:05,000" & vbLf & "Where are you going" & vbLf & vbLf &
                                   "3" & vbLf & "00:00:05,500 --> 00:00:07,000" & vbLf & "I am going to the river" & vbLf & vbLf &
                                   "4" & vbLf & "00:00:07,500 --> 00:00:09,000" & vbLf & "Have a good day" & vbLf & vbLf
    ''' <summary>
    ''' Same numbering and times as srt1 with Chinese text, so the second subtitle lines up with the
    ''' first block for block; SubtitleParsers shows a second file with other times being refused.
    ''' </summary>
    Private Const srt2 As String = "1" & vbLf & "00:00:01,000 --> 00:00:03,000" & vbLf & "你好，我的朋友" & vbLf & vbLf &
                                   "2" & vbLf & "00:00:03,500 --> 00:00:05,000" & vbLf & "你去哪儿" & vbLf & vbLf &
                                   "3" & vbLf & "00:00:05,500 --> 00:00:07,000" & vbLf & "我去河边" & vbLf & vbLf &
                                   "4" & vbLf & "00:00:07,500 --> 00:00:09,000" & vbLf & "祝你愉快" & vbLf & vbLf

    ''' <summary>A silent 8 kHz mono RIFF/WAVE file of the given length.</summary>
    Friend Shared Sub WriteWave(ByVal file As String, ByVal seconds As Integer)
        ' Builds the 44-byte header by hand, followed by the sample bytes.
        Using w As New BinaryWriter(IO.File.Create(file))
            ' BinaryWriter writes each Char array as one ASCII byte a character and each Integer
            ' as four little-endian bytes. The RIFF size counts the 36 header bytes after it plus
            ' the data, so 20 seconds gives 36 + 160000 = 160036.
            w.Write("RIFF".ToCharArray()) : w.Write(36 + 8000 * seconds) : w.Write("WAVEfmt ".ToCharArray()) : w.Write(16)
            ' Format 1 (PCM), 1 channel, 8000 samples a second, 8000 bytes a second, block align
            ' 1, 8 bits a sample: one byte per sample, so each second is exactly 8000 bytes.
            w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(8000) : w.Write(8000) : w.Write(CShort(1)) : w.Write(CShort(8))
            ' New Byte(n - 1) {} holds n zero bytes; for the 20-second film that is 160000 bytes,
            ' 160044 with the header.
            w.Write("data".ToCharArray()) : w.Write(8000 * seconds) : w.Write(New Byte(8000 * seconds - 1) {})
        End Using
    End Sub

    ''' <summary>Opens the cinema with a WAV through the media menu and both subtitles; returns the folder.</summary>
    Private Shared Function openCinema() As String
        ' NewLibrary takes name/content pairs and returns the folder holding them; en.srt and
        ' cn.srt become the two subtitles.
        Dim folder As String = Ui.NewLibrary("en.srt", srt1, "cn.srt", srt2)
        WriteWave(Path.Combine(folder, "film.wav"), 20)
        ' Forms.Form1_mci1 is the My.Forms default instance, so the helpers and the tests that
        ' read it after this call all get the same form until it is disposed.
        Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
        c.Show()
        ' ChooseFile sets up the dialog's answer ahead of time, so the menu click below opens
        ' film.wav without user input.
        Ui.ChooseFile(c.OpenFileDialog1, Path.Combine(folder, "film.wav"))
        c.媒体文件MToolStripMenuItem.PerformClick()
        c.subtitle1_in(Path.Combine(folder, "en.srt"))
        c.subtitle2_in(Path.Combine(folder, "cn.srt"))
        ' Playback reaches sentence 1, whose number the stepping and drill buttons start from.
        c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 1.2
        ' 1.2 lies inside sentence 1's 1.0–3.0 span, so TextBox2 turns to 1 once playback reports
        ' the position.
        Assert.True(Ui.WaitFor(Function() c.TextBox2.Text = "1"))
        ' Button9 is pressed before returning (the first test shows it turning Timer1 off), and
        ' Pump(300) lets the form handle the click.
        c.Button9.PerformClick()
        Ui.Pump(300)
        Return folder
    End Function

    ''' <summary>
    ''' Calls a non-public instance On… method by name through reflection, so the control raises its
    ''' event as if the user had acted. The name must match a method of the control's type, and e
    ''' must fit its parameter.
    ''' </summary>
    Private Shared Sub raise(ByVal target As Control, ByVal handler As String, ByVal e As EventArgs)
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    ''' <summary>Places the cursor on a menu item, as a user does before clicking it, and clicks it.</summary>
    Private Shared Sub clickMenuItem(ByVal owner As Control, ByVal menu As ContextMenuStrip, ByVal index As Integer)
        ' Showing the menu at owner's corner lays it out, so item.Bounds and the menu's screen
        ' position are set before they are read.
        menu.Show(owner, 0, 0)
        Ui.Pump(100)
        Dim item As ToolStripItem = menu.Items(index)
        ' A screen point 80 pixels into the menu and halfway down the item; an item with
        ' Bounds.Top 26 and Height 22 puts the cursor at menu.Top + 37.
        Cursor.Position = New Point(menu.Left + 80, menu.Top + item.Bounds.Top + item.Bounds.Height \ 2)
        Ui.Pump(100)
        ' OnItemClicked raises ItemClicked for the item, so the form's handler runs; Close then
        ' hides the menu.
        raise(menu, "OnItemClicked", New ToolStripItemClickedEventArgs(item))
        menu.Close()
    End Sub

    <Fact>
    Public Sub CaptionsFollowPlaybackAndStepping()
        Ui.Run(Sub()
                   openCinema()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   ' All four count labels show 4, the sentence count of srt1.
                   Assert.Equal({"共4句", "共4句", "共4句", "共4句"}, {c.Label3.Text, c.Label19.Text, c.Label7.Text, c.Label14.Text})
                   ' RichTextBox2 is shown only for a second subtitle that matched the first;
                   ' SubtitleParsers checks the hidden case.
                   Assert.True(c.RichTextBox2.Visible)
                   c.AxWindowsMediaPlayer1.Ctlcontrols.play()
                   ' 3.6 lies in sentence 2 (3.5–5.0), just past the half-second gap after
                   ' sentence 1 ends at 3.0.
                   c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 3.6
                   Assert.True(Ui.WaitFor(Function() c.RichTextBox1.Text = "Where are you going"))
                   Assert.Equal("你去哪儿", c.RichTextBox2.Text)
                   ' All four number boxes follow playback to sentence 2.
                   Assert.Equal({"2", "2", "2", "2"}, {c.TextBox2.Text, c.TextBox1.Text, c.TextBox3.Text, c.TextBox4.Text})
                   c.Button9.PerformClick()
                   ' The steps below begin only once Timer1 is off, so from here on the number
                   ' boxes change through the buttons alone.
                   Assert.True(Ui.WaitFor(Function() Not c.Timer1.Enabled))

                   ' Button6 steps one sentence on, 2 to 3, and both caption boxes show sentence 3
                   ' of their subtitle.
                   c.Button6.PerformClick()
                   Assert.Equal({"3", "I am going to the river", "我去河边"}, {c.TextBox2.Text, c.RichTextBox1.Text, c.RichTextBox2.Text})
                   ' Button7 goes to the last sentence; StudyRecordIsSavedAndLoadedBack shows it
                   ' jumping there from 1 as well.
                   c.Button7.PerformClick()
                   Assert.Equal({"4", "Have a good day"}, {c.TextBox2.Text, c.RichTextBox1.Text})
                   ' Button5 steps one back.
                   c.Button5.PerformClick()
                   Assert.Equal("3", c.TextBox2.Text)
                   ' Button3 returns to sentence 1.
                   c.Button3.PerformClick()
                   Assert.Equal({"1", "Hello there my friend"}, {c.TextBox4.Text, c.RichTextBox1.Text})
                   ' Button33 moves TextBox3 to the last sentence and shows its text in
                   ' RichTextBox5.
                   c.Button33.PerformClick()
                   Assert.Equal({"4", "Have a good day"}, {c.TextBox3.Text, c.RichTextBox5.Text})
                   ' Two presses of Button36 and one of Button35 leave TextBox1 on 3.
                   c.Button36.PerformClick()
                   c.Button36.PerformClick()
                   c.Button35.PerformClick()
                   Assert.Equal({"3", "I am going to the river"}, {c.TextBox1.Text, c.RichTextBox5.Text})
                   ' Button34 brings TextBox2 back to 1.
                   c.Button34.PerformClick()
                   Assert.Equal("1", c.TextBox2.Text)

                   ' Marking sentence 1 lists it in Button4's menu; an item plays its sentence until Timer2 pauses.
                   raise(c.CheckBox2, "OnClick", EventArgs.Empty)
                   ' Single demands exactly one marked entry, named after sentence 1.
                   Assert.Equal("第1句", c.ContextMenuStrip2.Items.Cast(Of ToolStripItem).Single().Text)
                   ' The marked list opens as Button4's context menu.
                   Assert.Same(c.ContextMenuStrip2, c.Button4.ContextMenuStrip)
                   ' With TextBox2 at 3, Button4 plays sentence 3 from 5.5; the bound up to 6.5
                   ' allows for playback having moved on.
                   c.TextBox2.Text = "3"
                   c.Button4.PerformClick()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPlaying, c.AxWindowsMediaPlayer1.playState)
                   Assert.InRange(c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 5.5, 6.5)
                   c.Button9.PerformClick()
                   ' Item 0 is 第1句: playback jumps into sentence 1 and Timer2 runs until it pauses
                   ' near the 3.0 end, between 2.8 and 3.5.
                   clickMenuItem(c.Button4, c.ContextMenuStrip2, 0)
                   Assert.True(c.Timer2.Enabled)
                   Assert.InRange(c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 1.0, 1.5)
                   Assert.True(Ui.WaitFor(Function() c.AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused))
                   Assert.InRange(c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 2.8, 3.5)

                   ' Button1 lists the sentences holding the selected word in ContextMenuStrip1.
                   c.ListBox1.Items.Add("going")
                   c.ListBox1.SelectedIndex = 0
                   c.Button1.PerformClick()
                   raise(c.Button1, "OnMouseHover", EventArgs.Empty)
                   Assert.Equal({"第2句", "第3句"}, c.ContextMenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(m) m.Text).ToArray())
                   ' Item 1 is 第3句, so playback starts in sentence 3's window of 5.5–6.0.
                   clickMenuItem(c.Button1, c.ContextMenuStrip1, 1)
                   Assert.InRange(c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 5.5, 6.0)
                   ' A second click of Button1 lands at 3.5–4.0, the start of sentence 2.
                   c.Button1.PerformClick()
                   Assert.InRange(c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 3.5, 4.0)

                   ' Button15 returns to mainWindow with its subtitle labels reset.
                   Forms.mainWindow.Label12.Text = "en.srt"
                   c.Button15.PerformClick()
                   Assert.Equal("没选择英文字幕", Forms.mainWindow.Label12.Text)
                   Assert.True(Forms.mainWindow.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SentenceQuizMarksRightAndWrongPicks()
        Ui.Run(Sub()
                   openCinema()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   ' Button3 puts the quiz on sentence 1.
                   c.Button3.PerformClick()
                   ' rightButton holds a 1-based choice: 1 means Button13, 2 Button10, 3 Button11,
                   ' 4 Button12, hence the - 1 when indexing.
                   Dim buttons As Button() = {c.Button13, c.Button10, c.Button11, c.Button12}
                   ' The private field is read by reflection; GetValue returns Object, and the
                   ' subtraction below relies on late binding.
                   Dim rightButton As FieldInfo = GetType(SyraTo.Form1_mci1).GetField("rightButton", BindingFlags.Instance Or BindingFlags.NonPublic)
                   c.CheckBox3.Checked = True
                   ' With CheckBox3 on, Button14 sets a question for sentence 1 of subtitle 1,
                   ' putting its text on one of the four buttons.
                   c.Button14.PerformClick()
                   Dim right As Button = buttons(rightButton.GetValue(c) - 1)
                   Assert.Equal("Hello there my friend", right.Text)
                   ' A wrong pick colours the right button red and marks sentence 1 in
                   ' ContextMenuStrip2.
                   buttons.First(Function(b) b IsNot right).PerformClick()
                   Assert.Equal(Color.Red, right.BackColor)
                   Assert.Equal("第1句", c.ContextMenuStrip2.Items(0).Text)
                   ' Subtitle 2, one sentence on and back: the right pick turns green and, with CheckBox1, unmarks.
                   c.RadioButton2.Checked = True
                   c.CheckBox1.Checked = True
                   ' Button18 then Button16 step one on and one back, so TextBox1 ends on 1 and
                   ' the question uses subtitle 2's text.
                   c.Button18.PerformClick()
                   c.Button16.PerformClick()
                   Assert.Equal("1", c.TextBox1.Text)
                   right = buttons(rightButton.GetValue(c) - 1)
                   Assert.Equal("你好，我的朋友", right.Text)
                   ' The right pick turns green, and with CheckBox1 on it removes the mark,
                   ' leaving the menu empty.
                   right.PerformClick()
                   Assert.Equal(Color.Green, right.BackColor)
                   Assert.Equal(0, c.ContextMenuStrip2.Items.Count)
                   ' Button17 sets the question again; rightButton may point at another button,
                   ' but that button still holds the same sentence.
                   c.Button17.PerformClick()
                   Assert.Equal("你好，我的朋友", buttons(rightButton.GetValue(c) - 1).Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub DictationJudgesTheTypedSentence()
        Ui.Run(Sub()
                   openCinema()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   c.Button3.PerformClick()
                   ' With RadioButton4 and CheckBox7 set, Button23 shows sentence 1 in
                   ' RichTextBox3 with exactly one word fully starred.
                   c.RadioButton4.Checked = True
                   c.CheckBox7.Checked = True
                   c.Button23.PerformClick()
                   Assert.Single(c.RichTextBox3.Text.Split(" "c), Function(w) w.Trim("*"c) = "")
                   ' The caption must reach sentence 1 before an answer is typed.
                   Assert.True(Ui.WaitFor(Function() c.RichTextBox1.Text = "Hello there my friend"))
                   ' Assigning the text raises TextChanged, which judges the answer at once: an
                   ' exact match shows 1 in Label9 and an image in PictureBox1.
                   c.RichTextBox4.Text = "Hello there my friend"
                   Assert.Equal("1", c.Label9.Text)
                   Assert.NotNull(c.PictureBox1.Image)
                   ' Substring(1) drops the H: "ello there my friendX" has the same 21 characters
                   ' as the sentence but differs, so Label9 shows 0 and sentence 1 is marked.
                   c.RichTextBox4.Text = "Hello there my friendX".Substring(1)
                   Assert.Equal("0", c.Label9.Text)
                   Assert.Equal("第1句", c.ContextMenuStrip2.Items(0).Text)
                   ' CheckBox5 goes on to the next sentence after an answer.
                   c.CheckBox5.Checked = True
                   ' With CheckBox6 also on, the right answer below moves TextBox3 to 2 and clears
                   ' the mark on sentence 1.
                   c.CheckBox6.Checked = True
                   c.RichTextBox4.Text = "Hello there my friend"
                   Assert.Equal({"2", "1"}, {c.TextBox3.Text, c.Label9.Text})
                   Assert.Equal(0, c.ContextMenuStrip2.Items.Count)
                   ' Button26 then Button28 leave TextBox3 on 2.
                   c.Button26.PerformClick()
                   c.Button28.PerformClick()
                   Assert.Equal("2", c.TextBox3.Text)
                   ' Splitting on spaces counts the four words of "Where are you going", starred
                   ' or not.
                   Assert.Equal(4, c.RichTextBox3.Text.Split(" "c).Length)
               End Sub)
    End Sub

    <Fact>
    Public Sub CoveredSentenceByLevel()
        Ui.Run(Sub()
                   ' The private method is fetched by reflection and called with a sentence and a
                   ' level; its Object result is assigned to String through late binding.
                   Dim cover As MethodInfo = GetType(SyraTo.Form1_mci1).GetMethod("displayTheCoveredSentence", BindingFlags.Instance Or BindingFlags.NonPublic)
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   Dim s As String = "I am going to the river"
                   ' Level 0 returns the sentence unchanged.
                   Assert.Equal(s, cover.Invoke(c, {s, 0}))
                   For level As Integer = 1 To 3
                       ' Each level keeps the length and fully stars between level and level + 1
                       ' words; level 2 on these six words gives 2 or 3.
                       Dim covered As String = cover.Invoke(c, {s, level})
                       Assert.Equal(s.Length, covered.Length)
                       Assert.InRange(covered.Split(" "c).Count(Function(w) w.Length > 0 AndAlso w.Trim("*"c) = ""), level, level + 1)
                   Next
                   ' Level 6 equals the word count, and every word becomes stars of its own
                   ' length: 1, 2, 5, 2, 3 and 5.
                   Assert.Equal("* ** ***** ** *** *****", cover.Invoke(c, {s, 6}))
               End Sub)
    End Sub

    <Fact>
    Public Sub DubbingRecordsChainsAndPlaysBack()
        Ui.Run(Sub()
                   Dim folder As String = openCinema()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   Dim records As String = Path.Combine(folder, "rec")
                   Directory.CreateDirectory(records)
                   ' Button34 starts from sentence 1.
                   c.Button34.PerformClick()
                   ' The message-box reply and the folder choice are set up before the dialogs
                   ' that use them open.
                   Ui.Reply(DialogResult.OK)
                   Ui.ChooseFolder(c.FolderBrowserDialog1, records)
                   ' Without CheckBox8, Button29 only shows one message asking for a record
                   ' folder; Single asserts it is the only message so far.
                   c.Button29.PerformClick()
                   Assert.Equal("请先设置保存录音文件的目录", Ui.Messages.Single())
                   c.CheckBox8.Checked = True
                   c.Button29.PerformClick()
                   ' While recording, Label15 shows and the film is muted.
                   Assert.True(c.Label15.Visible)
                   Assert.True(c.AxWindowsMediaPlayer1.settings.mute)
                   ' Recordings are named after the sentence number, starting with 1.wav.
                   Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(records, "1.wav"))))
                   ' After Button39, 2.wav appears and Label15 hides: the chain ends after the
                   ' second recording.
                   c.Button39.PerformClick()
                   Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(records, "2.wav")) AndAlso Not c.Label15.Visible))
                   Ui.Pump(500)
                   Assert.False(c.AxWindowsMediaPlayer1.settings.mute)
                   Assert.False(File.Exists(Path.Combine(records, "3.wav")))
                   ' Minus the 44-byte header, 14400–19200 bytes is 1.8–2.4 seconds at 8000 bytes
                   ' a second, around the 2-second span of sentence 1.
                   Assert.InRange(New FileInfo(Path.Combine(records, "1.wav")).Length - 44, 8000 * 1.8, 8000 * 2.4)

                   ' A click on GroupBox2 switches to playback: Button31 is enabled and Button29
                   ' disabled.
                   raise(c.GroupBox2, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Assert.True(c.Button31.Enabled)
                   Assert.False(c.Button29.Enabled)
                   c.RadioButton16.Checked = True
                   c.CheckBox9.Checked = True
                   ' With RadioButton16 and CheckBox9 set, Button31 plays the recordings through
                   ' AxMMControl1 while the film is muted.
                   c.Button31.PerformClick()
                   Assert.True(c.AxWindowsMediaPlayer1.settings.mute)
                   Assert.Equal("playing", c.AxMMControl1.Command)
                   ' Reaching 3.5, the start of sentence 2, shows the playback chain has moved
                   ' past sentence 1.
                   Assert.True(Ui.WaitFor(Function() c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition >= 3.5))
                   ' Button32 stops the chain, clears CheckBox9 and closes the MCI device.
                   c.Button32.PerformClick()
                   Assert.False(c.CheckBox9.Checked)
                   Assert.Equal("closed", c.AxMMControl1.Command)

                   ' Two captions of the same text leave the number boxes on sentence 1; both chains still
                   ' step on and stop after the last sentence.
                   File.WriteAllText(Path.Combine(folder, "same.srt"), "1" & vbLf & "00:00:01,000 --> 00:00:02,000" & vbLf & "Say it again" & vbLf & vbLf &
                                                                      "2" & vbLf & "00:00:02,500 --> 00:00:03,500" & vbLf & "Say it again" & vbLf & vbLf)
                   ' Loading same.srt replaces subtitle 1 with two captions of the same text.
                   c.subtitle1_in(Path.Combine(folder, "same.srt"))
                   c.Button34.PerformClick()
                   ' A click on GroupBox1 returns to recording mode.
                   raise(c.GroupBox1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   c.CheckBox8.Checked = True
                   ' Deleting the old 2.wav makes the wait below see a recording made by this run.
                   File.Delete(Path.Combine(records, "2.wav"))
                   c.Button29.PerformClick()
                   Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(records, "2.wav")) AndAlso Not c.Label15.Visible))
                   Ui.Pump(500)
                   Assert.Equal("1", c.TextBox4.Text)
                   ' Still one message: the recording chain showed none.
                   Assert.Single(Ui.Messages)
                   raise(c.GroupBox2, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   c.CheckBox9.Checked = True
                   c.Button31.PerformClick()
                   ' The playback chain reaches 2.5, the second caption's start, then playRecTimer
                   ' stops and is still off 300 ms later.
                   Assert.True(Ui.WaitFor(Function() c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition >= 2.5))
                   Assert.True(Ui.WaitFor(Function() Not c.playRecTimer.Enabled))
                   Ui.Pump(300)
                   Assert.False(c.playRecTimer.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewWordListAddsImportsAndConverts()
        Ui.Run(Sub()
                   Dim folder As String = openCinema()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   c.Button3.PerformClick()
                   ' In "Hello there my friend", "my" starts at index 12, and 9 characters take in
                   ' "my friend".
                   c.RichTextBox1.Select(12, 9)
                   ' Two clicks add one entry: a word already listed is not added again.
                   c.Button2.PerformClick()
                   c.Button2.PerformClick()
                   Assert.Equal({"my friend"}, c.ListBox1.Items.Cast(Of String).ToArray())
                   c.ListBox1.SelectedIndex = 0
                   ' Button8 removes the selected word.
                   c.Button8.PerformClick()
                   Assert.Equal(0, c.ListBox1.Items.Count)
                   c.添加全部单词ToolStripMenuItem.PerformClick()
                   ' The list follows first appearance over the four sentences; it leaves out my,
                   ' I, am, to and a, and lists going once.
                   Assert.Equal({"Hello", "there", "friend", "Where", "are", "you", "going", "the", "river", "Have", "good", "day"}, c.ListBox1.Items.Cast(Of String).ToArray())
                   c.删除全部生词ToolStripMenuItem.PerformClick()
                   Assert.Equal(0, c.ListBox1.Items.Count)

                   ' A word file filtered by the film's words.
                   File.WriteAllLines(Path.Combine(folder, "mine.txt"), {"river", "Apple", "going", "day"})
                   Ui.ChooseFile(c.OpenFileDialog1, Path.Combine(folder, "mine.txt"))
                   c.导入生词表ToolStripMenuItem.PerformClick()
                   Assert.Equal({"river", "going", "day"}, c.ListBox1.Items.Cast(Of String).ToArray())
                   Assert.Contains("3 个单词", Ui.Messages.Last())

                   ' Saved and converted through dictionary.txt.
                   Ui.ChooseFile(c.SaveFileDialog1, Path.Combine(folder, "new.txt"))
                   ' Button20 saves the list to the chosen file and writes the converted files
                   ' next to it.
                   c.Button20.PerformClick()
                   Assert.Equal({"river", "going", "day"}, File.ReadAllLines(Path.Combine(folder, "new.txt")))
                   ' The CiKu_ file holds a word line and a meaning line for each word found, and
                   ' the Left_ file lists the rest, here going.
                   Assert.Equal({"river", "河", "day", "白天"}, File.ReadAllLines(Path.Combine(folder, "CiKu_new.txt")))
                   Assert.Equal({"going"}, File.ReadAllLines(Path.Combine(folder, "Left_new.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub StudyRecordIsSavedAndLoadedBack()
        Ui.Run(Sub()
                   Dim folder As String = openCinema()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   ' Button3 then Button6 land on sentence 2, which the CheckBox2 click marks.
                   c.Button3.PerformClick()
                   c.Button6.PerformClick()
                   raise(c.CheckBox2, "OnClick", EventArgs.Empty)
                   c.ListBox1.Items.Add("river")
                   Dim record As String = Path.Combine(folder, "study.xml")
                   Ui.ChooseFile(c.SaveFileDialog1, record)
                   ' Button19 saves the study record, and the message names its path.
                   c.Button19.PerformClick()
                   Assert.Contains(record, Ui.Messages.Last())
                   c.Button15.PerformClick()

                   ' Both menu items load a record, so the same checks run once through each; the
                   ' second pass reads the file the first pass saved.
                   For Each load As Action(Of SyraTo.Form1_mci1) In {Sub(f As SyraTo.Form1_mci1) f.学习记录RToolStripMenuItem.PerformClick(),
                                                                     Sub(f As SyraTo.Form1_mci1) f.打开学习记录ToolStripMenuItem.PerformClick()}
                       ' The default instance is read afresh each pass, since Button15 has left
                       ' the cinema.
                       c = Forms.Form1_mci1
                       c.Show()
                       Ui.ChooseFile(c.OpenFileDialog1, record)
                       load(c)
                       ' Both count labels show 4, so both subtitles were restored.
                       Assert.Equal({"共4句", "共4句"}, {c.Label3.Text, c.Label14.Text})
                       Assert.Equal("river", c.ListBox1.Items(0))
                       Assert.Equal("第2句", c.ContextMenuStrip2.Items(0).Text)
                       Assert.Equal(Path.Combine(folder, "film.wav"), c.AxWindowsMediaPlayer1.URL)
                       ' From sentence 1, Button7 goes to the last sentence; showLyric2Button
                       ' makes the second caption show too.
                       c.TextBox2.Text = "1"
                       c.showLyric2Button.PerformClick()
                       c.Button7.PerformClick()
                       Assert.Equal({"Have a good day", "祝你愉快"}, {c.RichTextBox1.Text, c.RichTextBox2.Text})
                       c.ListBox1.Items.Add("day")
                       ' 全部保存 writes the added day into study.xml, where the check after the loop
                       ' finds it as element text.
                       c.全部保存SToolStripMenuItem.PerformClick()
                       c.Button15.PerformClick()
                   Next
                   Assert.Contains(">day<", File.ReadAllText(record))
               End Sub)
    End Sub

    <Fact>
    Public Sub DrillButtonsWaitForASubtitle()
        Ui.Run(Sub()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   c.Show()
                   ' No subtitle is loaded, and each drill button is pressed once; none may throw
                   ' or show a message.
                   For Each b As Button In {c.Button4, c.Button6, c.Button18, c.Button14, c.Button17, c.Button23, c.Button26, c.Button27, c.Button28, c.Button29, c.Button31}
                       b.PerformClick()
                   Next
                   ' Button6 and Button18 leave TextBox2 on 2, since there is no sentence to step
                   ' to.
                   c.TextBox2.Text = "2"
                   c.Button6.PerformClick()
                   c.Button18.PerformClick()
                   Assert.Equal("2", c.TextBox2.Text)
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub CancelledFileDialogsTouchNoFile()
        Ui.Run(Sub()
                   Dim folder As String = openCinema()
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   Dim film As String = Path.Combine(folder, "film.wav")
                   ' The film's bytes are kept, so the comparison below shows that no menu wrote
                   ' to it.
                   Dim filmBytes As Byte() = File.ReadAllBytes(film)
                   c.ListBox1.Items.Add("river")
                   ' The open dialog last chose the film; cancelling it picks nothing.
                   c.学习记录RToolStripMenuItem.PerformClick()
                   c.打开学习记录ToolStripMenuItem.PerformClick()
                   c.导入生词表ToolStripMenuItem.PerformClick()
                   c.Translate()
                   c.全部保存SToolStripMenuItem.PerformClick()
                   Assert.Equal(filmBytes, File.ReadAllBytes(film))
                   ' Converting film.wav would give CiKu_film.wav, as new.txt gave CiKu_new.txt;
                   ' its absence shows the earlier path was not used.
                   Assert.False(File.Exists(Path.Combine(folder, "CiKu_film.wav")))
                   Assert.Equal({"river"}, c.ListBox1.Items.Cast(Of String).ToArray())
                   ' The save dialog last chose another file; cancelling it writes nothing.
                   Dim words As String = Path.Combine(folder, "new.txt")
                   ' Button20 writes the word list to new.txt; Button19's dialog, cancelled, must
                   ' not write the record over it.
                   Ui.ChooseFile(c.SaveFileDialog1, words)
                   c.Button20.PerformClick()
                   c.Button19.PerformClick()
                   Assert.Equal({"river"}, File.ReadAllLines(words))
                   Dim record As String = Path.Combine(folder, "study.xml")
                   ' The record is saved once; the two word-list saves after it are cancelled and
                   ' must leave it as it is.
                   Ui.ChooseFile(c.SaveFileDialog1, record)
                   c.Button19.PerformClick()
                   Dim saved As String = File.ReadAllText(record)
                   c.Button20.PerformClick()
                   c.保存生词NToolStripMenuItem.PerformClick()
                   Assert.Equal(saved, File.ReadAllText(record))
               End Sub)
    End Sub

    <Fact>
    Public Sub SubtitleParsers()
        Ui.Run(Sub()
                   ' A title tag, three timed lines and one line whose tag is not a time.
                   Dim lrc As String = "[ti:song]" & vbLf & "[00:01.00]First line here" & vbLf & "[00:04.50]Second line here" & vbLf & "[00:08.25]Third line" & vbLf & "[xx:00.00]not a tag" & vbLf
                   Dim bad As String = "1" & vbLf & "00:00:05,000 --> 00:00:04,000" & vbLf & "Backwards" & vbLf & vbLf &
                                       "2" & vbLf & "00:00:06,000 --> 00:00:07,000" & vbLf & "Kept" & vbLf & "two lines" & vbLf & vbLf
                   Dim folder As String = Ui.NewLibrary("a.lrc", lrc, "bad.srt", bad, "other.srt", "1" & vbLf & "00:00:01,100 --> 00:00:03,000" & vbLf & "Off" & vbLf & vbLf)
                   Dim c As SyraTo.Form1_mci1 = Forms.Form1_mci1
                   c.Show()
                   c.subtitle1_in(Path.Combine(folder, "a.lrc"))
                   ' 2 sentences are counted; sentence 2 is "Second line here", which starts at
                   ' 4.50.
                   Assert.Equal("共2句", c.Label3.Text)
                   c.TextBox2.Text = "2"
                   c.Button3.PerformClick()
                   Assert.Equal("Second line here", c.RichTextBox1.Text)
                   ' Button4 plays sentence 2 from its 4.5 start.
                   c.Button4.PerformClick()
                   Assert.InRange(c.AxWindowsMediaPlayer1.Ctlcontrols.currentPosition, 4.5, 5.0)
                   ' A backwards time tag drops its block; text lines of a block are joined.
                   c.subtitle1_in(Path.Combine(folder, "bad.srt"))
                   ' Block 1 runs from 5.0 back to 4.0 and is dropped, so the one sentence is
                   ' block 2, its two lines joined with nothing between.
                   Assert.Equal("共1句", c.Label3.Text)
                   c.TextBox2.Text = "1"
                   c.Button3.PerformClick()
                   Assert.Equal("Kepttwo lines", c.RichTextBox1.Text)
                   ' The last caption counts when the file ends right after its text.
                   File.WriteAllText(Path.Combine(folder, "last.srt"), "1" & vbLf & "00:00:01,000 --> 00:00:02,000" & vbLf & "Only line")
                   ' last.srt ends right after its text, with no line feed.
                   c.subtitle1_in(Path.Combine(folder, "last.srt"))
                   Assert.Equal("共1句", c.Label3.Text)
                   c.Button3.PerformClick()
                   Assert.Equal("Only line", c.RichTextBox1.Text)
                   ' A second subtitle whose times differ does not match.
                   c.subtitle1_in(Path.Combine(folder, "bad.srt").Replace("bad.srt", "a.lrc"))
                   ' other.srt holds one caption starting at 1.100, which does not line up with
                   ' a.lrc, so a message reports the failure and RichTextBox2 is hidden.
                   c.subtitle2_in(Path.Combine(folder, "other.srt"))
                   Assert.Equal("字幕二未匹配成功！", Ui.Messages.Last())
                   Assert.False(c.RichTextBox2.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub GetHashIsTheSha1AsMediaFileInComparesIt()
        Ui.Run(Sub()
                   Dim folder As String = Ui.NewLibrary("abc.txt", "abc")
                   ' getHash returns a 40-digit lowercase hex string for the file's bytes, here
                   ' the three characters abc.
                   Assert.Equal("a9993e364706816aba3e25717850c26c9cd0d89d", Forms.mainWindow.getHash(Path.Combine(folder, "abc.txt")))
               End Sub)
    End Sub
End Class
