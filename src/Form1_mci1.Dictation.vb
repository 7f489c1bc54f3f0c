' Loads and saves a study record as XML (a media path, the subtitle sentences with their marks and
' times, and a new-word list), exports the new-word list and runs it through a dictionary, filters
' an imported word list against the subtitle words, and drives a dictation drill that plays a
' numbered sentence and shows it with some words starred out. The fields are the shared state.
' studyRecordIn fills srtArray, the list box and originalFile. Button19 writes those back through
' the same doc, loadFileToWordslist reads srtArray, and the dictation buttons read srtArray by the
' sentence number in TextBox3. A record has to be loaded before the drill or the save can use
' srtArray; the drill buttons check for Nothing and do nothing until then.
Imports System.IO
Imports System.Xml

Partial Public Class Form1_mci1

    ''' <summary>
    ''' Subtitle sentences from the loaded record. The drill buttons accept sentence numbers 1 to
    ''' Length-1 only, so index 0 is never played there, and the count labels show Length-1.
    ''' </summary>
    Dim srtArray() As Form_mci2.wordAndTime
    Dim srtArray2() As Form_mci2.wordAndTime
    Dim srtFilename As String
    Dim srt2Filename As String
    Dim lrcFilename As String
    Dim rightButton As Integer
    Dim randomIndex As Integer
    Dim randomNumbers As New Random
    Dim secondSubtitleMatched As Boolean
    ''' <summary>
    ''' Path of the loaded record. When it is set, Button19 overwrites that file without asking; a
    ''' record saved through the dialog does not set it, so the next save asks again.
    ''' </summary>
    Dim originalFile As String
    ''' <summary>
    ''' Shared by load and save: studyRecordIn loads a file into it, and Button19 wipes it with
    ''' LoadXml before rebuilding, so nothing from the loaded file leaks into the saved one.
    ''' </summary>
    Dim doc As New XmlDocument
    Dim thisOne As String
    Dim sentence1 As String
    Dim sentence2 As String
    Dim sentence3 As String

    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents showLyric1Button As System.Windows.Forms.Button
    Friend WithEvents hideLyric1Button As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents RichTextBox4 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label12 As System.Windows.Forms.Label

    ''' <summary>
    ''' Reads a study record into srtArray, the new-word list box and the context menu, then shows
    ''' the subtitle box and sentence counts and starts Timer3. Any exception is shown in a message
    ''' box, and whatever was set before it stays set.
    ''' </summary>
    Sub studyRecordIn(ByVal fileName As String)
        Try

            originalFile = fileName
            ' originalFile was already set to Nothing, so after this early exit a later save asks
            ' for a file name.
            If originalFile Is Nothing Then Exit Sub
            Dim xmlDoc As XmlNodeList
            ' With no resolver, Load does not fetch any external DTDs or entities the file refers
            ' to.
            doc.XmlResolver = Nothing
            doc.Load(originalFile)
            ' Lookup is by tag name, which matches Button19's output because it writes every
            ' element unprefixed in one default namespace. If no mediaFile exists, xmlDoc(0) is
            ' Nothing and the next line throws into the Catch.
            xmlDoc = doc.GetElementsByTagName("mediaFile")

            Dim myHash33 As String = "da31ce29377738ed387b9d5609698b7626317df1"
            Dim myHash34 As String = "480e5a3bbef8a6bac9e53f94775cd1ff57b2c4dd"

            ' The hash of the media path from mainWindow.getHash is compared with two fixed
            ' values. Only a match loads the media; any other path shows the message and End stops
            ' the whole application, not just this form.
            Dim video3HashCode As String = mainWindow.getHash(xmlDoc(0).InnerText)
            If video3HashCode = myHash33 Or video3HashCode = myHash34 Then
                AxWindowsMediaPlayer1.URL = xmlDoc(0).InnerText
            Else
                MsgBox("噢，试用版只能播放DEMO视频，请购买正式版。")
                End
            End If


            Dim xmlDocScript As XmlNodeList
            xmlDocScript = doc.GetElementsByTagName("script")

            Dim countScript As Integer = xmlDocScript.Count
            ' With no script elements this gives an empty array, and the label later reads 共-1句.
            ReDim srtArray(countScript - 1)
            Dim cur As Integer = 0

            For cur = 0 To countScript - 1
                ' The six children are read by position, not by name, so they must come in the
                ' order Button19 writes them: wordIndex, marked, word, word2, timeBegin, timeEnd.
                ' Their text is converted implicitly to the field types, so a record whose marked
                ' text is not a Boolean literal throws here.
                srtArray(cur).wordIndex = xmlDocScript(cur).ChildNodes(0).InnerText
                srtArray(cur).marked = xmlDocScript(cur).ChildNodes(1).InnerText
                srtArray(cur).word = xmlDocScript(cur).ChildNodes(2).InnerText
                srtArray(cur).word2 = xmlDocScript(cur).ChildNodes(3).InnerText
                srtArray(cur).timeBegin = xmlDocScript(cur).ChildNodes(4).InnerText
                srtArray(cur).timeEnd = xmlDocScript(cur).ChildNodes(5).InnerText
            Next

            Dim xmlDocNewWord As XmlNodeList
            Dim countNewWords As Integer
            xmlDocNewWord = doc.GetElementsByTagName("newWord")
            countNewWords = xmlDocNewWord.Count
            ' The list box is rebuilt, so new words from any earlier record are dropped.
            ListBox1.Items.Clear()
            For cur = 0 To countNewWords - 1
                ListBox1.Items.Add(xmlDocNewWord(cur).InnerText)
            Next


            ' Each marked sentence gets one menu entry, numbered by its stored wordIndex rather
            ' than its array position.
            ContextMenuStrip2.Items.Clear()
            For cur = 0 To srtArray.Length - 1
                If srtArray(cur).marked = True Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(cur).wordIndex & "句")
                End If
            Next

            If srtArray Is Nothing = False Then
                RichTextBox1.Visible = True
                showLyric1Button.Visible = False
                hideLyric1Button.Visible = True
            End If
            secondSubtitleMatched = True
            ' The count leaves out index 0. For example, 11 script elements show 共10句, matching
            ' the drill range 1 to 10. The same text is copied to the three other labels.
            Label3.Text = "共" & srtArray.Length - 1 & "句"
            Label19.Text = Label3.Text
            Label7.Text = Label3.Text
            Label14.Text = Label3.Text
            Timer3.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a whole new record from the current player URL, srtArray and list box, then saves it
    ''' to originalFile or to a name the user picks.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click


        ' LoadXml replaces everything in doc. The root and every element made below share one
        ' namespace URI, so they serialize without prefixes and studyRecordIn can find them by
        ' bare tag name.
        doc.LoadXml("<?xml version=""1.0"" encoding=""utf-8""?>" & _
           "<mentorBob4file xmlns=""http://tempuri.org/mentorBob4.xsd""></mentorBob4file>")
        Dim Root As XmlElement
        Root = doc.DocumentElement
        Dim mediaFileElem As XmlElement = doc.CreateElement("mediaFile", "http://tempuri.org/mentorBob4.xsd")
        mediaFileElem.InnerText = AxWindowsMediaPlayer1.URL
        Root.AppendChild(mediaFileElem)
        Dim scriptsElem As XmlElement = doc.CreateElement("scripts", "http://tempuri.org/mentorBob4.xsd")
        Dim cur As Integer
        For cur = 0 To srtArray.Length - 1

            Dim scriptElem As XmlElement = doc.CreateElement("script", "http://tempuri.org/mentorBob4.xsd")
            Dim wordIndexElem As XmlElement = doc.CreateElement("wordIndex", "http://tempuri.org/mentorBob4.xsd")
            Dim markedElem As XmlElement = doc.CreateElement("marked", "http://tempuri.org/mentorBob4.xsd")
            Dim wordElem As XmlElement = doc.CreateElement("word", "http://tempuri.org/mentorBob4.xsd")
            Dim word2Elem As XmlElement = doc.CreateElement("word2", "http://tempuri.org/mentorBob4.xsd")
            Dim timeBeginElem As XmlElement = doc.CreateElement("timeBegin", "http://tempuri.org/mentorBob4.xsd")
            Dim timeEndElem As XmlElement = doc.CreateElement("timeEnd", "http://tempuri.org/mentorBob4.xsd")
            wordIndexElem.InnerText = srtArray(cur).wordIndex
            markedElem.InnerText = srtArray(cur).marked
            wordElem.InnerText = srtArray(cur).word
            word2Elem.InnerText = srtArray(cur).word2
            timeBeginElem.InnerText = srtArray(cur).timeBegin
            timeEndElem.InnerText = srtArray(cur).timeEnd
            ' The append order is the positional order studyRecordIn reads back; reordering these
            ' lines would swap fields on the next load.
            scriptElem.AppendChild(wordIndexElem)
            scriptElem.AppendChild(markedElem)
            scriptElem.AppendChild(wordElem)
            scriptElem.AppendChild(word2Elem)
            scriptElem.AppendChild(timeBeginElem)
            scriptElem.AppendChild(timeEndElem)
            scriptsElem.AppendChild(scriptElem)

        Next
        Root.AppendChild(scriptsElem)
        Dim newWordsElem As XmlElement = doc.CreateElement("newWords", "http://tempuri.org/mentorBob4.xsd")
        For cur = 0 To ListBox1.Items.Count - 1
            Dim newWordElem As XmlElement = doc.CreateElement("newWord", "http://tempuri.org/mentorBob4.xsd")
            newWordElem.InnerText = ListBox1.Items(cur).ToString
            newWordsElem.AppendChild(newWordElem)
        Next
        Root.AppendChild(newWordsElem)
        ' A record that came from a file is overwritten in place with no prompt.
        If originalFile Is Nothing = False Then
            doc.Save(originalFile)
            MsgBox("已经将学习记录保存到" & vbCr & originalFile)
        Else
            ' The path chosen here is not stored in originalFile, so every later save shows this
            ' dialog again.
            SaveFileDialog1.Title = "学习记录将保存为XML文件，请取名"
            SaveFileDialog1.Filter = "XML文件(*.xml)|*.xml"
            SaveFileDialog1.DefaultExt = "xml"
            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            If SaveFileDialog1.FileName Is Nothing Or SaveFileDialog1.FileName = "" Then
                MsgBox("您没有为将要保存的学习记录文件取名")
            Else
                doc.Save(SaveFileDialog1.FileName)
                MsgBox("已经将学习记录保存到" & vbCr & SaveFileDialog1.FileName)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes the new-word list as UTF-8 text, then translates it with dictionary.txt from the
    ''' startup folder into two sibling files: CiKu_ for translated words and Left_ for words with
    ''' no entry. With an empty list nothing happens, and every failure, including the optional
    ''' copy, ends in the message box.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Try
            If ListBox1.Items.Count > 0 Then
                SaveFileDialog1.Title = "生词表将保存为TXT文件，请取名"
                SaveFileDialog1.Filter = "TXT文件(*.txt)|*.txt"
                SaveFileDialog1.DefaultExt = "txt"
                If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
                Dim wordsFile As String = SaveFileDialog1.FileName
                If wordsFile Is Nothing OrElse wordsFile = "" Then Exit Sub

                Dim cur As Integer = 0
                ' False truncates any existing file. The writer is closed before countLines and
                ' readWordsFile read this same file back, so the words are on disk by then.
                Dim writer As New StreamWriter(wordsFile, False, System.Text.Encoding.UTF8)
                For cur = 0 To ListBox1.Items.Count - 1
                    writer.WriteLine(ListBox1.Items(cur).ToString)
                Next
                writer.Close()

                Dim dictionaryFile As String
                dictionaryFile = System.Windows.Forms.Application.StartupPath & "\dictionary.txt"
                ' "C:\x\words.txt" becomes "C:\x\CiKu_words.txt", and Left_ the same way. With no
                ' directory separator, LastIndexOf gives -1, so the prefix goes at the start.
                Dim outputFileName As String = wordsFile.Insert(wordsFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, "CiKu_")

                Dim outputLeftFileName As String = wordsFile.Insert(wordsFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, "Left_")

                Dim lines() As String = Nothing
                countLines(dictionaryFile, lines)
                ' The dictionary size is half the dictionary line count. Because / gives a Double
                ' that VB rounds half to even for the bound, 7 lines give bound 2.5, rounded to 2,
                ' so 3 entries; 9 lines give bound 3.5, rounded to 4, so 5 entries.
                Dim dictionary(lines.Length / 2 - 1) As word

                ' lines is reused, so from here on it holds the word file's lines, and the arrays
                ' below are sized from that count.
                countLines(wordsFile, lines)

                ' Both output arrays are sized from the word file's line count before they are
                ' filled. translateWords receives both, and each array is written to its own file.
                Dim translatedWords(lines.Length - 1) As word
                Dim leftWords(lines.Length - 1) As String
                readWordsFile(wordsFile, lines)
                readDictionaryFile(dictionaryFile, dictionary)
                translateWords(lines, dictionary, translatedWords, leftWords)
                writeWords2file(translatedWords, outputFileName)
                writeLeftWords2file(leftWords, outputLeftFileName)


                MsgBox("已保存并完成转换！" & vbCr & "生词保存到：" & wordsFile & vbCr & _
                "转换后的词库文件名是：" & outputFileName.Substring(outputFileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1) & vbCr & _
                "由于没找到词义而未转换的词保存在：" & outputLeftFileName.Substring(outputLeftFileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))

                ' The copy is offered only if that fixed folder already exists. File.Copy is
                ' called without overwrite, so copying the same name twice throws, and the Catch
                ' reports it.
                If IO.Directory.Exists("c:\mentor_ciku") = True Then
                    Dim yesOrNo = MsgBox("是否复制一个词库副本到词库文件夹？", MsgBoxStyle.YesNo, "添加词库")
                    If yesOrNo = MsgBoxResult.Yes Then
                        File.Copy(outputFileName, "c:\mentor_ciku\" & outputFileName.Substring(outputFileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                        MsgBox("词库文件 " & outputFileName.Substring(outputFileName.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1) & " 的一个副本复制到" & vbCr & "c:\mentor_ciku 文件夹。")
                    End If
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Stops playback, resets the two subtitle labels on mainWindow, then closes this form and
    ''' shows mainWindow again.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        AxWindowsMediaPlayer1.Ctlcontrols.stop()

        mainWindow.Label12.Text = "没选择英文字幕"
        mainWindow.Label14.Text = "没选择中文字幕"
        Me.Close()
        mainWindow.Show()
    End Sub

    ''' <summary>
    ''' Catches the system close command (title-bar close or Alt+F4) so mainWindow is shown as well.
    ''' The message is still passed to the base, which carries out its usual handling.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const SC_CLOSE As Integer = &HF060
        Const WM_SYSCOMMAND As Integer = &H112


        If m.Msg = WM_SYSCOMMAND AndAlso m.WParam.ToInt32 = SC_CLOSE Then

            Me.Close()
            mainWindow.Show()
        End If
        MyBase.WndProc(m)

    End Sub

    ''' <summary>
    ''' While CheckBox4 is checked, every text change reruns get4sentence and then put4sentencesON,
    ''' passing thisOne and the three sentence fields in that order.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If CheckBox4.Checked Then
            get4sentence(thisOne, sentence1, sentence2, sentence3)

            put4sentencesON(thisOne, sentence1, sentence2, sentence3)
        End If

    End Sub

    ''' <summary>
    ''' Button16 to Button18 are visible exactly when CheckBox4 is unchecked.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked Then
            Button16.Visible = False
            Button17.Visible = False
            Button18.Visible = False
        Else
            Button16.Visible = True
            Button17.Visible = True
            Button18.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' A dialog error is shown and leaves wordsFile as Nothing, so the check below exits without
    ''' touching the list.
    ''' </summary>
    Private Sub 导入生词表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导入生词表ToolStripMenuItem.Click
        Dim wordsFile As String = Nothing
        Try
            OpenFileDialog1.Title = "打开一个存放生词表的文件"
            OpenFileDialog1.Filter = "TXT文件(*.txt)|*.txt"
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            wordsFile = OpenFileDialog1.FileName
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If wordsFile Is Nothing OrElse wordsFile = "" Then Exit Sub
        ' The form's srtArray is passed in; the called routine reads it but does not replace it.
        loadFileToWordslist(wordsFile, srtArray)
    End Sub
    ''' <summary>
    ''' Keeps only those lines of the word list file that also occur among the subtitle words. A
    ''' line that repeats in the file is added again each time, and matches counts every addition.
    ''' </summary>
    Private Sub loadFileToWordslist(ByVal fileName As String, ByVal srtArray() As Form_mci2.wordAndTime)
        Dim filmWords(), fileLines() As String
        Dim k, matches As Integer
        ' The whole file is read at once, one entry per line.
        fileLines = System.IO.File.ReadAllLines(fileName)
        matches = 0
        ' filmWords starts with one empty entry. Distinct trimmed tokens of two or more characters
        ' from all sentences are added after it.
        filmWords = New String() {""}
        For Each script As Form_mci2.wordAndTime In srtArray
            If script.word Is Nothing = False Then
                ' Tokens are split on spaces and punctuation, including both quote marks. For
                ' example, "It's OK, go." gives It, s, OK, go and empty strings; s and the empties
                ' are shorter than two characters, so it, ok and go are added.
                For Each token In script.word.Split(" , . : ? ! - ' """.ToCharArray)
                    If token.Trim.Length >= 2 Then
                        Dim found As Boolean = False
                        ' A linear search keeps filmWords free of duplicates. The array grows by
                        ' one slot per new word, so loading time rises quickly with subtitle size.
                        For k = 0 To filmWords.Length - 1
                            If filmWords(k) Is Nothing = False Then
                                If token.Trim.ToLower = filmWords(k).Trim Then
                                    found = True
                                    Exit For
                                End If
                            End If
                        Next
                        If found = False Then
                            ReDim Preserve filmWords(filmWords.Length)
                            filmWords(filmWords.Length - 1) = token.Trim.ToLower
                        End If
                    End If
                Next
            End If
        Next
        ' Clearing first means an import replaces the current new-word list instead of adding to
        ' it.
        ListBox1.Items.Clear()
        For Each fileLine In fileLines
            ' filmWords holds distinct entries, so a given file line matches at most one of them
            ' and is added at most once per time it appears in the file.
            For Each filmWord In filmWords
                ' The file line is lower-cased and trimmed only for comparison, against the
                ' lower-cased filmWords entries. The untrimmed original line is what gets listed; a
                ' blank line does not match the empty first entry.
                If filmWord = fileLine.Trim.ToLower AndAlso filmWord <> "" Then
                    ListBox1.Items.Add(fileLine)
                    matches = matches + 1
                End If
            Next
        Next
        MsgBox("单词表文件中有 " & matches & " 个单词在本电影中出现" & vbCr & "已经添加到生词表中")
    End Sub

    ''' <summary>
    ''' Fires once and switches itself off: it resumes playback and hands over to Timer1. It fires
    ''' again only if something re-enables it.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        AxWindowsMediaPlayer1.Ctlcontrols.play()
        Timer1.Enabled = True
        Timer4.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts a dictation round. It plays the sentence numbered in TextBox3, shows it masked at the
    ''' level picked by the radio buttons, and clears and focuses the answer box.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        Dim level As Integer = -1
        Dim sentence As String
        ' RadioButton4 is level 1 and RadioButton3 is level 2; RadioButton5 to RadioButton11 are
        ' levels 3 to 9. With none checked the level is 0, which shows the sentence unmasked.
        If RadioButton3.Checked = True Then
            level = 2
        ElseIf RadioButton4.Checked = True Then
            level = 1
        ElseIf RadioButton5.Checked = True Then
            level = 3
        ElseIf RadioButton6.Checked = True Then
            level = 4
        ElseIf RadioButton7.Checked = True Then
            level = 5
        ElseIf RadioButton8.Checked = True Then
            level = 6
        ElseIf RadioButton9.Checked = True Then
            level = 7
        ElseIf RadioButton10.Checked = True Then
            level = 8
        ElseIf RadioButton11.Checked = True Then
            level = 9
        Else
            level = 0
        End If

        ' Nothing happens without a subtitle or a sentence number in TextBox3.
        If srtArray IsNot Nothing AndAlso IsNumeric(TextBox3.Text) AndAlso CInt(TextBox3.Text) >= 1 AndAlso CInt(TextBox3.Text) <= srtArray.Length - 1 Then
            playTheSentence(srtArray, CInt(TextBox3.Text))
            sentence = srtArray(CInt(TextBox3.Text)).word
            RichTextBox3.Text = displayTheCoveredSentence(sentence, level)
            ' Only this button clears the answer box; the replay, previous and next buttons keep
            ' what was typed.
            RichTextBox4.Clear()
            RichTextBox4.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Returns the sentence with level randomly chosen words of two or more characters starred out,
    ''' the unchanged sentence for level 0, or every ASCII letter starred when level is not below
    ''' the total token count. The picks are redrawn on every call, so replaying a sentence can hide
    ''' different words.
    ''' </summary>
    Private Function displayTheCoveredSentence(ByVal sentence As String, ByVal level As Integer) As String
        ' Splitting drops empty tokens, and unlike loadFileToWordslist it does not split on double
        ' quotes, so a quoted word keeps its quote mark and is counted with it.
        Dim words1() As String = sentence.Split(New Char() {Chr(32), ",", ".", ":", "?", "!", "-", "'"}, StringSplitOptions.RemoveEmptyEntries)
        Dim wordCount As Integer = 0
        For Each word1 As String In words1
            If word1.Length >= 2 Then
                wordCount = wordCount + 1
            End If
        Next
        Dim wordsExceptLittleOnes(wordCount - 1) As String
        Dim k As Integer = 0
        For Each word1 As String In words1
            If word1.Length >= 2 Then
                wordsExceptLittleOnes(k) = word1
                k = k + 1
            End If
        Next
        ' numbers starts as the identity order of candidate indexes. The loop below shuffles part
        ' of it so that no candidate is picked twice.
        Dim numbers(wordsExceptLittleOnes.Length - 1) As Integer
        Dim j As Integer
        For j = 0 To numbers.Length - 1
            numbers(j) = j
        Next
        If level = 0 Then
            Return sentence
        Else
            Dim sentenceResult As String = sentence
            If level < words1.Length Then
                Dim toShow As Integer = -1
                ' The count is capped at the number of candidates. With no word of two or more
                ' characters, toShow is -1, the loop does not run, and the sentence comes back
                ' unchanged.
                If level <= wordsExceptLittleOnes.Length Then
                    toShow = level - 1
                Else
                    toShow = wordsExceptLittleOnes.Length - 1
                End If

                For i = 0 To toShow
                    ' One generator for all picks: new ones made in a fast loop share a time seed.
                    Static randomGen As New Random()
                    Dim hiddenWord As String = Nothing
                    Dim displayRandom As Integer = -1
                    ' This is a partial Fisher–Yates shuffle. It picks a slot from i to the end,
                    ' and the swap below moves the picked index into slot i, so later draws never
                    ' reach it again.
                    displayRandom = randomGen.Next(i, numbers.Length)
                    hiddenWord = wordsExceptLittleOnes(numbers(displayRandom))
                    Dim stars As String = Nothing
                    For j = 1 To hiddenWord.Length
                        stars = stars & "*"
                    Next
                    ' Replace is case-sensitive and hits every occurrence, inside other words as
                    ' well. For example, hiding "in" in "in the inn" gives "** the **n".
                    sentenceResult = sentenceResult.Replace(hiddenWord, stars)

                    Dim tmp As Integer = -1
                    tmp = numbers(i)
                    numbers(i) = numbers(displayRandom)
                    numbers(displayRandom) = tmp
                Next
            Else
                ' Only ASCII letters are starred; digits, punctuation and spaces stay visible.
                For j = Asc("A") To Asc("Z")
                    sentenceResult = sentenceResult.Replace(Chr(j), "*")
                Next
                For j = Asc("a") To Asc("z")
                    sentenceResult = sentenceResult.Replace(Chr(j), "*")
                Next

            End If
            Return sentenceResult

        End If

    End Function

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
    End Sub


    ''' <summary>
    ''' Replays the current sentence with a freshly drawn mask, keeping the typed answer.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

        Dim level As Integer = -1
        Dim sentence As String
        If RadioButton3.Checked = True Then
            level = 2
        ElseIf RadioButton4.Checked = True Then
            level = 1
        ElseIf RadioButton5.Checked = True Then
            level = 3
        ElseIf RadioButton6.Checked = True Then
            level = 4
        ElseIf RadioButton7.Checked = True Then
            level = 5
        ElseIf RadioButton8.Checked = True Then
            level = 6
        ElseIf RadioButton9.Checked = True Then
            level = 7
        ElseIf RadioButton10.Checked = True Then
            level = 8
        ElseIf RadioButton11.Checked = True Then
            level = 9
        Else
            level = 0
        End If
        If srtArray IsNot Nothing AndAlso IsNumeric(TextBox3.Text) AndAlso CInt(TextBox3.Text) >= 1 AndAlso CInt(TextBox3.Text) <= srtArray.Length - 1 Then
            playTheSentence(srtArray, CInt(TextBox3.Text))
            sentence = srtArray(CInt(TextBox3.Text)).word
            RichTextBox3.Text = displayTheCoveredSentence(sentence, level)
            RichTextBox4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Steps back one sentence. The lower bound of 2 keeps the decremented number at 1 or above.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Dim level As Integer = -1
        Dim sentence As String
        If RadioButton3.Checked = True Then
            level = 2
        ElseIf RadioButton4.Checked = True Then
            level = 1
        ElseIf RadioButton5.Checked = True Then
            level = 3
        ElseIf RadioButton6.Checked = True Then
            level = 4
        ElseIf RadioButton7.Checked = True Then
            level = 5
        ElseIf RadioButton8.Checked = True Then
            level = 6
        ElseIf RadioButton9.Checked = True Then
            level = 7
        ElseIf RadioButton10.Checked = True Then
            level = 8
        ElseIf RadioButton11.Checked = True Then
            level = 9
        Else
            level = 0
        End If

        If srtArray IsNot Nothing AndAlso IsNumeric(TextBox3.Text) AndAlso CInt(TextBox3.Text) >= 2 AndAlso CInt(TextBox3.Text) <= srtArray.Length - 1 Then
            ' TextBox3 is updated before playing, so the displayed number and the sentence played
            ' always match.
            TextBox3.Text = CInt(TextBox3.Text) - 1
            playTheSentence(srtArray, CInt(TextBox3.Text))
            sentence = srtArray(CInt(TextBox3.Text)).word
            RichTextBox3.Text = displayTheCoveredSentence(sentence, level)
            RichTextBox4.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Steps forward one sentence. The upper bound of Length-2 keeps the incremented number within
    ''' the last valid sentence, Length-1.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Dim level As Integer = -1
        Dim sentence As String
        If RadioButton3.Checked = True Then
            level = 2
        ElseIf RadioButton4.Checked = True Then
            level = 1
        ElseIf RadioButton5.Checked = True Then
            level = 3
        ElseIf RadioButton6.Checked = True Then
            level = 4
        ElseIf RadioButton7.Checked = True Then
            level = 5
        ElseIf RadioButton8.Checked = True Then
            level = 6
        ElseIf RadioButton9.Checked = True Then
            level = 7
        ElseIf RadioButton10.Checked = True Then
            level = 8
        ElseIf RadioButton11.Checked = True Then
            level = 9
        Else
            level = 0
        End If

        If srtArray IsNot Nothing AndAlso IsNumeric(TextBox3.Text) AndAlso CInt(TextBox3.Text) >= 1 AndAlso CInt(TextBox3.Text) <= srtArray.Length - 2 Then
            TextBox3.Text = CInt(TextBox3.Text) + 1
            playTheSentence(srtArray, CInt(TextBox3.Text))
            sentence = srtArray(CInt(TextBox3.Text)).word
            RichTextBox3.Text = displayTheCoveredSentence(sentence, level)
            RichTextBox4.Focus()
        End If

    End Sub

End Class
