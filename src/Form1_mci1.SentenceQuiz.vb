' Drives a subtitle listening quiz and two file tools for the Form1_mci1 form. Subtitle files (LRC
' or SRT) or a saved XML study record fill the shared srtArray, and the code treats entry numbers
' 1 to Length - 1 as the sentences, with TextBox1 and TextBox2 holding the current number. To quiz
' a sentence, playTheSentence plays it, get4sentence picks the right text and three random others,
' and put4sentencesON deals them onto four buttons, storing the right position in rightButton. The
' four answer handlers read rightButton, colour the result, may mark or unmark the sentence, and
' rebuild the menu of marked sentences. A separate tool turns a one-word-per-line text file into a
' word-list file using dictionary.txt from the startup folder.
Imports System.IO
Imports System.Xml
Partial Public Class Form1_mci1

    ''' <summary>
    ''' Writes each non-Nothing entry as its own line, replacing any existing file, in UTF-8. Slots
    ''' left Nothing produce no blank lines, so a partly filled array still gives a compact list.
    ''' </summary>
    Private Sub writeLeftWords2file(ByVal array() As String, ByVal filename As String)
        Dim i As Integer = 0
        Dim sw As New StreamWriter(filename, False, System.Text.Encoding.UTF8)
        For i = 0 To array.Length - 1
            If array(i) IsNot Nothing Then
                sw.WriteLine(array(i))
            End If
        Next
        sw.Close()
    End Sub
    Private Sub 生词文件转词库ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 生词文件转词库ToolStripMenuItem.Click
        Translate()
    End Sub
    ''' <summary>
    ''' Runs the whole conversion: pick a word list, size the arrays, load the dictionary,
    ''' translate, then write the converted list and the leftover words beside the input.
    ''' </summary>
    Public Sub Translate()
        MsgBox("此工具帮助您将每行一个英文单词的文本文件转换为门特宝贝词库文件" & vbCr & _
               "请先打开要转换的文本文件")
        OpenFileDialog1.Title = "打开一行一个英文单词的文本文件"
        OpenFileDialog1.Filter = "文本文件(*.txt)|*.txt"
        ' Cancelling the dialog leaves before any file is created.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim wordsFile As String = OpenFileDialog1.FileName
        Dim leftFile As String
        Dim dictionaryFile As String
        ' The dictionary is always dictionary.txt in the program's startup folder, not next to the
        ' word list.
        dictionaryFile = Application.StartupPath & "\dictionary.txt"
        ' Both output names add a prefix after the last directory separator, so they land beside the word
        ' list: C:\a\words.txt gives C:\a\CiKu_words.txt and C:\a\Left_words.txt.
        Dim cikuFile As String = wordsFile.Insert(wordsFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, "CiKu_")

        leftFile = wordsFile.Insert(wordsFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, "Left_")
        Dim Lines() As String
        ' Lines starts as Nothing and countLines must fill it, because its Length is read right
        ' after each call.
        Lines = Nothing

        countLines(dictionaryFile, Lines)    '获取词典文件的行数
        ' Sized from half the dictionary's line count: a 10-line file gives 10 / 2 - 1 = 4 as the
        ' upper bound, so five elements.
        Dim dic(Lines.Length / 2 - 1) As word   '创建数组

        ' Lines is refilled for the word list, and its length now sizes both result arrays, one
        ' slot per input line: a 30-line file gives wrds(29) and wrdsLeft(29).
        countLines(wordsFile, Lines)  '获取单词表文件的行数
        Dim wrds(Lines.Length - 1) As word  '创建数组
        Dim wrdsLeft(Lines.Length - 1) As String '创建左单词数组
        ' Order matters: the word list is read into Lines and the dictionary into dic before
        ' translateWords uses both to fill wrds and wrdsLeft.
        readWordsFile(wordsFile, Lines)  '读单词文件的文件内容到内存
        readDictionaryFile(dictionaryFile, dic)  '读词典文件到内存
        translateWords(Lines, dic, wrds, wrdsLeft)    '转换
        writeWords2file(wrds, cikuFile)
        writeLeftWords2file(wrdsLeft, leftFile)
        ' Only the file names, the part after the last separator, are shown.
        MsgBox("已完成转换！" & vbCr & _
               "转换后的词库文件名是：" & cikuFile.Substring(cikuFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1) & vbCr & _
               "由于没找到词义而未转换的词保存在：" & leftFile.Substring(leftFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))

        ' The copy is offered only when the fixed folder c:\mentor_ciku already exists; it is
        ' never created here.
        If IO.Directory.Exists("c:\mentor_ciku") = True Then
            Dim yesOrNo As DialogResult = MsgBox("是否复制一个词库副本到词库文件夹？", MsgBoxStyle.YesNo, _
                                      "添加词库")
            If yesOrNo = Windows.Forms.DialogResult.Yes Then
                ' File.Copy without an overwrite flag throws if the folder already holds a file of
                ' that name.
                File.Copy(cikuFile, "c:\mentor_ciku\" & cikuFile.Substring(cikuFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                MsgBox("词库文件 " & cikuFile.Substring(cikuFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1) & " 的一个副本复制到" & vbCr & _
                "c:\mentor_ciku 文件夹。")

            End If
        End If
    End Sub

    Private Sub 下载电影和字幕ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下载电影和字幕ToolStripMenuItem.Click
        Process.Start("http://www.videolearning.example/movie/allInOne.htm")
    End Sub

    ''' <summary>
    ''' The show handlers do nothing until a subtitle array exists; the hide handlers need no such
    ''' check.
    ''' </summary>
    Private Sub showLyric1Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showLyric1Button.Click
        If srtArray Is Nothing Then
            Exit Sub
        End If
        RichTextBox1.Visible = True
        showLyric1Button.Visible = False
        hideLyric1Button.Visible = True
    End Sub
    Private Sub hideLyric1Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hideLyric1Button.Click
        RichTextBox1.Visible = False

        showLyric1Button.Visible = True
        hideLyric1Button.Visible = False
    End Sub
    Private Sub showLyric2Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles showLyric2Button.Click
        If srtArray Is Nothing Then
            Exit Sub
        End If
        RichTextBox2.Visible = True
        showLyric2Button.Visible = False
        hideLyric2Button.Visible = True

    End Sub

    Private Sub hideLyric2Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hideLyric2Button.Click
        RichTextBox2.Visible = False
        showLyric2Button.Visible = True
        hideLyric2Button.Visible = False

    End Sub


    ''' <summary>
    ''' Pauses the player without moving its position.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' The clip and the choices both come from TextBox1's line.
        If srtArray Is Nothing OrElse Not IsNumeric(TextBox1.Text) Then Exit Sub
        ' TextBox1 must hold a number within srtArray; IsNumeric above rules out text but not an
        ' out-of-range number.
        playTheSentence(srtArray, CInt(TextBox1.Text))
        ' The fields thisOne and sentence1 to sentence3 receive the choices by reference, and
        ' put4sentencesON then deals them onto the buttons.
        get4sentence(thisOne, sentence1, sentence2, sentence3)
        put4sentencesON(thisOne, sentence1, sentence2, sentence3)
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Steps back one sentence but stops at 1, so number 0 is never reached this way; And
        ' evaluates all three tests, none of which can throw here.
        If TextBox2.Text <> "" And TextBox2.Text <> "1" And srtArray IsNot Nothing Then
            ' CInt parses the text and the Integer result is turned back into text: "7" becomes
            ' "6", and TextBox1 is then set to match.
            TextBox2.Text = CInt(TextBox2.Text) - 1
            TextBox1.Text = TextBox2.Text
            playTheSentence(srtArray, CInt(TextBox2.Text))
            get4sentence(thisOne, sentence1, sentence2, sentence3)
            put4sentencesON(thisOne, sentence1, sentence2, sentence3)
            ' Both subtitle boxes show the new sentence, and a marked sentence turns both boxes
            ' pink.
            RichTextBox1.Text = srtArray(CInt(TextBox2.Text)).word
            RichTextBox2.Text = srtArray(CInt(TextBox2.Text)).word2
            CheckBox2.Checked = srtArray(CInt(TextBox2.Text)).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
                RichTextBox2.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
                RichTextBox2.BackColor = Color.White
            End If

        End If
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' AndAlso tests srtArray first, so Length is read only when it exists; the last allowed
        ' number is Length - 1, so with 51 entries stepping stops at 50.
        If srtArray IsNot Nothing AndAlso TextBox2.Text <> "" AndAlso TextBox2.Text <> CStr(srtArray.Length - 1) Then
            TextBox2.Text = CInt(TextBox2.Text) + 1
            TextBox1.Text = TextBox2.Text
            playTheSentence(srtArray, CInt(TextBox2.Text))
            get4sentence(thisOne, sentence1, sentence2, sentence3)
            put4sentencesON(thisOne, sentence1, sentence2, sentence3)
            RichTextBox1.Text = srtArray(CInt(TextBox2.Text)).word
            RichTextBox2.Text = srtArray(CInt(TextBox2.Text)).word2

            CheckBox2.Checked = srtArray(CInt(TextBox2.Text)).marked
            If CheckBox2.Checked Then
                RichTextBox1.BackColor = Color.Pink
                RichTextBox2.BackColor = Color.Pink
            Else
                RichTextBox1.BackColor = Color.White
                RichTextBox2.BackColor = Color.White
            End If


        End If

    End Sub

    ''' <summary>
    ''' Picks the correct text for sentence TextBox1 and three random distractors, from word when
    ''' RadioButton1 is checked and from word2 otherwise. Each distractor index comes from Next(1,
    ''' Length), so it lies from 1 to Length - 1.
    ''' </summary>
    Private Sub get4sentence(ByRef thisOne As String, ByRef sentence1 As String, ByRef sentence2 As String, ByRef sentence3 As String)
        If RadioButton1.Checked Then


            ' The text of TextBox1 is used as the index and converted to Integer implicitly.
            thisOne = srtArray(TextBox1.Text).word
            randomIndex = randomNumbers.Next(1, srtArray.Length)
            sentence1 = srtArray(randomIndex).word
            ' On a clash with the answer, one shifted index is taken instead, wrapping by Length -
            ' 1: with 51 entries, index 20 becomes 21 and index 50 becomes 51 Mod 50 = 1. The
            ' shifted pick is not compared again.
            If sentence1 = thisOne Then
                sentence1 = srtArray((randomIndex + 1) Mod (srtArray.Length - 1)).word
            End If
            randomIndex = randomNumbers.Next(1, srtArray.Length)
            sentence2 = srtArray(randomIndex).word
            ' sentence2 is compared with the answer and sentence1, and on a clash moves two places
            ' on.
            If sentence2 = thisOne Or sentence2 = sentence1 Then
                sentence2 = srtArray((randomIndex + 2) Mod (srtArray.Length - 1)).word
            End If
            randomIndex = randomNumbers.Next(1, srtArray.Length)
            sentence3 = srtArray(randomIndex).word
            ' sentence3 is compared with all three earlier texts and on a clash moves three places
            ' on.
            If sentence3 = thisOne Or sentence3 = sentence1 Or sentence3 = sentence2 Then
                sentence3 = srtArray((randomIndex + 3) Mod (srtArray.Length - 1)).word
            End If


        Else


            ' Same procedure on the second subtitle's word2 texts.
            thisOne = srtArray(TextBox1.Text).word2
            randomIndex = randomNumbers.Next(1, srtArray.Length)
            sentence1 = srtArray(randomIndex).word2
            If sentence1 = thisOne Then
                sentence1 = srtArray((randomIndex + 1) Mod (srtArray.Length - 1)).word2
            End If
            randomIndex = randomNumbers.Next(1, srtArray.Length)
            sentence2 = srtArray(randomIndex).word2
            If sentence2 = thisOne Or sentence2 = sentence1 Then
                sentence2 = srtArray((randomIndex + 2) Mod (srtArray.Length - 1)).word2
            End If
            randomIndex = randomNumbers.Next(1, srtArray.Length)
            sentence3 = srtArray(randomIndex).word2
            If sentence3 = thisOne Or sentence3 = sentence1 Or sentence3 = sentence2 Then
                sentence3 = srtArray((randomIndex + 3) Mod (srtArray.Length - 1)).word2
            End If


        End If
    End Sub
    ''' <summary>
    ''' Clears the buttons, then puts the answer at a random position and the distractors on the
    ''' rest.
    ''' </summary>
    Private Sub put4sentencesON(ByVal thisOne As String, ByVal sentence1 As String, ByVal sentence2 As String, ByVal sentence3 As String)
        ClearBtn()

        ' Next(1, 5) gives 1 to 4, and rightButton records which button holds the right answer: 1
        ' is Button13, 2 Button10, 3 Button11, 4 Button12. The click handlers compare against it.
        rightButton = randomNumbers.Next(1, 5)
        ' Each distractor keeps its own button where it can: sentence1 on Button10, sentence2 on
        ' Button11, sentence3 on Button12, and the one displaced by the answer moves to Button13.
        Select Case rightButton
            Case 1
                Button13.Text = thisOne
                Button10.Text = sentence1
                Button11.Text = sentence2
                Button12.Text = sentence3

            Case 2
                Button13.Text = sentence1
                Button10.Text = thisOne
                Button11.Text = sentence2
                Button12.Text = sentence3
            Case 3
                Button13.Text = sentence2
                Button10.Text = sentence1
                Button11.Text = thisOne
                Button12.Text = sentence3
            Case 4
                Button13.Text = sentence3
                Button10.Text = sentence1
                Button11.Text = sentence2
                Button12.Text = thisOne
        End Select

    End Sub
    ''' <summary>
    ''' Resets all four answer buttons to black on cadet blue with no text, removing the green or
    ''' red left by the last answer.
    ''' </summary>
    Private Sub ClearBtn()
        Button13.ForeColor = Color.Black
        Button13.BackColor = Color.CadetBlue
        Button13.Text = ""

        Button10.ForeColor = Color.Black
        Button10.BackColor = Color.CadetBlue
        Button10.Text = ""
        Button11.ForeColor = Color.Black
        Button11.BackColor = Color.CadetBlue
        Button11.Text = ""
        Button12.ForeColor = Color.Black
        Button12.BackColor = Color.CadetBlue
        Button12.Text = ""

    End Sub
    ''' <summary>
    ''' Button13 holds the answer when rightButton is 1; Button10, Button11 and Button12 repeat this
    ''' logic for 2, 3 and 4.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If rightButton = 1 Then

            Button13.BackColor = Color.Green


            ' With CheckBox1 checked, a correct answer clears the sentence's mark.
            If CheckBox1.Checked Then
                srtArray(TextBox1.Text).marked = False
            End If
            ' The menu is rebuilt from scratch so it lists exactly the sentences marked now, each
            ' labelled by wordIndex as "第N句".
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next

        Else

            ' A wrong click paints the button holding the right answer red, not the clicked one,
            ' so the learner sees where the answer was.
            Select Case rightButton
                Case 2
                    Button10.BackColor = Color.Red
                Case 3
                    Button11.BackColor = Color.Red
                Case 4
                    Button12.BackColor = Color.Red
            End Select
            ' With CheckBox3 checked, a wrong answer marks the sentence so it joins the marked
            ' list.
            If CheckBox3.Checked Then
                srtArray(TextBox1.Text).marked = True
            End If
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next

        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button13_Click, with rightButton 2 as the right answer.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        If rightButton = 2 Then

            Button10.BackColor = Color.Green


            If CheckBox1.Checked Then
                srtArray(TextBox1.Text).marked = False
            End If
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next

        Else

            Select Case rightButton
                Case 1
                    Button13.BackColor = Color.Red
                Case 3
                    Button11.BackColor = Color.Red
                Case 4
                    Button12.BackColor = Color.Red
            End Select
            If CheckBox3.Checked Then
                srtArray(TextBox1.Text).marked = True
            End If
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button13_Click, with rightButton 3 as the right answer.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If rightButton = 3 Then

            Button11.BackColor = Color.Green

            If CheckBox1.Checked Then
                srtArray(TextBox1.Text).marked = False
            End If
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next

        Else

            Select Case rightButton
                Case 1
                    Button13.BackColor = Color.Red
                Case 2
                    Button10.BackColor = Color.Red
                Case 4
                    Button12.BackColor = Color.Red
            End Select
            If CheckBox3.Checked Then
                srtArray(TextBox1.Text).marked = True
            End If
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Button13_Click, with rightButton 4 as the right answer.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        If rightButton = 4 Then

            Button12.BackColor = Color.Green

            If CheckBox1.Checked Then
                srtArray(TextBox1.Text).marked = False
            End If
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next

        Else

            Select Case rightButton
                Case 1
                    Button13.BackColor = Color.Red
                Case 2
                    Button10.BackColor = Color.Red
                Case 3
                    Button11.BackColor = Color.Red
            End Select
            If CheckBox3.Checked Then
                srtArray(TextBox1.Text).marked = True
            End If
            ContextMenuStrip2.Items.Clear()
            Dim i As Integer = 0
            For Each item As Form_mci2.wordAndTime In srtArray
                srtArray(i) = item
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If
                i = i + 1
            Next
        End If

    End Sub

    ''' <summary>
    ''' Plays sentence TextBox1 from its start, or with CheckBox4 checked resumes the player where
    ''' it stands; new choices are dealt either way.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click

        If srtArray Is Nothing OrElse Not IsNumeric(TextBox1.Text) Then Exit Sub
        If Not (CheckBox4.Checked) Then
            playTheSentence(srtArray, CInt(TextBox1.Text))
        Else
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If
        get4sentence(thisOne, sentence1, sentence2, sentence3)
        put4sentencesON(thisOne, sentence1, sentence2, sentence3)
    End Sub
    ''' <summary>
    ''' Pauses playback, the same action as Button9.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Me.AxWindowsMediaPlayer1.Ctlcontrols.pause()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start("http://www.videolearning.example/movie/recommend.php")
    End Sub
    ''' <summary>
    ''' Restores a saved study record: media file, subtitle entries, new words and the marked list.
    ''' Any exception on the way, from an unreadable file to a missing child node, is shown as a
    ''' message, and what was set before it stays in place.
    ''' </summary>
    Private Sub 打开学习记录ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开学习记录ToolStripMenuItem.Click
        Try
            OpenFileDialog1.Title = "打开以前保存的XML格式的学习记录"
            OpenFileDialog1.Filter = "XML文件(*.xml)|*.xml"
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            originalFile = OpenFileDialog1.FileName
            If String.IsNullOrEmpty(originalFile) Then
                Exit Sub
            End If
            ' doc is shared form state; Load replaces its content with the chosen file.
            doc.Load(originalFile)
            ' 获取叶节点
            Dim nodeList As XmlNodeList
            nodeList = doc.GetElementsByTagName("mediaFile") '返回的只能是List
            ' Only the first mediaFile element is used; with none, nodeList(0) is Nothing and the
            ' Catch reports the error.
            AxWindowsMediaPlayer1.URL = (nodeList(0).InnerText)
            nodeList = doc.GetElementsByTagName("script")
            Dim count As Integer
            count = nodeList.Count
            ' ReDim discards the previous subtitle data and sizes the array to the script count,
            ' so N script elements give indexes 0 to N - 1.
            ReDim srtArray(count - 1)
            Dim i As Integer = 0
            For i = 0 To count - 1
                ' Children are read by position, not by name: 0 number, 1 marked, 2 first text, 3
                ' second text, 4 start time, 5 end time. CDbl follows the current culture's number
                ' format.
                srtArray(i).wordIndex = CInt(nodeList(i).ChildNodes(0).InnerText)
                srtArray(i).marked = CBool(nodeList(i).ChildNodes(1).InnerText)
                srtArray(i).word = nodeList(i).ChildNodes(2).InnerText
                srtArray(i).word2 = nodeList(i).ChildNodes(3).InnerText
                srtArray(i).timeBegin = CDbl(nodeList(i).ChildNodes(4).InnerText)
                srtArray(i).timeEnd = CDbl(nodeList(i).ChildNodes(5).InnerText)
            Next
            ' The saved new words replace the list box contents.
            nodeList = doc.GetElementsByTagName("newWord")
            count = nodeList.Count
            ListBox1.Items.Clear()
            For i = 0 To count - 1
                ListBox1.Items.Add(nodeList(i).InnerText)
            Next
            ContextMenuStrip2.Items.Clear()
            For i = 0 To srtArray.Length - 1
                If srtArray(i).marked Then
                    ContextMenuStrip2.Items.Add("第" & srtArray(i).wordIndex & "句")
                End If

            Next
            ' srtArray was just set by ReDim, so this test passes after any load that gets this
            ' far.
            If srtArray IsNot Nothing Then
                RichTextBox1.Visible = True
                showLyric1Button.Visible = False
                hideLyric1Button.Visible = True
            End If


            ' A loaded record carries both texts, so the second subtitle counts as matched without
            ' calling matchUpSrt2.
            secondSubtitleMatched = True
            ' The count shown is Length - 1, in line with sentence numbers from 1: 51 entries read
            ' as 50.
            Label3.Text = "共" & srtArray.Length - 1 & "句"
            Label19.Text = Label3.Text
            Label7.Text = "共" & srtArray.Length - 1 & "句"
            Label14.Text = Label7.Text
            ' Timer3 starts only once the array is ready.
            Timer3.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' End stops the whole program at once, without the usual form closing.
    ''' </summary>
    Private Sub 离开程序ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 离开程序ToolStripMenuItem.Click
        End
    End Sub

    ''' <summary>
    ''' The tooltip text is built at hover time, so it shows the number current then.
    ''' </summary>
    Private Sub Button4_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.MouseHover
        ToolTip1.SetToolTip(Me.Button4, "从第 " & TextBox2.Text & " 句开始播放，右键显示标记的句子")
    End Sub

    Private Sub Button14_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.MouseHover
        ToolTip1.SetToolTip(Me.Button14, "播放第 " & TextBox1.Text & " 句")
    End Sub

    ''' <summary>
    ''' Accepts a media file only when mainWindow.getHash of it equals one of two fixed strings; any
    ''' other file shows a message and End quits the program. An accepted file starts playing on its
    ''' own half a second in, and Timer4 is enabled.
    ''' </summary>
    Public Sub mediaFileIn(ByVal fileName As String)
        Dim firstFileHash As String = "da31ce29377738ed387b9d5609698b7626317df1"
        Dim secondFileHash As String = "480e5a3bbef8a6bac9e53f94775cd1ff57b2c4dd"
        Dim aFileHash As String = mainWindow.getHash(fileName)
        If aFileHash = firstFileHash Or aFileHash = secondFileHash Then

            Try
                AxWindowsMediaPlayer1.settings.autoStart = True
                AxWindowsMediaPlayer1.URL = fileName
                ' currentPosition is measured in seconds.
                AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = 0.5

                Timer4.Enabled = True
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            MsgBox("噢，试用版只能播放示例视频和音频，请购买正式版。")
            End
        End If
    End Sub
    ''' <summary>
    ''' Loads the first subtitle into srtArray by extension: LRC through countLrc then readLrcFile,
    ''' SRT through countSrtFile then readSrtFile, each pair working on the same array.
    ''' </summary>
    Public Sub subtitle1_in(ByVal fileName As String)
        Try
            srtFilename = fileName
            Dim x As String
            ' The three characters after the last dot are compared in any case, so "LRC" loads as
            ' lrc; fewer than three characters throws and the Catch reports it.
            x = srtFilename.Substring(srtFilename.LastIndexOf(".") + 1, 3).ToLower
            If x = "lrc" Then

                lrcFilename = srtFilename
                countLrc(lrcFilename, srtArray)
                readLrcFile(lrcFilename, srtArray)

            ElseIf x = "srt" Then
                countSrtFile(srtFilename, srtArray)
                readSrtFile(srtFilename, srtArray)
            End If
            ' These lines run for any extension; with neither lrc nor srt, srtArray keeps its old
            ' contents, and if it is Nothing the Length read throws into the Catch.
            RichTextBox1.Visible = True
            showLyric1Button.Visible = False
            hideLyric1Button.Visible = True
            Label3.Text = "共" & srtArray.Length - 1 & "句"
            Label19.Text = Label3.Text
            Label7.Text = Label3.Text
            Label14.Text = Label3.Text
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    ''' <summary>
    ''' The second subtitle is always read as SRT into srtArray2 and shown only when matchUpSrt2
    ''' accepts it against srtArray.
    ''' </summary>
    Public Sub subtitle2_in(ByVal fileName As String)
        Try
            srt2Filename = fileName
            countSrtFile(srt2Filename, srtArray2)
            readSrtFile(srt2Filename, srtArray2)
            ' On a failed match the second text stays hidden, but srtArray2 keeps what was read.
            If matchUpSrt2(srtArray, srtArray2) = True Then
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
End Class
