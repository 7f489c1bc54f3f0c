' Saves and restores a study session for subtitled media and handles the form's subtitle controls.
' The XML record holds the player URL, every subtitle entry in srtArray and the new-word list in
' ListBox1. The form shares state across handlers: srtArray, doc, originalFile, ListBox1 and the
' two context menus. Sentences are treated as entries 1 to Length-1: the navigation buttons stay
' in that range and the "共N句" labels show Length-1. A sentence is played by seeking to timeBegin
' and arming Timer2 for its duration. Timer2 then pauses the player. The helpers at the end read
' and write plain word lists and two-line dictionary files.
Imports System.IO
Imports System.Xml
Partial Public Class Form1_mci1

    ''' <summary>
    ''' Rebuilds the whole record into doc each time, because LoadXml replaces any tree kept from an
    ''' earlier load, so a save never mixes in old nodes.
    ''' </summary>
    Private Sub 全部保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全部保存SToolStripMenuItem.Click

        doc.LoadXml("<?xml version=""1.0"" encoding=""utf-8""?><mentorBob4file xmlns=""http://tempuri.org/mentorBob4.xsd""></mentorBob4file>")


        Dim mentorBob4file As XmlElement = doc.DocumentElement

        Dim mediaFile As XmlElement
        ' Children share the root's namespace; elements are found again by tag name only.
        mediaFile = doc.CreateElement("mediaFile", "http://tempuri.org/mentorBob4.xsd")
        ' The player URL is stored so that loading a record can reopen the same media.
        mediaFile.InnerText = AxWindowsMediaPlayer1.URL
        mentorBob4file.AppendChild(mediaFile)

        Dim scripts As XmlElement
        scripts = doc.CreateElement("scripts", "http://tempuri.org/mentorBob4.xsd")
        Dim script As XmlElement
        Dim wordIndex As XmlElement
        Dim marked As XmlElement
        Dim word As XmlElement
        Dim word2 As XmlElement
        Dim timeBegin As XmlElement
        Dim timeEnd As XmlElement

        ' Every entry is written, including index 0, so loading reproduces both the array length
        ' and the 1-based sentence numbering.
        For i As Integer = 0 To srtArray.Length - 1
            script = doc.CreateElement("script", "http://tempuri.org/mentorBob4.xsd")
            wordIndex = doc.CreateElement("wordIndex", "http://tempuri.org/mentorBob4.xsd")
            marked = doc.CreateElement("marked", "http://tempuri.org/mentorBob4.xsd")
            word = doc.CreateElement("word", "http://tempuri.org/mentorBob4.xsd")
            word2 = doc.CreateElement("word2", "http://tempuri.org/mentorBob4.xsd")
            timeBegin = doc.CreateElement("timeBegin", "http://tempuri.org/mentorBob4.xsd")
            timeEnd = doc.CreateElement("timeEnd", "http://tempuri.org/mentorBob4.xsd")

            wordIndex.InnerText = srtArray(i).wordIndex
            ' marked is written through an implicit conversion to text, giving "True" or "False".
            ' The loader converts that text back the same way.
            marked.InnerText = srtArray(i).marked
            word.InnerText = srtArray(i).word
            word2.InnerText = srtArray(i).word2
            timeBegin.InnerText = srtArray(i).timeBegin
            timeEnd.InnerText = srtArray(i).timeEnd
            ' The child order must stay wordIndex, marked, word, word2, timeBegin, timeEnd,
            ' because the loader reads the children by position (ChildNodes(0) to ChildNodes(5)).
            script.AppendChild(wordIndex)
            script.AppendChild(marked)
            script.AppendChild(word)
            script.AppendChild(word2)
            script.AppendChild(timeBegin)
            script.AppendChild(timeEnd)
            scripts.AppendChild(script)
        Next
        mentorBob4file.AppendChild(scripts)


        Dim newWords As XmlElement
        newWords = doc.CreateElement("newWords", "http://tempuri.org/mentorBob4.xsd")
        Dim newWord As XmlElement
        For i As Integer = 0 To ListBox1.Items.Count - 1
            newWord = doc.CreateElement("newWord", "http://tempuri.org/mentorBob4.xsd")
            newWord.InnerText = ListBox1.Items(i).ToString
            newWords.AppendChild(newWord)
        Next
        mentorBob4file.AppendChild(newWords)

        ' After a record has been loaded, originalFile is set and saving overwrites that file
        ' without asking. Otherwise the user picks a name, and cancelling writes nothing.
        If originalFile <> "" Then
            doc.Save(originalFile)
            MsgBox("已经将学习记录保存到" & vbCr & originalFile)
        Else
            '将学习记录保存为XML文件
            SaveFileDialog1.Title = "学习记录将保存为XML文件，请取名"
            SaveFileDialog1.Filter = "XML文件(*.xml)|*.xml"
            SaveFileDialog1.DefaultExt = "xml"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            doc.Save(SaveFileDialog1.FileName)
            MsgBox("已经将学习记录保存到" & vbCr & SaveFileDialog1.FileName)

        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '文字是空的，就不要
        '文字已经有在表中的不要
        If RichTextBox1.SelectedText <> Nothing Then

            Dim temp As String
            temp = RichTextBox1.SelectedText.Trim
            If ListBox1.Items.Count > 0 Then
                For i As Integer = 0 To ListBox1.Items.Count - 1
                    ' Any existing entry equal to the trimmed selection stops the handler, which
                    ' keeps the new-word list free of exact duplicates.
                    If ListBox1.Items(i) = temp Then
                        Exit Sub
                    End If

                Next
            End If
            ListBox1.Items.Add(temp)
        End If

    End Sub

    ''' <summary>
    ''' Plays the first sentence listed in ContextMenuStrip1, which the hover handler fills with the
    ''' sentences that contain the selected word.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim it As String = Nothing
        Dim i As Integer = 0
        If ListBox1.Items.Count = 0 Or ContextMenuStrip1.Items.Count = 0 Then Exit Sub
        it = ContextMenuStrip1.Items.Item(0).Text
        ' Items read "第N句". Taking from index 1 up to 句 yields N. For example, "第12句" has 句 at
        ' index 3, so Substring(1, 2) gives "12".
        i = CInt(it.Substring(1, it.IndexOf("句") - 1))
        playTheSentence(srtArray, i)
    End Sub

    ''' <summary>
    ''' playTheSentence arms this timer for one sentence's length. The first tick pauses playback
    ''' and disables the timer, so it fires once per sentence played.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        Timer2.Enabled = False
    End Sub

    Private Sub 媒体文件MToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 媒体文件MToolStripMenuItem.Click
        '媒体文件
        Try
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The two subtitle menu items are enabled only after a media file has been chosen
            ' here.
            AxWindowsMediaPlayer1.URL = OpenFileDialog1.FileName
            字幕文件ToolStripMenuItem.Enabled = True
            字幕文件二SToolStripMenuItem.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub 字幕文件ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 字幕文件ToolStripMenuItem.Click
        '字幕文件
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            srtFilename = OpenFileDialog1.FileName
            Dim temp As String
            ' The extension is the three characters after the last dot, in any case. Fewer than
            ' three characters makes Substring throw, which the Catch reports.
            temp = srtFilename.Substring(srtFilename.LastIndexOf(".") + 1, 3).ToLower
            ' For example, "song.LRC" gives "lrc" after ToLower.
            If temp = "lrc" Then
                '用户选了一个.lrc文件，转成srt文件
                lrcFilename = srtFilename
                ' Both formats use the same two-step order: a counting call on the file, then a
                ' reading call that fills srtArray, which is passed by reference.
                countLrc(lrcFilename, srtArray)

                readLrcFile(lrcFilename, srtArray)
            Else
                If temp = "srt" Then
                    countSrtFile(srtFilename, srtArray)
                    readSrtFile(srtFilename, srtArray)
                End If


            End If
            RichTextBox1.Visible = True
            showLyric1Button.Visible = False
            hideLyric1Button.Visible = True
            ' Shows Length-1 because entry 0 is outside the sentence range. An array of 11 entries
            ' displays "共10句".
            Label3.Text = "共" & srtArray.Length - 1 & "句"
            Label19.Text = Label3.Text
            Label7.Text = "共" & srtArray.Length - 1 & "句"
            Label14.Text = Label3.Text
            Timer1.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    
    Private Sub AxWindowsMediaPlayer1_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        If AxWindowsMediaPlayer1.playState() = WMPLib.WMPPlayState.wmppsPlaying Then
            '存在缺陷：一旦播放状态变了之后，代码就执行。但事实上只能有3种变化：播放、暂停、停止。也只有播放的时候要显示字幕。但执行了3次。
            If srtFilename <> Nothing Or originalFile IsNot Nothing Then
                displaySrt()
            End If

            Timer1.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub 退出ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出ToolStripMenuItem.Click
        End
    End Sub


    Private Sub 字幕文件二SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 字幕文件二SToolStripMenuItem.Click


        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            srt2Filename = OpenFileDialog1.FileName

            ' The second subtitle file is always parsed as srt, whatever its extension, into
            ' srtArray2. The second text box is shown only when matchUpSrt2 reports a match.
            countSrtFile(srt2Filename, srtArray2)
            readSrtFile(srt2Filename, srtArray2)
            '调入两个字幕表，看看能否彼此匹配。
            If matchUpSrt2(srtArray, srtArray2) Then
                MsgBox("字幕二调入且匹配成功！")
                RichTextBox2.Visible = True
                showLyric2Button.Visible = False
                hideLyric2Button.Visible = True
            Else
                MsgBox("字幕二未匹配成功！")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
 

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '播放某句
        If srtArray IsNot Nothing AndAlso TextBox2.Text <> "" AndAlso CInt(TextBox2.Text) >= 1 AndAlso CInt(TextBox2.Text) < srtArray.Length Then
            ' Timer2 is not armed here, so playback continues past the end of the sentence.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = srtArray(CInt(TextBox2.Text)).timeBegin
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If TextBox2.Text <> "" And RichTextBox1.Text <> "" Then


            ' The flag changes only while the rich text box still shows exactly that sentence's
            ' text.
            If srtArray(CInt(TextBox2.Text)).word = RichTextBox1.Text Then
                If CheckBox2.Checked Then
                    srtArray(CInt(TextBox2.Text)).marked = True
                ElseIf CheckBox2.Checked = False Then
                    srtArray(CInt(TextBox2.Text)).marked = False
                End If
            End If

            ' The marked-sentence menu is rebuilt from scratch after each change, so it always
            ' mirrors the current marked flags.
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item In srtArray
                ' i advances in step with the For Each, so srtArray(i) is the entry that item was
                ' taken from.
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next


        End If
    End Sub

    ''' <summary>
    ''' The clicked item is found by hit-testing at x = 80 and at the mouse Y relative to the menu's
    ''' top, not through e.ClickedItem.
    ''' </summary>
    Private Sub ContextMenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Dim x As Integer = 0
        Dim y As Integer = 0
        Dim it As String = Nothing
        Dim i As Integer = 0
        x = 80
        y = System.Windows.Forms.Control.MousePosition.Y - ContextMenuStrip1.Top
        it = ContextMenuStrip1.GetItemAt(x, y).Text
        ' Same "第N句" parsing as in Button1_Click; "第7句" gives 7.
        i = CInt(it.Substring(1, it.IndexOf("句") - 1))

        playTheSentence(srtArray, i)
    End Sub
    Private Sub playTheSentence(ByRef srtArray() As Form_mci2.wordAndTime, ByVal indexOfTheArray As Integer)
        ' Times are in seconds and Interval is in milliseconds. For example, 12.5 to 15.25 gives
        ' 2.75 s, which becomes 2750. A duration under one millisecond gives an interval below 1,
        ' and Timer rejects that.
        Timer2.Interval = CInt((srtArray(indexOfTheArray).timeEnd - srtArray(indexOfTheArray).timeBegin) * 1000)
        Timer2.Enabled = True
        AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = srtArray(indexOfTheArray).timeBegin
        AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub
    ''' <summary>
    ''' Jumps to sentence 1 and syncs the four number boxes with it. Pink backgrounds show that the
    ''' sentence is marked.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If TextBox2.Text <> "" And srtArray IsNot Nothing Then
            TextBox2.Text = "1"
            TextBox1.Text = "1"
            TextBox3.Text = "1"
            TextBox4.Text = "1"
            RichTextBox1.Text = srtArray(1).word
            RichTextBox5.Text = srtArray(1).word
            CheckBox2.Checked = srtArray(1).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
            End If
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

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If TextBox2.Text <> "" And srtArray IsNot Nothing Then
            ' The last sentence is Length-1. For an array of 11 entries, every box is set to "10".
            TextBox2.Text = CStr(srtArray.Length - 1)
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

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Stops at "1" by string comparison. For example, "5" becomes "4".
        If TextBox2.Text <> "" And TextBox2.Text <> "1" And srtArray IsNot Nothing Then
            TextBox2.Text = CStr(CInt(TextBox2.Text) - 1)
            TextBox1.Text = TextBox2.Text
            TextBox3.Text = TextBox2.Text
            TextBox4.Text = TextBox2.Text
            RichTextBox1.Text = srtArray(CInt(TextBox2.Text)).word
            RichTextBox5.Text = RichTextBox1.Text
            CheckBox2.Checked = srtArray(CInt(TextBox2.Text)).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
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

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Stops when the text equals Length-1 as a string. With 11 entries, "10" is a no-op and
        ' "9" becomes "10".
        If srtArray IsNot Nothing AndAlso TextBox2.Text <> "" AndAlso TextBox2.Text <> CStr(srtArray.Length - 1) Then
            TextBox2.Text = CStr(CInt(TextBox2.Text) + 1)
            TextBox1.Text = TextBox2.Text
            TextBox3.Text = TextBox2.Text
            TextBox4.Text = TextBox2.Text
            RichTextBox1.Text = srtArray(CInt(TextBox2.Text)).word
            RichTextBox5.Text = RichTextBox1.Text
            CheckBox2.Checked = srtArray(CInt(TextBox2.Text)).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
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

    Private Sub ContextMenuStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip2.ItemClicked
        Dim x As Integer = 80
        Dim y As Integer = 0
        Dim it As String = Nothing
        Dim i As Integer = 0

        y = System.Windows.Forms.Control.MousePosition.Y - ContextMenuStrip2.Top
        it = ContextMenuStrip2.GetItemAt(x, y).Text
        ' Plays the sentence first, then hands the shared thisOne and sentence fields to the two
        ' display routines.
        i = CInt(it.Substring(1, it.IndexOf("句") - 1))
        '播放
        playTheSentence(srtArray, i)
        '显示
        get4sentence(thisOne, sentence1, sentence2, sentence3)
        put4sentencesON(thisOne, sentence1, sentence2, sentence3)

    End Sub

    Private Sub 添加全部单词ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 添加全部单词ToolStripMenuItem.Click
        ' Does nothing until subtitles or a record have filled srtArray.
        If srtArray IsNot Nothing Then
            addAllWords(srtArray)
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ListBox1.SelectedItem IsNot Nothing Then ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub

    Private Sub 学习记录RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 学习记录RToolStripMenuItem.Click

        Try
            打开ToolStripMenuItem.Enabled = False
            '读入以前的学习记录
            OpenFileDialog1.Title = "打开以前保存的XML格式的学习记录"
            OpenFileDialog1.Filter = "XML文件(*.xml)|*.xml"
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            ' The path kept here is the one the save-all handler later overwrites without asking.
            originalFile = OpenFileDialog1.FileName
            If originalFile = "" Then Exit Sub
            '>>复原scripts
            doc.Load(originalFile)

            '>>复原mediaFile
            Dim mediaFile As XmlNodeList = doc.GetElementsByTagName("mediaFile")
            AxWindowsMediaPlayer1.URL = mediaFile(0).InnerText

            '>>复原scripts数组，有多少个script，创建相应数量的一个数组
            Dim scripts As XmlNodeList = doc.GetElementsByTagName("script")
            Dim numberOfScripts As Integer = scripts.Count
            ' Sized to the number of script elements. Eleven scripts give indices 0 to 10,
            ' matching what was saved.
            ReDim srtArray(numberOfScripts - 1)
            Dim i As Integer = 0
            For i = 0 To numberOfScripts - 1
                ' Children are read by position, relying on the saver's order. Each text is
                ' converted implicitly to its field's type, so text that cannot convert throws and
                ' the Catch reports it.
                srtArray(i).wordIndex = scripts(i).ChildNodes(0).InnerText
                srtArray(i).marked = scripts(i).ChildNodes(1).InnerText
                srtArray(i).word = scripts(i).ChildNodes(2).InnerText
                srtArray(i).word2 = scripts(i).ChildNodes(3).InnerText
                srtArray(i).timeBegin = scripts(i).ChildNodes(4).InnerText
                srtArray(i).timeEnd = scripts(i).ChildNodes(5).InnerText
            Next

            '生词表newWords
            Dim newWords As XmlNodeList = doc.GetElementsByTagName("newWord")
            Dim numberOfnewWords As Integer = newWords.Count
            ListBox1.Items.Clear()
            For i = 0 To numberOfnewWords - 1
                ListBox1.Items.Add(newWords(i).InnerText)
            Next

            '显示被标记的行
            ContextMenuStrip2.Items.Clear()
            ' Rebuilds the marked-sentence menu with the same "第N句" text used by CheckBox2_Click.
            For i = 0 To srtArray.Length - 1
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
            Next

            If srtArray IsNot Nothing Then
                RichTextBox1.Visible = True
                showLyric1Button.Visible = False
                hideLyric1Button.Visible = True
            End If
            ' Set to True on every successful load, whether or not the word2 entries hold text.
            secondSubtitleMatched = True

            Label3.Text = "共" & srtArray.Length - 1 & "句"
            Label19.Text = Label3.Text
            Label7.Text = "共" & srtArray.Length - 1 & "句"
            Label14.Text = Label7.Text
            ' Timer3's tick enables Timer1 and then disables itself, so Timer1 starts one Timer3
            ' interval after loading rather than at once.
            Timer3.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer1.Enabled = True
        Timer3.Enabled = False

    End Sub

    ''' <summary>
    ''' Writes one word per line in UTF-8, replacing any existing file. An empty list does nothing.
    ''' </summary>
    Private Sub 保存生词NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存生词NToolStripMenuItem.Click
        Try
            '保存生词
            If ListBox1.Items.Count > 0 Then
                SaveFileDialog1.Title = "生词表将保存为TXT文件，请取名"
                SaveFileDialog1.Filter = "TXT文件(*.txt)|*.txt"
                SaveFileDialog1.DefaultExt = "txt"
                If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim filename As String = SaveFileDialog1.FileName

                If filename = "" Then Exit Sub
                Dim i As Integer = 0
                Dim streamWriter As StreamWriter

                streamWriter = New StreamWriter(filename, False, System.Text.Encoding.UTF8)
                For i = 0 To ListBox1.Items.Count - 1
                    streamWriter.WriteLine(ListBox1.Items(i).ToString)
                Next
                streamWriter.Close()
                MsgBox("已经将生词保存到" & vbCr & filename)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Rebuilds ContextMenuStrip1 on each hover. Contains is an ordinal, case-sensitive substring
    ''' test, so "cat" also lists sentences containing "category" but not "Cat".
    ''' </summary>
    Private Sub Button1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.MouseHover
        '若生词表中有单词，弹出所有的相关句子
        '弹出菜单，列出已调入的字幕中包含该单词的所有句子(第几句)
        '用户从该菜单中选中一个句子后,播放这个句子
        If ListBox1.SelectedItem IsNot Nothing Then
            ContextMenuStrip1.Items.Clear()
            Dim theWord As String = ListBox1.SelectedItem.ToString
            For i = 0 To srtArray.Length - 1
                ' Entries whose word is Nothing or empty are skipped; comparing with Nothing
                ' treats both as "".
                If srtArray(i).word <> Nothing Then
                    If srtArray(i).word.Contains(theWord) Then
                        ContextMenuStrip1.Items.Add("第" & srtArray(i).wordIndex & "句")
                    End If
                End If
            Next

        End If


    End Sub

    Private Sub 删除全部生词ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除全部生词ToolStripMenuItem.Click
        ListBox1.Items.Clear()
    End Sub


    '将words2translate中的项，用dictionary翻译，返回在targetArray中
    Private Sub translateWords(ByVal words2translate() As String, ByVal dictionary() As word, ByRef targetArray() As word, ByRef wordsLeft() As String)
        Dim i As Integer = 0
        ReDim targetArray(words2translate.Length - 1)
        ReDim wordsLeft(words2translate.Length - 1)

        Dim found As Boolean = False
        Dim j As Integer
        For i = 0 To words2translate.Length - 1
            '尝试翻译
            If words2translate(i) IsNot Nothing And words2translate(i) <> "" Then
                For j = 0 To dictionary.Length - 1
                    '如果dictionary中的外语项内容为空，不予考虑
                    If Not dictionary(j).foreign Is Nothing And dictionary(j).foreign <> "" Then
                        If words2translate(i).ToUpper = dictionary(j).foreign.Trim.ToUpper Then
                            targetArray(i).foreign = dictionary(j).foreign
                            targetArray(i).local = dictionary(j).local
                            found = True
                        End If
                    End If

                Next

                ' Unmatched words go into wordsLeft at their own index, so both output arrays have
                ' gaps where the other one holds the word.
                If Not found Then
                    wordsLeft(i) = words2translate(i)
                End If

                ' Reset for each word, so one match does not carry over to the next word.
                found = False
            End If

        Next
    End Sub


    ''' <summary>
    ''' Reads exactly array.Length lines, so the caller must size the array first, for example with
    ''' countLines. Once the file runs out, ReadLine returns Nothing for the remaining slots.
    ''' </summary>
    Private Sub readWordsFile(ByVal filename As String, ByRef array() As String)
        Dim i As Integer = 0
        Dim streamReader As New StreamReader(filename, System.Text.Encoding.Default)
        For i = 0 To array.Length - 1
            array(i) = streamReader.ReadLine
        Next
        streamReader.Close()
    End Sub

    ''' <summary>
    ''' Each entry takes two lines, foreign then local, so a file of 2N lines fills N entries.
    ''' </summary>
    Private Sub readDictionaryFile(ByRef filename As String, ByRef array() As word)
        Dim i As Integer = 0
        Dim streamReader As New StreamReader(filename, System.Text.Encoding.UTF8)
        For i = 0 To array.Length - 1
            array(i).foreign = streamReader.ReadLine
            array(i).local = streamReader.ReadLine
        Next
        streamReader.Close()
    End Sub

    Private Sub countLines(ByRef filename As String, ByRef array() As String)
        Dim numberOfLines As Integer = 0

        Dim streamReader As New StreamReader(filename, System.Text.Encoding.Default)
        Do While streamReader.Peek <> -1
            streamReader.ReadLine()
            numberOfLines = numberOfLines + 1
        Loop
        streamReader.Close()
        ' ReDim array(n) makes n+1 slots. A 10-line file gives 11 slots, and readWordsFile then
        ' leaves the last slot Nothing.
        ReDim array(numberOfLines)
    End Sub

    ''' <summary>
    ''' Writes the same two-line pairs that readDictionaryFile reads back. Entries whose foreign is
    ''' Nothing, such as words translateWords could not match, are skipped.
    ''' </summary>
    Private Sub writeWords2file(ByVal array() As word, ByVal filename As String)
        Dim i As Integer = 0
        Dim streamWriter As StreamWriter

        streamWriter = New StreamWriter(filename, False, System.Text.Encoding.UTF8)
        For i = 0 To array.Length - 1
            If array(i).foreign IsNot Nothing Then
                streamWriter.WriteLine(array(i).foreign)
                streamWriter.WriteLine(array(i).local)
            End If
        Next
        streamWriter.Close()
    End Sub

End Class
