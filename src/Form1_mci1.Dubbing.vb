' Drives dictation and dubbing over srtArray, whose entries carry the sentence text (word, word2),
' a review flag (marked), a label number (wordIndex) and a time span in seconds (timeBegin,
' timeEnd). Text typed into RichTextBox4 is checked against RichTextBox1, which changes the score
' and the list of marked sentences and can move on to the next sentence. Recording and playback
' both seek AxWindowsMediaPlayer1 to a sentence's span. They run a timer sized to that span, and
' the timer's Tick stops the media and may chain to the next sentence. Both use AxMMControl1 to
' record or play recordDir\N.wav. The navigation buttons keep TextBox1 through TextBox4 on the
' same sentence number, from 1 up to srtArray.Length - 1.
Imports System.IO
Partial Public Class Form1_mci1

    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AxMMControl1 As AxMCI.AxMMControl
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox5 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

#Region "Class Variables"
    ''' <summary>
    ''' pronounce, sound and meaning are passed to Form1.getPronounceInfoFromNet and then read for
    ''' the labels and the player URL in ListBox1_SelectedValueChanged.
    ''' </summary>
    Public pronounce As String, sound As String
    Dim meaning As String
    ''' <summary>
    ''' The online word lookup runs only while this flag is True.
    ''' </summary>
    Dim online As Boolean
    ''' <summary>
    ''' Folder that holds one wave file per sentence, named by its number. Recording and the
    ''' playback area both stay blocked while it is Nothing.
    ''' </summary>
    Dim recordDir As String
    ''' <summary>
    ''' The sentence being dubbed, kept in a field so the timer Tick handlers can go on with it or
    ''' move past it after Button29's click has returned.
    ''' </summary>
    Dim currentSentenceNum As Integer
#End Region

    Structure word
        Dim foreign As String
        Dim local As String
    End Structure

    Private Sub RichTextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox4.TextChanged
        ' The answer is judged only once it is as long as the target, so partial typing is
        ' ignored. Clearing the box at the end raises this event again with length 0, which does
        ' nothing unless RichTextBox1 is empty too.
        If RichTextBox4.Text.Length = RichTextBox1.Text.Length Then
            If (RichTextBox4.Text = RichTextBox1.Text) Then
                PictureBox1.Image = My.Resources.Emoticon_smile
                ' Score goes up by one for each right answer and down by one for each wrong one,
                ' kept as the label text.
                Label9.Text = CInt(Label9.Text) + 1

                If CheckBox6.Checked Then
                    ' With CheckBox6 on, a sentence typed correctly drops off the review list. The
                    ' index comes from TextBox3.
                    srtArray(CInt(TextBox3.Text)).marked = False
                End If


                ' The menu is rebuilt from nothing each time, so it lists just the sentences
                ' marked now, each labeled by its wordIndex, with no duplicates left over from
                ' earlier answers.
                ContextMenuStrip2.Items.Clear()
                Dim entry As Integer = 0
                For entry = 0 To srtArray.Length - 1
                    If srtArray(entry).marked Then
                        ContextMenuStrip2.Items.Add("第" & srtArray(entry).wordIndex & "句")
                    End If
                Next


                If CheckBox5.Checked Then
                    ' Maps the selected radio button to the repeat count for
                    ' displayTheCoveredSentence: RadioButton4 gives 1, RadioButton3 gives 2,
                    ' RadioButton5 through RadioButton11 give 3 through 9, and none selected gives
                    ' 0.
                    Dim repeatNum As Integer = -1
                    If RadioButton3.Checked Then
                        repeatNum = 2
                    ElseIf RadioButton4.Checked Then
                        repeatNum = 1
                    ElseIf RadioButton5.Checked Then
                        repeatNum = 3
                    ElseIf RadioButton6.Checked Then
                        repeatNum = 4
                    ElseIf RadioButton7.Checked Then
                        repeatNum = 5
                    ElseIf RadioButton8.Checked Then
                        repeatNum = 6
                    ElseIf RadioButton9.Checked Then
                        repeatNum = 7
                    ElseIf RadioButton10.Checked Then
                        repeatNum = 8
                    ElseIf RadioButton11.Checked Then
                        repeatNum = 9
                    Else
                        repeatNum = 0
                    End If
                    ' Advances only from 1 through Length - 2, so the +1 lands no further than the
                    ' last index. For example, with Length 11, sentence 9 moves to 10, while
                    ' sentence 10 is never stepped to 11.
                    If (Int(TextBox3.Text) >= 1 And Int(TextBox3.Text) <= srtArray.Length - 2) Then
                        ' TextBox3 is raised first, so playTheSentence and the covered display
                        ' below both use the new number.
                        TextBox3.Text = CInt(TextBox3.Text) + 1
                        playTheSentence(srtArray, CInt(TextBox3.Text))

                        Dim theNextSentence As String = srtArray(CInt(TextBox3.Text)).word
                        RichTextBox3.Text = displayTheCoveredSentence(theNextSentence, repeatNum)
                        RichTextBox4.Focus()
                    End If
                End If

            Else
                PictureBox1.Image = My.Resources.Emoticon_sad

                ' A wrong full-length answer costs a point.
                Label9.Text = CInt(Label9.Text) - 1

                If CheckBox7.Checked Then
                    ' With CheckBox7 on, a missed sentence is flagged for review.
                    srtArray(CInt(TextBox3.Text)).marked = True

                End If

                ContextMenuStrip2.Items.Clear()
                Dim entry As Integer = 0
                For entry = 0 To srtArray.Length - 1
                    If srtArray(entry).marked Then
                        ContextMenuStrip2.Items.Add("第" & srtArray(entry).wordIndex & "句")
                    End If
                Next

                If CheckBox5.Checked Then
                    Dim repeatNum As Integer = -1
                    If RadioButton3.Checked Then
                        repeatNum = 2
                    ElseIf RadioButton4.Checked Then
                        repeatNum = 1
                    ElseIf RadioButton5.Checked Then
                        repeatNum = 3
                    ElseIf RadioButton6.Checked Then
                        repeatNum = 4
                    ElseIf RadioButton7.Checked Then
                        repeatNum = 5
                    ElseIf RadioButton8.Checked Then
                        repeatNum = 6
                    ElseIf RadioButton9.Checked Then
                        repeatNum = 7
                    ElseIf RadioButton10.Checked Then
                        repeatNum = 8
                    ElseIf RadioButton11.Checked Then
                        repeatNum = 9
                    Else
                        repeatNum = 0
                    End If
                    If (Int(TextBox3.Text) >= 1 And TextBox3.Text <= srtArray.Length - 1) Then
                        ' On a miss the same sentence is played and covered again instead of
                        ' moving on.
                        playTheSentence(srtArray, CInt(TextBox3.Text))

                        Dim theCurrentSentence As String = srtArray(CInt(TextBox3.Text)).word
                        RichTextBox3.Text = displayTheCoveredSentence(theCurrentSentence, repeatNum)
                        RichTextBox4.Focus()
                    End If
                End If

            End If
            ' Emptying the input readies it for the next attempt, whether the sentence changed or
            ' not.
            RichTextBox4.Clear()
        End If
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' Button24 and Button25 swap places so that just one of them is shown, hiding or showing
        ' RichTextBox3.
        Button24.Visible = False
        RichTextBox3.Visible = False
        Button25.Visible = True
    End Sub


    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Button25.Visible = False
        RichTextBox3.Visible = True
        Button24.Visible = True
    End Sub
    '----------------------------
    Private Sub BeginRecord(ByVal strWaveFile As String)
        ' FileName must be set before Open, because StopRecord's Save writes to the file named at
        ' Open. Open has to come before Record on the same device.
        With AxMMControl1
            .Notify = False
            .Wait = True
            .Shareable = False
            .DeviceType = "WaveAudio"
            .FileName = strWaveFile

            .Command = "Open"
            .Command = "Record"
        End With

        ' Label15 stays visible as the recording indicator until StopRecord hides it.
        Label15.Visible = True
        Label16.Text = "正在录音……"
    End Sub

    Private Sub StopRecord()
        With AxMMControl1
            ' Recording stops first; Save then writes it to the FileName given at Open and has to
            ' come before Close, which releases the device for the next Open.
            .Command = "Stop"
            .Command = "Save"
            .Command = "Close"
        End With
        Label15.Visible = False
        Label16.Text = "红灯亮时开始录音"
    End Sub
    Private Sub playRecord(ByVal waveFileName As String)
        ' Opens the wave file and plays it through the same control that records. The device stays
        ' open until stopPlay closes it, so it must be closed before the next Open.
        With AxMMControl1
            .Notify = False
            .Wait = True
            .Shareable = False
            .DeviceType = "WaveAudio"
            .FileName = waveFileName
            .Command = "open"
            .Command = "play"

        End With
    End Sub

    Private Sub stopPlay()
        With AxMMControl1
            ' Stop comes before Close, and Close frees the device for the next recording or
            ' playback.
            .Command = "Stop"
            .Command = "Close"
        End With

    End Sub


    Private Sub deleteCurrentSentence(ByVal sentenceIndex As String)
        ' Uses the same recordDir\N.wav naming as recording and playback, so this removes exactly
        ' one sentence's take.
        Dim waveFile As String = recordDir + "\" + sentenceIndex + ".wav"
        File.Delete(waveFile)

    End Sub
    Private Sub recordCurrentSentence(ByVal sentenceIndex As String)
        ' Each sentence number maps to its own file, so recording a sentence again replaces its
        ' take.
        Dim waveFile As String = recordDir + "\" + sentenceIndex + ".wav"

        Dim recorderTime As Double
        ' The span in seconds becomes milliseconds for the timer. For example, timeBegin 12.5 and
        ' timeEnd 15.0 give 2500 ms. The timer only accepts an interval of at least 1, so timeEnd
        ' has to exceed timeBegin.
        recorderTime = (srtArray(sentenceIndex).timeEnd - srtArray(sentenceIndex).timeBegin) * 1000
        RecorderTimer.Interval = recorderTime
        RecorderTimer.Enabled = True
        ' The video plays muted over the sentence's span while the recording runs, and
        ' RecorderTimer_Tick ends both when the span has passed.
        AxWindowsMediaPlayer1.settings.mute = True
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = srtArray(sentenceIndex).timeBegin
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        BeginRecord(waveFile)

    End Sub

    Private Sub playCurrentRecording(ByVal sentenceIndex As String)
        Dim waveFile As String = recordDir + "\" + sentenceIndex + ".wav"

        Dim recorderTime As Double
        ' playRecTimer is given the same span length, so playback stops where the sentence ends.
        recorderTime = (srtArray(sentenceIndex).timeEnd - srtArray(sentenceIndex).timeBegin) * 1000
        playRecTimer.Interval = recorderTime
        playRecTimer.Enabled = True
        ' The saved take plays over muted video only when its file exists and RadioButton16 is
        ' selected. Otherwise the span plays with the video's own sound.
        If File.Exists(waveFile) And RadioButton16.Checked Then
            AxWindowsMediaPlayer1.settings.mute = True
            playRecord(waveFile)
        End If
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = srtArray(sentenceIndex).timeBegin
        AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub

    Private Sub playThenRecord(ByVal sentenceIndex As Integer)
        Dim recorderTime As Double
        ' The original plays unmuted for one span first. TimerPlayBeforeRecord_Tick then records
        ' the same span, so the whole turn lasts twice the sentence length.
        recorderTime = (srtArray(sentenceIndex).timeEnd - srtArray(sentenceIndex).timeBegin) * 1000
        TimerPlayBeforeRecord.Interval = recorderTime
        TimerPlayBeforeRecord.Enabled = True

        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = srtArray(sentenceIndex).timeBegin
        AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub
    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        ' Nothing happens until subtitles are loaded and the number box holds a number.
        If srtArray Is Nothing OrElse Not IsNumeric(TextBox4.Text) Then Exit Sub
        currentSentenceNum = CInt(TextBox4.Text.Trim())
        ' With no folder chosen, this click only asks for one, and recording starts on the next
        ' click.
        If recordDir <> Nothing Then
            ' CheckBox10 chooses between listening once before recording and recording straight
            ' away. RecorderTimer_Tick makes the same choice when chaining.
            If CheckBox10.Checked Then
                playThenRecord(currentSentenceNum)
            Else
                recordCurrentSentence(currentSentenceNum)
            End If
        Else
            MsgBox("请先设置保存录音文件的目录")
            FolderBrowserDialog1.ShowDialog()
            recordDir = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        If srtArray Is Nothing OrElse Not IsNumeric(TextBox4.Text) Then Exit Sub
        ' The trimmed text is passed as it stands and is used both as the array index and as the
        ' file name.
        playCurrentRecording(TextBox4.Text.Trim())
    End Sub


    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Sets the recording folder from the folder dialog.
        FolderBrowserDialog1.ShowDialog()
        recordDir = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        ' Jumps to sentence 1, the first one the navigation uses. All four number boxes are set
        ' together so every view shows the same sentence.
        If TextBox2.Text <> "" And srtArray IsNot Nothing Then
            TextBox2.Text = "1"
            TextBox1.Text = "1"
            TextBox3.Text = "1"
            TextBox4.Text = "1"

            RichTextBox1.Text = srtArray(1).word
            RichTextBox5.Text = srtArray(1).word
            CheckBox2.Checked = srtArray(1).marked
            ' Marked sentences are shown on a pink background and others on white, in every text
            ' view that shows them.
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
                RichTextBox5.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
                RichTextBox5.BackColor = Color.White
            End If

            ' RichTextBox2, which shows word2, is filled only while it is visible.
            If RichTextBox2.Visible Then
                RichTextBox2.Text = srtArray(1).word2
                If CheckBox2.Checked Then
                    RichTextBox2.BackColor = Color.Pink
                Else
                    RichTextBox2.BackColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        ' Steps back one sentence. The check against the text "1" stops it at the first sentence.
        If TextBox2.Text <> "" And TextBox2.Text <> "1" And srtArray IsNot Nothing Then
            TextBox2.Text = CInt(TextBox2.Text) - 1
            TextBox1.Text = TextBox2.Text
            TextBox3.Text = TextBox2.Text
            TextBox4.Text = TextBox2.Text

            RichTextBox1.Text = srtArray(CInt(TextBox2.Text)).word
            RichTextBox5.Text = RichTextBox1.Text

            CheckBox2.Checked = srtArray(CInt(TextBox2.Text)).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
                RichTextBox5.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
                RichTextBox5.BackColor = Color.White
            End If

            If RichTextBox2.Visible Then
                RichTextBox2.Text = srtArray(CInt(TextBox2.Text)).word2
                If CheckBox2.Checked Then
                    RichTextBox2.BackColor = Color.Pink
                Else
                    RichTextBox2.BackColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        ' Steps forward one sentence and stops when the text equals Length - 1; with Length 11 it
        ' stops at "10". AndAlso tests srtArray for Nothing before Length is read.
        If TextBox2.Text <> "" AndAlso srtArray IsNot Nothing AndAlso TextBox2.Text <> CStr(srtArray.Length - 1) Then
            TextBox2.Text = CInt(TextBox2.Text) + 1
            TextBox1.Text = TextBox2.Text
            TextBox3.Text = TextBox2.Text
            TextBox4.Text = TextBox2.Text

            RichTextBox1.Text = srtArray(CInt(TextBox2.Text)).word
            RichTextBox5.Text = RichTextBox1.Text
            CheckBox2.Checked = srtArray(CInt(TextBox2.Text)).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
                RichTextBox5.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
                RichTextBox5.BackColor = Color.White
            End If

            If RichTextBox2.Visible Then
                RichTextBox2.Text = srtArray(CInt(TextBox2.Text)).word2
                If CheckBox2.Checked Then
                    RichTextBox2.BackColor = Color.Pink
                Else
                    RichTextBox2.BackColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        If TextBox2.Text <> "" And srtArray IsNot Nothing Then
            ' Jumps to the last sentence, index Length - 1.
            TextBox2.Text = srtArray.Length - 1
            TextBox1.Text = TextBox2.Text
            TextBox3.Text = TextBox2.Text
            TextBox4.Text = TextBox2.Text

            RichTextBox1.Text = srtArray(CInt(TextBox2.Text)).word
            RichTextBox5.Text = RichTextBox1.Text

            CheckBox2.Checked = srtArray(CInt(TextBox2.Text)).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
                RichTextBox5.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
                RichTextBox5.BackColor = Color.White
            End If

            If RichTextBox2.Visible Then
                RichTextBox2.Text = srtArray(CInt(TextBox2.Text)).word2
                If CheckBox2.Checked Then
                    RichTextBox2.BackColor = Color.Pink
                Else
                    RichTextBox2.BackColor = Color.White
                End If
            End If
        End If
    End Sub

    Private Sub Button38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button38.Click
        ' Button38 and Button37 swap places to show or hide RichTextBox5.
        Button38.Hide()
        RichTextBox5.Visible = True
        Button37.Show()

    End Sub

    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        Button38.Show()
        RichTextBox5.Visible = False
        Button37.Hide()
    End Sub


    Private Sub RecorderTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecorderTimer.Tick
        ' Pauses the video, restores its sound and saves the take before the timer is turned off.
        ' Chaining then starts a fresh span, which turns the timer on again with the new interval.
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        AxWindowsMediaPlayer1.settings.mute = False
        StopRecord()
        RecorderTimer.Enabled = False
        ' Chaining goes on while CheckBox8 stays checked and stops after the last sentence.
        ' Button39 clears the box to end it once the current take finishes.
        If currentSentenceNum < srtArray.Length - 1 Then
            If CheckBox8.Checked Then
                currentSentenceNum = currentSentenceNum + 1
                If CheckBox10.Checked Then
                    playThenRecord(currentSentenceNum)
                Else
                    recordCurrentSentence(currentSentenceNum)
                End If

            End If
        End If

    End Sub

    Private Sub playRecTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles playRecTimer.Tick
        ' Ends one playback span. Playback goes on to the next sentence while CheckBox9 stays
        ' checked and the last sentence has not been reached, and Button32 clears the box.
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        AxWindowsMediaPlayer1.settings.mute = False
        stopPlay()
        playRecTimer.Enabled = False
        If CheckBox9.Checked And TextBox4.Text < srtArray.Length - 1 Then
            ' The box moves on with the chain, so the next tick plays the sentence after this one.
            TextBox4.Text = 1 + CDbl(TextBox4.Text)
            playCurrentRecording(TextBox4.Text)
        End If
    End Sub

    Private Sub TimerPlayBeforeRecord_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPlayBeforeRecord.Tick
        ' After the listening pass, the same sentence is recorded. recordCurrentSentence mutes the
        ' video again for the take.
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        TimerPlayBeforeRecord.Enabled = False
        recordCurrentSentence(currentSentenceNum)
    End Sub

    Private Sub GroupBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseClick
        ' Clicking the dubbing area turns its controls on and the playback controls off.
        enableGroupbox1()
    End Sub

    Private Sub GroupBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.MouseEnter
        ' The hints are shown only while the dubbing controls are disabled, meaning the other area
        ' is active.
        If Button29.Enabled = False Then
            ToolTip1.SetToolTip(GroupBox1, "点击激活这个区域")

            ToolTip1.SetToolTip(GroupBox2, "回放")
        End If
    End Sub

    Private Sub GroupBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseClick
        ' The playback area stays inactive until a recording folder exists.
        If recordDir = Nothing Then
            MsgBox("还未配音，请先配音")
        Else
            enableGroupbox2()
        End If
    End Sub

    Private Sub GroupBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.MouseEnter
        If Button31.Enabled = False Then
            ToolTip1.SetToolTip(GroupBox2, "点击激活这个区域")

            ToolTip1.SetToolTip(GroupBox1, "配音")
        End If

    End Sub
    Private Sub enableGroupbox1()
        ' enableGroupbox1 and enableGroupbox2 switch opposite sets of controls, so at any time
        ' just one area can be used.
        Button31.Enabled = False
        Button32.Enabled = False
        RadioButton15.Enabled = False
        RadioButton16.Enabled = False
        CheckBox9.Enabled = False
        Button29.Enabled = True
        Button39.Enabled = True
        CheckBox8.Enabled = True
        CheckBox10.Enabled = True

    End Sub
    Private Sub enableGroupbox2()
        Button31.Enabled = True
        Button32.Enabled = True
        RadioButton15.Enabled = True
        RadioButton16.Enabled = True
        CheckBox9.Enabled = True
        Button29.Enabled = False

        Button39.Enabled = False
        CheckBox8.Enabled = False
        CheckBox10.Enabled = False
    End Sub

    Private Sub Button39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button39.Click
        ' Stops a recording chain after the take in progress, since RecorderTimer_Tick checks this
        ' box before going on.
        CheckBox8.Checked = False
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        ' Clearing CheckBox9 ends the playback chain. The video is paused and the wave device
        ' closed straight away.
        CheckBox9.Checked = False
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        stopPlay()
    End Sub

    Private Sub ListBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedValueChanged
        ' Looks up the selected word in lower case only while online, then shows its sound and
        ' meaning and loads its pronunciation URL into the second player.
        If ListBox1.SelectedIndex <> -1 And online = True Then
            Form1.getPronounceInfoFromNet(ListBox1.Items(ListBox1.SelectedIndex).ToString().ToLower(), pronounce, sound, meaning)
            Label20.Text = sound
            Label21.Text = meaning
            AxWindowsMediaPlayer2.URL = pronounce
        End If
    End Sub

    Private Sub Button30_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' Plays the pronunciation loaded by the last word selection.
        AxWindowsMediaPlayer2.Ctlcontrols.play()
    End Sub
End Class
