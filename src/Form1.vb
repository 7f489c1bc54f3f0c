' Runs a multiple-choice vocabulary drill. A word-list file of alternating English-word and
' meaning lines is loaded into the parallel arrays worden and wordcn. Each Timer1 tick shows one
' word and puts its meaning on a random one of four buttons beside three other meanings from the
' same list. A button click scores the answer, stores the pair in the right or wrong arrays and
' re-enables the timer for the next word; when shownCount reaches wordCount the session ends
' through initializeAndReturn, which clears the shared fields and shows mainWindow. Helper
' routines rewrite word-list files by removing or appending pairs, and while the media player
' reports being online each word's phonetic text and audio address are fetched from a dictionary
' web service.
Imports System.IO
Imports System.Xml
Imports System.Net

Public Class Form1
    ''' <summary>
    ''' Path of the word list in use. The entry methods take its last eight characters to choose how
    ''' to prune it, so it must be at least eight characters long.
    ''' </summary>
    Public presentFile As String = Nothing
    ''' <summary>
    ''' ReadAFile adds the pairs it reads to this value instead of setting it, so it gives the list
    ''' size only when it starts at zero; initializeAndReturn sets it back to zero.
    ''' </summary>
    Public wordCount As Integer = 0 'counter of WordCnVocab
    ''' <summary>
    ''' Entry i of worden is an English word and entry i of wordcn is its meaning line; swapTheArray
    ''' exchanges entries in both arrays at once to keep the pairs aligned.
    ''' </summary>
    Public worden() As String    'Array
    Public wordcn() As String
    ''' <summary>
    ''' Filled in answer order by the button handlers and sized 0..wordCount by the load routines,
    ''' so slots past the last answer stay Nothing.
    ''' </summary>
    Public rightWorden() As String
    Public rightWordcn() As String
    Public wrongWorden() As String
    Public wrongWordcn() As String

    ''' <summary>
    ''' Set from OpenFileDialog1; the meaning-drill menu handler reads the list from this path.
    ''' </summary>
    Public filename As String = Nothing
    Private rightWordCounter As Integer = 0
    Private wrongWordCounter As Integer = 0
    Private percentage As Double = 0
    ''' <summary>
    ''' Audio address from the last web lookup, or a local sound file path when the lookup failed;
    ''' Button5 replays it.
    ''' </summary>
    Private currentWordPronounce As String = ""
    ''' <summary>
    ''' Bracketed phonetic text from the last lookup, shown in Label14.
    ''' </summary>
    Private currentWordSound As String = ""
    ''' <summary>
    ''' Read once in Form1_Load from the media player's isOnline; every web lookup and the phonetic
    ''' label depend on it.
    ''' </summary>
    Private online As Boolean = False

    ''' <summary>
    ''' Hides the four answer buttons until a drill starts. The pronunciation controls are shown
    ''' only when online; otherwise Label14 carries a hint to connect.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label1.Text = "很多人一天能记 300 个单词"
        Button1.Visible = False
        Button2.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        online = AxWindowsMediaPlayer1.isOnline
        If online Then
            CheckBox1.Visible = True
            CheckBox2.Visible = True
            Label14.Visible = True
            Button5.Visible = True
        Else
            Label14.Text = "联网后可发音显示音标"
        End If
    End Sub

    ''' <summary>
    ''' Intercepts the system Maximize command. If any answer was given, the save prompt is offered;
    ''' then the session is ended through initializeAndReturn, and the message is still passed on to
    ''' MyBase.WndProc.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const SC_MAXIMIZE As Integer = 61536
        Const WM_SYSCOMMAND As Integer = 274
        If m.Msg = WM_SYSCOMMAND AndAlso m.WParam.ToInt32() = SC_MAXIMIZE Then
            Dim dr As MsgBoxResult
            ' Label12 holds the answered count as text, written by the counter methods, so "0"
            ' means nothing was answered and there is nothing to offer saving.
            If Label12.Text <> "0" Then
                dr = MsgBox("恭喜您，您已经完成了此次练习！" & vbCr &
                                          "请选择是否保存本次练习的状态？" & vbCr &
                                          "如果您选择是：软件将把已出现的生词从源文件中删除并分别保存到，" & vbCr &
                                          "了解（myfiles\known.txt）和见过(myfiles\seen.txt)中。", MsgBoxStyle.YesNo, "保存并退出")
                If dr = MsgBoxResult.Yes Then
                    saveAndExit()
                End If
            End If
            initializeAndReturn()
        End If
        MyBase.WndProc(m)
    End Sub

    ''' <summary>
    ''' buttonRandom chooses the answer button each tick; indexRandom chooses word indices and
    ''' distractor meanings.
    ''' </summary>
    Private buttonRandom As New Random
    ''' <summary>
    ''' Ranges over 1..4 once a tick has run; 0 means no word is shown yet.
    ''' </summary>
    Private rightButton As Integer = 0 'Holding the answer
    Private indexRandom As New Random
    ''' <summary>
    ''' Set by get4wordsAnd1right to the slot of the word on screen; Timer1_Tick passes it on to
    ''' swapTheArray.
    ''' </summary>
    Private wordIndex As Integer = -1
    Private thisWorden As String = ""
    Private thisWordcn As String = ""
    Private word1cn As String = ""
    Private word2cn As String = ""
    Private word3cn As String = ""
    ''' <summary>
    ''' Number of words shown so far; passed as j to get4wordsAnd1right and swapTheArray and
    ''' compared with wordCount to end the session.
    ''' </summary>
    Private shownCount As Integer = 0

    ''' <summary>
    ''' An answer is scored only while Timer1 is disabled. Timer1_Tick disables it after showing a
    ''' word and this handler re-enables it, so a second click on the same word scores nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' When offline, the first click hides the connection hint in Label14.
        If online = False Then Label14.Visible = False
        If Timer1.Enabled = False Then
            If rightButton = 1 Then
                Button1.BackColor = Color.Green
                rightWordCounter += 1
                putRightWordCounter()
                ' The counter is raised first, so the slot is counter - 1. The arrays hold
                ' wordCount + 1 entries.
                rightWorden(rightWordCounter - 1) = thisWorden
                rightWordcn(rightWordCounter - 1) = thisWordcn
            Else
                ' On a wrong pick, the button holding the correct meaning (rightButton) is painted
                ' red; the clicked button keeps its colour.
                Select Case rightButton
                    Case 2
                        Button2.BackColor = Color.Red
                    Case 3
                        Button3.BackColor = Color.Red
                    Case 4
                        Button4.BackColor = Color.Red
                End Select
                wrongWordCounter += 1
                putWrongWordCounter()
                wrongWorden(wrongWordCounter - 1) = thisWorden
                wrongWordcn(wrongWordCounter - 1) = thisWordcn
            End If
        End If
        ' Re-enabling the timer schedules the next word; the green or red marking stays until the
        ' next tick calls resetColor.
        Timer1.Enabled = True

        ' shownCount equals wordCount once the last word has been shown, so this click ends the
        ' session.
        If shownCount = wordCount Then
            ' Stopping the timer keeps a new word from appearing behind the save prompt.
            Timer1.Enabled = False
            Dim dr As MsgBoxResult
            dr = MsgBox("恭喜您，您已经完成了此次练习！" & vbCr &
                        "请选择是否保存本次练习的状态？" & vbCr &
                        "如果您选择是：软件将把已出现的生词从源文件中删除并分别保存到，" & vbCr &
                        "了解（myfiles\known.txt）和见过(myfiles\seen.txt)中。", MsgBoxStyle.YesNo, "保存并退出")
            If dr = MsgBoxResult.Yes Then
                saveAndExit()
            End If
            initializeAndReturn()
        End If

    End Sub

    ''' <summary>
    ''' Same scoring as Button1_Click, with 2 as the button this handler stands for.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If online = False Then Label14.Visible = False
        If Timer1.Enabled = False Then
            If rightButton = 2 Then
                Button2.BackColor = Color.Green
                rightWordCounter += 1
                putRightWordCounter()
                rightWorden(rightWordCounter - 1) = thisWorden
                rightWordcn(rightWordCounter - 1) = thisWordcn
            Else
                Select Case rightButton
                    Case 1
                        Button1.BackColor = Color.Red
                    Case 3
                        Button3.BackColor = Color.Red
                    Case 4
                        Button4.BackColor = Color.Red
                End Select
                wrongWordCounter += 1
                putWrongWordCounter()
                wrongWorden(wrongWordCounter - 1) = thisWorden
                wrongWordcn(wrongWordCounter - 1) = thisWordcn
            End If
        End If
        Timer1.Enabled = True

        If shownCount = wordCount Then
            Timer1.Enabled = False
            Dim dr As MsgBoxResult
            dr = MsgBox("恭喜您，您已经完成了此次练习！" & vbCr &
                        "请选择是否保存本次练习的状态？" & vbCr &
                        "如果您选择是：软件将把已出现的生词从源文件中删除并分别保存到，" & vbCr &
                        "了解（myfiles\known.txt）和见过(myfiles\seen.txt)中。", MsgBoxStyle.YesNo, "保存并退出")
            If dr = MsgBoxResult.Yes Then
                saveAndExit()
            End If
            initializeAndReturn()
        End If
    End Sub

    ''' <summary>
    ''' Same scoring as Button1_Click, with 3 as the button this handler stands for.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If online = False Then Label14.Visible = False
        If Timer1.Enabled = False Then
            If rightButton = 3 Then
                Button3.BackColor = Color.Green
                rightWordCounter += 1
                putRightWordCounter()
                rightWorden(rightWordCounter - 1) = thisWorden
                rightWordcn(rightWordCounter - 1) = thisWordcn
            Else
                Select Case rightButton
                    Case 1
                        Button1.BackColor = Color.Red
                    Case 2
                        Button2.BackColor = Color.Red
                    Case 4
                        Button4.BackColor = Color.Red
                End Select
                wrongWordCounter += 1
                putWrongWordCounter()
                wrongWorden(wrongWordCounter - 1) = thisWorden
                wrongWordcn(wrongWordCounter - 1) = thisWordcn
            End If
        End If
        Timer1.Enabled = True


        If shownCount = wordCount Then
            Timer1.Enabled = False
            Dim dr As MsgBoxResult
            dr = MsgBox("恭喜您，您已经完成了此次练习！" & vbCr &
                        "请选择是否保存本次练习的状态？" & vbCr &
                        "如果您选择是：软件将把已出现的生词从源文件中删除并分别保存到，" & vbCr &
                        "了解（myfiles\known.txt）和见过(myfiles\seen.txt)中。", MsgBoxStyle.YesNo, "保存并退出")
            If dr = MsgBoxResult.Yes Then
                saveAndExit()
            End If
            initializeAndReturn()
        End If
    End Sub

    ''' <summary>
    ''' Same scoring as Button1_Click, with 4 as the button this handler stands for.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If online = False Then Label14.Visible = False
        If Timer1.Enabled = False Then
            If rightButton = 4 Then
                Button4.BackColor = Color.Green
                rightWordCounter += 1
                putRightWordCounter()
                rightWorden(rightWordCounter - 1) = thisWorden
                rightWordcn(rightWordCounter - 1) = thisWordcn
            Else
                Select Case rightButton
                    Case 1
                        Button1.BackColor = Color.Red
                    Case 2
                        Button2.BackColor = Color.Red
                    Case 3
                        Button3.BackColor = Color.Red
                End Select
                wrongWordCounter += 1
                putWrongWordCounter()
                wrongWorden(wrongWordCounter - 1) = thisWorden
                wrongWordcn(wrongWordCounter - 1) = thisWordcn
            End If
        End If
        Timer1.Enabled = True

        If shownCount = wordCount Then
            Timer1.Enabled = False
            Dim dr As MsgBoxResult
            dr = MsgBox("恭喜您，您已经完成了此次练习！" & vbCr &
                        "请选择是否保存本次练习的状态？" & vbCr &
                        "如果您选择是：软件将把已出现的生词从源文件中删除并分别保存到，" & vbCr &
                        "了解（myfiles\known.txt）和见过(myfiles\seen.txt)中。", MsgBoxStyle.YesNo, "保存并退出")
            If dr = MsgBoxResult.Yes Then
                saveAndExit()
            End If
            initializeAndReturn()
        End If
    End Sub

    ''' <summary>
    ''' Blanks the text and resets the text colour of the four buttons; resetColor restores the back
    ''' colours separately.
    ''' </summary>
    Private Sub ClearBtn()
        Button1.ForeColor = Color.Black
        Button1.Text = ""
        Button2.ForeColor = Color.Black
        Button2.Text = ""
        Button3.ForeColor = Color.Black
        Button3.Text = ""
        Button4.ForeColor = Color.Black
        Button4.Text = ""
    End Sub

    ''' <summary>
    ''' Reads a word list into worden and wordcn in two passes: the first counts lines to size the
    ''' arrays, the second reads pairs. z is ByRef and is only incremented, so callers pass a
    ''' counter that starts at zero.
    ''' </summary>
    Public Sub ReadAFile(ByVal filename As String, ByRef worden() As String, ByRef wordcn() As String, ByRef z As Integer)
        '文件案情读到worden数组里
        '************以下四行用于确定读取worden的长度**************
        Dim objReader As New System.IO.StreamReader(filename, System.Text.Encoding.GetEncoding(0))
        Dim lineCounter As Integer = 0
        Dim strline As String = Nothing

        ' Only lines are counted here; their content is read in the second pass.
        While objReader.Peek <> -1
            objReader.ReadLine()
            lineCounter += 1
        End While
        objReader.Close()

        ' One slot for every two lines, rounded up so that a last word with no meaning line has
        ' one: 10 lines give bound 4 and 7 lines bound 3. The count includes blank lines, so slots
        ' past the last filled pair stay Nothing.
        ReDim worden((lineCounter + 1) \ 2 - 1)      '确定了词库的长度
        ReDim wordcn((lineCounter + 1) \ 2 - 1)
        objReader = System.IO.File.OpenText(filename)
        '-----每循环一次，读取两行-----

        While objReader.Peek() <> -1
            strline = objReader.ReadLine()
            ' VB compares Nothing as an empty string, so a blank line is skipped instead of
            ' starting a pair, and blank separators do not shift the word/meaning alignment. For
            ' lines "apple", "苹果", "", "book", "书": five lines give bound 2, z rises by 2 and slot
            ' 2 stays Nothing.
            If strline <> Nothing Then
                worden(z) = strline
                ' The meaning line is read even at end of file, so a word on the last line gets
                ' Nothing as its meaning.
                wordcn(z) = objReader.ReadLine()
                z = z + 1
            End If
        End While


        objReader.Close()
    End Sub

    ''' <summary>
    ''' Removes from theFile every pair whose English word also appears in subtractedFile. The
    ''' second file is loaded into local arrays with a counter starting at zero, then
    ''' deleteWordsFromFile rewrites theFile.
    ''' </summary>
    Private Sub slimAFile(theFile As String, subtractedFile As String)
        Dim worden() As String = Nothing
        Dim wordcn() As String = Nothing
        Dim countWordBook As Integer = 0
        ReadAFile(subtractedFile, worden, wordcn, countWordBook)
        deleteWordsFromFile(worden, wordcn, theFile)
    End Sub

    ''' <summary>
    ''' Chooses this turn's word from Dialog2.order and three distractor meanings; j is the number
    ''' of words shown and x the word count. Forward takes slot j. Reverse takes x-1-j, so with x =
    ''' 10 and j = 0 it takes slot 9.
    ''' </summary>
    Private Sub get4wordsAnd1right(ByRef worden() As String, ByRef wordcn() As String, ByRef theWorden As String, ByRef theWordcn As String,
                                   ByRef word1cn As String, ByRef word2cn As String, ByRef word3cn As String, ByVal j As Integer, ByVal x As Integer)
        If Dialog2.order = "forward" Then
            wordIndex = j
        ElseIf Dialog2.order = "reverse" Then
            wordIndex = (x - 1) - j
        ElseIf Dialog2.order = "randomly" Then
            ' Random.Next excludes its upper bound, so this picks from j..x-2: with x = 10 and j =
            ' 3 the range is 3..8. When j reaches x-1 the last slot is taken directly. Because
            ' swapTheArray moves each shown word into slot j, slots from j upward hold words not
            ' shown yet.
            If j < (x - 1) Then
                wordIndex = indexRandom.Next(j, x - 1)
            Else
                wordIndex = x - 1
            End If
        End If

        theWorden = worden(wordIndex)   '变量wordIndex,theWorden,theWordcn可去可留
        theWordcn = wordcn(wordIndex)

        ' The lookup runs before the buttons are filled. getPronounceInfoFromNet sets both outputs
        ' on success and on failure, so Label14 gets either the phonetic text or a fallback
        ' message.
        If online Then
            getPronounceInfoFromNet(theWorden, currentWordPronounce, currentWordSound)
            Label14.Text = currentWordSound
            ' CheckBox1 decides whether the audio plays automatically; otherwise only Button5
            ' plays it.
            If CheckBox1.Checked Then
                AxWindowsMediaPlayer1.URL = currentWordPronounce
                AxWindowsMediaPlayer1.Ctlcontrols.play()
            End If
        End If

        ' Each distractor is a random meaning from 0..x-1. If its text equals the correct meaning
        ' or an earlier distractor, it is replaced by the meaning at a fixed offset after
        ' wordIndex, wrapped with Mod (x - 1): with x = 10 and wordIndex = 8, offset 1 gives 9 Mod
        ' 9 = 0. The replacement is not compared again.
        word1cn = wordcn(indexRandom.Next(0, x))
        If word1cn = theWordcn Then
            word1cn = wordcn((wordIndex + 1) Mod (x - 1))
        End If

        word2cn = wordcn(indexRandom.Next(0, x))
        If word2cn = theWordcn Or word2cn = word1cn Then
            word2cn = wordcn((wordIndex + 2) Mod (x - 1))
        End If
        word3cn = wordcn(indexRandom.Next(0, x))
        If word3cn = theWordcn Or word3cn = word1cn Or word3cn = word2cn Then
            word3cn = wordcn((wordIndex + 3) Mod (x - 1))
        End If
    End Sub

    ''' <summary>
    ''' Moves the word just shown into slot j, so slots 0..j-1 hold shown words and j..wordCount-1
    ''' hold unshown ones. It swaps the form fields worden and wordcn, which are what Timer1_Tick
    ''' passes in. j is ByRef, so the caller's counter advances.
    ''' </summary>
    Public Sub swapTheArray(ByRef wordArray1() As String, ByRef wordArray2() As String, wordIndex As Integer, ByRef j As Integer)
        Dim tempString As String
        ' Once j reaches wordCount, only the counter advances. For j = 3 and wordIndex = 7, slots
        ' 3 and 7 trade their word and their meaning.
        If j < wordCount Then
            tempString = worden(j)           '交换单词的位置，避免重复
            worden(j) = worden(wordIndex)
            worden(wordIndex) = tempString

            tempString = wordcn(j)
            wordcn(j) = wordcn(wordIndex)
            wordcn(wordIndex) = tempString
        End If
        j += 1
    End Sub

    ''' <summary>
    ''' rightButton picks the button that gets the correct meaning; the other three get the
    ''' distractors in order.
    ''' </summary>
    Private Sub put4wordsON(theWorden As String, theWordcn As String,
                                   word1cn As String, word2cn As String, word3cn As String)

        Call ClearBtn()



        ' The neutral distractor order is word1cn, word2cn, word3cn from top to bottom, skipping
        ' the button that holds theWordcn.
        Select Case rightButton '需要一个标记表明随机每次分布在哪个button
            Case 1
                Button1.Text = theWordcn
                Button2.Text = word1cn
                Button3.Text = word2cn
                Button4.Text = word3cn
            Case 2
                Button1.Text = word1cn
                Button2.Text = theWordcn
                Button3.Text = word2cn
                Button4.Text = word3cn
            Case 3
                Button1.Text = word1cn
                Button2.Text = word2cn
                Button3.Text = theWordcn
                Button4.Text = word3cn
            Case 4
                Button1.Text = word1cn
                Button2.Text = word2cn
                Button3.Text = word3cn
                Button4.Text = theWordcn
        End Select
        ' Label1 shows the English word in blue to set it apart from the hint texts shown in the
        ' default colour.
        Label1.ForeColor = Color.Blue
        Label1.Text = theWorden
    End Sub

    ''' <summary>
    ''' CadetBlue is the neutral back colour, restored each tick after a click painted a button
    ''' green or red.
    ''' </summary>
    Private Sub resetColor()
        Button1.BackColor = Color.CadetBlue
        Button2.BackColor = Color.CadetBlue
        Button3.BackColor = Color.CadetBlue
        Button4.BackColor = Color.CadetBlue
    End Sub

    ''' <summary>
    ''' One word per tick. rightButton must be set before put4wordsON places the meanings.
    ''' get4wordsAnd1right must run before swapTheArray, which uses the wordIndex it sets.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Next(1, 5) excludes 5, so the answer button is 1 to 4.
        rightButton = buttonRandom.Next(1, 5)
        resetColor()
        Call ClearBtn() '改变排序的时候，要先清区按钥，否则，原来的文字都在BUTTON上面
        Call get4wordsAnd1right(worden, wordcn, thisWorden, thisWordcn, word1cn, word2cn, word3cn, shownCount, wordCount)
        Call reSizeButtons()
        put4wordsON(thisWorden, thisWordcn, word1cn, word2cn, word3cn)
        '**************调换已出现的数组中的单词的位置******************
        'wordCount 是单词库的总的长度，shownCount是变量
        If Dialog2.order = "randomly" Then
            swapTheArray(worden, wordcn, wordIndex, shownCount)  '对worden数组进行同步排序
        Else
            ' Forward and reverse order compute the slot from shownCount alone, so no swap is
            ' needed.
            shownCount += 1
        End If
        ' The next tick waits until a button click re-enables the timer, so each word stays on
        ' screen until it is answered.
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' The denominator is at least 1 because a counter was just raised. For example, 3 right and 1
    ''' wrong give "75.00%". Label13 shows wordCount minus the number answered.
    ''' </summary>
    Private Sub putRightWordCounter()
        Label2.Text = CStr(rightWordCounter)
        Label4.Text = FormatPercent((rightWordCounter) / (rightWordCounter +
                                                         wrongWordCounter), 2)
        Label12.Text = CStr(rightWordCounter + wrongWordCounter)
        Label13.Text = CStr(wordCount - (rightWordCounter + wrongWordCounter))

    End Sub

    ''' <summary>
    ''' Mirror of putRightWordCounter that writes the wrong count to Label3; both methods refresh
    ''' the percentage and the answered and remaining labels.
    ''' </summary>
    Private Sub putWrongWordCounter()
        Label3.Text = CStr(wrongWordCounter)
        Label4.Text = FormatPercent((rightWordCounter) / (rightWordCounter +
                                                         wrongWordCounter), 2)
        Label12.Text = CStr(rightWordCounter + wrongWordCounter)
        Label13.Text = CStr(wordCount - (rightWordCounter + wrongWordCounter))
    End Sub
    ''' <summary>
    ''' Appends to acceptedFilename each pair from the arrays whose English word, compared
    ''' case-insensitively, is not already in the file. It stops at the first Nothing entry or at
    ''' wordCount. The file must exist, because ReadAFile opens it.
    ''' </summary>
    Public Sub putWordsToFile(ByVal Array1() As String, ByVal Array2() As String, ByVal acceptedFilename As String)
        ' rowNumber walks Array1 and Array2 together, from slot 0 to the first Nothing entry or to
        ' wordCount.
        Dim rowNumber As Integer = 0
        Dim oldCount As Integer
        Dim existedCounter As Integer = 0
        Dim existed As Boolean = False
        Dim oldWordBook, oldWordcn As String()
        oldWordBook = Nothing : oldWordcn = Nothing
        oldCount = 0
        ReadAFile(acceptedFilename, oldWordBook, oldWordcn, oldCount)
        Dim sw As StreamWriter
        sw = File.AppendText(acceptedFilename)
        ' The blank line makes the appended pairs start on a fresh line even if the file does not
        ' end with a newline; ReadAFile skips it when the file is read back.
        sw.WriteLine()
        ' Or evaluates both sides, so Array1(wordCount) is read when rowNumber = wordCount. The right
        ' and wrong arrays are ReDim'd to 0..wordCount so that slot exists.
        While Not ((Array1(rowNumber) = Nothing) Or rowNumber = wordCount)
            existed = False
            ' Only slots 0..oldCount-1 are read, the ones ReadAFile filled. Words appended during
            ' this call are not added to oldWordBook, so duplicates inside Array1 are each
            ' written.
            For existedCounter = 0 To oldCount - 1
                If oldWordBook(existedCounter).ToUpper = Array1(rowNumber).ToUpper Then
                    existed = True
                End If
            Next

            If Not existed Then
                sw.WriteLine(Array1(rowNumber))
                sw.WriteLine(Array2(rowNumber))
            End If
            rowNumber += 1
        End While
        sw.Close()
    End Sub

    ''' <summary>
    ''' Rewrites theFilename so that it keeps only the pairs whose English word matches no entry of
    ''' Array1 exactly, with case counting. Trailing Nothing slots in Array1 compare as empty
    ''' strings and match no non-empty word.
    ''' </summary>
    Public Sub deleteWordsFromFile(ByVal Array1() As String, ByVal Array2() As String, ByVal theFilename As String)
        Dim outRowNumber As Integer = 0
        ' A relative name, so the temporary file is created in the current directory, which the
        ' menu handlers set to the word list's folder.
        Dim tempFilename As String = "temp.txt"
        Dim tempCountWordBook As Integer = 0
        Dim tempLength As Integer = Array1.Length
        Dim j As Integer = 0
        Dim wordExisted As Boolean = False
        Dim theWordBook() As String = Nothing
        Dim theWordcn() As String = Nothing
        Call ReadAFile(theFilename, theWordBook, theWordcn, tempCountWordBook)            '读存在的文件
        Dim sw As StreamWriter
        sw = File.CreateText(tempFilename)
        ' Runs over the tempCountWordBook pairs ReadAFile filled, not the full array length.
        While Not (outRowNumber = tempCountWordBook)               '读取存在文件的单词
            wordExisted = False
            For j = 0 To tempLength - 1
                If theWordBook(outRowNumber) = Array1(j) Then
                    wordExisted = True    '如果该单词是已经学会的单词，则不把该单词写入文件
                End If
            Next j
            If Not wordExisted Then
                sw.WriteLine(theWordBook(outRowNumber))
                sw.WriteLine(theWordcn(outRowNumber))
            End If
            outRowNumber += 1
        End While
        sw.Close()
        ' The original is replaced only after the temporary file is complete and closed; between
        ' Delete and Move the list exists only as temp.txt.
        File.Delete(theFilename)
        File.Move(tempFilename, theFilename)
    End Sub

    ''' <summary>
    ''' Opens the turnInHomework form; it does not end the session.
    ''' </summary>
    Private Sub uploadData()
        turnInHomework.Show()
    End Sub

    ''' <summary>
    ''' Shows an information message only and writes no file.
    ''' </summary>
    Private Sub saveAndExit()
        MsgBox("正式版可以将正确、错误的词汇自动分类。" & vbCr &
               "大大提高记忆效率！" & vbCr &
               "试用版不能分类。", MsgBoxStyle.OkOnly)
    End Sub


    ''' <summary>
    ''' Restores the fixed 187 by 39 size each tick. After any resize while the form is wider than
    ''' 410 pixels, AutoSize is turned on so long meanings can widen the buttons; nothing here turns
    ''' it off again.
    ''' </summary>
    Private Sub reSizeButtons()
        Button1.Size = New Size(187, 39)
        Button2.Size = New Size(187, 39)
        Button3.Size = New Size(187, 39)
        Button4.Size = New Size(187, 39)
        ' FormResize is set by Form1_Resize and cleared only by initializeAndReturn.
        If FormResize = True And Me.Size.Width > 410 Then
            Button1.AutoSize = True
            Button2.AutoSize = True
            Button3.AutoSize = True
            Button4.AutoSize = True
        End If
    End Sub

    ''' <summary>
    ''' The dialog's result is not checked, and an empty FileName is taken as no file chosen. On
    ''' success the practice menu is enabled and the open item disabled, so one list is chosen per
    ''' session.
    ''' </summary>
    Private Sub 打开OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开OToolStripMenuItem.Click
        OpenFileDialog1.ShowDialog()
        filename = OpenFileDialog1.FileName
        If filename = "" Then
            MsgBox("您未选择词库文件，请重新选择！")
        Else
            presentFile = filename
            L练习ToolStripMenuItem.Enabled = True
            Label1.Text = "请选择练习菜单下的练习项目"
            打开OToolStripMenuItem.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Offers the save prompt if any answer was given, then asks whether to submit the results.
    ''' </summary>
    Private Sub 退出EToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出EToolStripMenuItem.Click
        If Label12.Text <> "0" Then
            Dim dr As MsgBoxResult
            dr = MsgBox("恭喜您，您已经完成了此次练习！" & vbCr &
                                      "请选择是否保存本次练习的状态？" & vbCr &
                                      "如果您选择是：软件将把已出现的生词从源文件中删除并分别保存到，" & vbCr &
                                      "了解（myfiles\known.txt）和见过(myfiles\seen.txt)中。", MsgBoxStyle.YesNo, "保存并退出")
            If dr = MsgBoxResult.Yes Then
                saveAndExit()
            End If
        End If

        Dim answer As MsgBoxResult
        ' Anything but Yes returns to mainWindow.
        answer = MsgBox("是否将练习结果提交到启明英语网？", MsgBoxStyle.YesNoCancel, "提交作业")
        If answer = vbYes Then
            uploadData()
        Else
            initializeAndReturn()
        End If
    End Sub
    Dim FormResize As Boolean = False
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        FormResize = True
    End Sub

    ''' <summary>
    ''' Starts the meaning drill on presentFile. A list ending in seen.txt is pruned of the words in
    ''' known.txt beside it. Lists ending in the other listed suffixes are used as they are, and any
    ''' other list asks whether to prune. Then the list is loaded, must hold more than four words,
    ''' the result arrays are sized and Dialog2 sets the order before the timer starts.
    ''' </summary>
    Private Sub 词义MToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 词义MToolStripMenuItem.Click
        Button1.Visible = True
        Button2.Visible = True
        Button3.Visible = True
        Button4.Visible = True
        L练习ToolStripMenuItem.Enabled = False

        Dim letterNumber As Integer = presentFile.Length
        ' The last eight characters decide the case: for a path ending in "\myfiles\seen.txt" the
        ' value is "seen.txt".
        Dim tempLetters As String = presentFile.Substring(letterNumber - 8)
        Dim response As MsgBoxResult
        Select Case tempLetters   '用于判断删除还是不删除
            Case "seen.txt"
                MsgBox("启明宝贝自动为您删除此文件中已经记住的单词")
                ' Builds the path of known.txt in the same folder as the list.
                Call slimAFile(presentFile, presentFile.Substring(0, presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\known.txt")
            Case "sten.txt"
            Case "oken.txt"
            Case "nown.txt"
            Case "pelt.txt"
            Case Else
                ' Makes the relative paths "myfiles\known.txt" and "temp.txt" resolve in the word
                ' list's folder. The path must contain a directory separator.
                Directory.SetCurrentDirectory(presentFile.Substring(0, presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))

                response = MsgBox("是否删除此词库中已经记住的单词?", MsgBoxStyle.YesNo, "删除已学单词")

                If response = MsgBoxResult.Yes Then
                    slimAFile(presentFile, "myfiles\known.txt")
                End If
        End Select
        ' Reads from filename, the path chosen in the open dialog, which is also presentFile.
        ReadAFile(filename, worden, wordcn, wordCount)
        ' Fewer than five words cannot fill four buttons with different meanings. End stops the
        ' whole application at once.
        If wordCount <= 4 Then
            MsgBox("单词数小于5个，不能进行练习！" & vbCr & "程序将退出")
            End
        End If
        Label11.Text = wordCount
        ' ReDim(wordCount) gives slots 0..wordCount, one more than the word count.
        ReDim rightWorden(wordCount), rightWordcn(wordCount)
        ReDim wrongWorden(wordCount), wrongWordcn(wordCount)
        ' Dialog2 is modal, so Dialog2.order is set before the first tick calls
        ' get4wordsAnd1right.
        Dialog2.ShowDialog()
        Timer1.Enabled = True
    End Sub


    ''' <summary>
    ''' Spelling practice needs the key file to exist and to pass Form_verifyKeyFile's check. It
    ''' then offers to prune words listed in spelt.txt, asks the order, loads the list, shows
    ''' Dialog1 and hides this form.
    ''' </summary>
    Private Sub 拼写SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 拼写SToolStripMenuItem.Click
        If File.Exists("c:\密钥.byte") Then
            If Form_verifyKeyFile.doDecryptWithPublicKey() Then
                Dim letterNumber As Integer = presentFile.Length
                Dim tempLetters As String = presentFile.Substring(letterNumber - 8)
                Dim response As MsgBoxResult

                Select Case tempLetters   '用于判断删除还是不删除
                    Case "seen.txt"
                    Case "sten.txt"
                    Case "oken.txt"
                    Case "nown.txt"
                    Case "pelt.txt"
                    Case Else
                        Directory.SetCurrentDirectory(presentFile.Substring(0, presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                        response = MsgBox("是否删除此词库中已经会拼的单词?", MsgBoxStyle.YesNo, "删除会拼单词")
                        If response = MsgBoxResult.Yes Then
                            slimAFile(presentFile, "myfiles\spelt.txt")
                        End If
                End Select
                Dialog2.ShowDialog()
                ReadAFile(presentFile, worden, wordcn, wordCount)
                ReDim rightWorden(wordCount), rightWordcn(wordCount)
                ReDim wrongWorden(wordCount), wrongWordcn(wordCount)
                Dialog1.Show()
                ' Hidden, not closed, so the loaded arrays and wordCount stay set for the spelling
                ' forms.
                Me.Hide()
            Else
                MsgBox("密钥不合法，请与启明英语联系！")
            End If
        Else
            MsgBox("您还未注册成功，请先注册再使用此功能！")
        End If
    End Sub

    ''' <summary>
    ''' Only hides this form; what shows next is outside this handler.
    ''' </summary>
    Private Sub 阅读器RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 阅读器RToolStripMenuItem.Click
        Me.Hide()
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Same key-file check as the spelling menu; on success this form is hidden.
    ''' </summary>
    Private Sub 电影院MToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 电影院MToolStripMenuItem.Click
        If File.Exists("c:\密钥.byte") Then
            If Form_verifyKeyFile.doDecryptWithPublicKey() Then
                Me.Hide()
            Else
                MsgBox("密钥不合法，请与启明英语联系！")
            End If
        Else
            MsgBox("您还未注册成功，请先注册再使用此功能！")
        End If
    End Sub

    Private Sub 导入词库LToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导入词库LToolStripMenuItem.Click
        Form_ciba2bob.Show()
    End Sub

    Private Sub 下载电影DToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 下载电影DToolStripMenuItem.Click

    End Sub

    Private Sub 软件注册RToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 软件注册RToolStripMenuItem.Click
        Form_register.Show()
    End Sub

    Private Sub 在线帮助OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 在线帮助OToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens the help file in the application folder with the shell's default handler for its type.
    ''' </summary>
    Private Sub 本地帮助ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 本地帮助ToolStripMenuItem.Click
        Dim filePath As String = My.Application.Info.DirectoryPath & "\" & "门特宝贝帮助文件.chm"
        System.Diagnostics.Process.Start(filePath)
    End Sub

    ''' <summary>
    ''' Entry point used by other forms to start the meaning drill on a given path. Unlike the menu
    ''' handler, asking to prune a general list only shows a message, and a list that is too short
    ''' returns to mainWindow instead of stopping the application.
    ''' </summary>
    Public Sub comeInWithAfile(ByVal aFileName As String)
        presentFile = aFileName
        Button1.Visible = True
        Button2.Visible = True
        Button3.Visible = True
        Button4.Visible = True

        Dim letterNumber As Integer = presentFile.Length
        Dim tempLetters As String = presentFile.Substring(letterNumber - 8)
        Dim response As MsgBoxResult
        Select Case tempLetters   '用于判断删除还是不删除
            Case "seen.txt"
                MsgBox("启明宝贝自动为您删除此文件中已经记住的单词")
                slimAFile(presentFile, presentFile.Substring(0, presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)) & "\known.txt")
            Case "sten.txt"
            Case "oken.txt"
            Case "nown.txt"
            Case "pelt.txt"
            Case Else
                Directory.SetCurrentDirectory(presentFile.Substring(0, presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))

                response = MsgBox("是否删除此词库中已经记住的单词?", MsgBoxStyle.YesNo, "删除已学单词")

                If response = MsgBoxResult.Yes Then
                    MsgBox("试用版不能删除已学的单词")
                End If
        End Select
        ' Reads aFileName directly; filename is not set on this path.
        ReadAFile(aFileName, worden, wordcn, wordCount)
        If wordCount <= 4 Then
            MsgBox("单词数小于5个，不能进行练习！" & vbCr & "程序将退出")
            initializeAndReturn()
        Else
            Label11.Text = wordCount
            ReDim rightWorden(wordCount), rightWordcn(wordCount)
            ReDim wrongWorden(wordCount), wrongWordcn(wordCount)
            Dialog2.ShowDialog()
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clears every session field, including wordCount and shownCount, which ReadAFile and the
    ''' tick logic count from. It then closes this form, Dialog2 and Form2 and shows mainWindow.
    ''' </summary>
    Public Sub initializeAndReturn()
        presentFile = Nothing
        wordCount = 0 'counter of WordCnVocab
        worden = Nothing
        wordcn = Nothing
        rightWorden = Nothing
        rightWordcn = Nothing
        wrongWorden = Nothing
        wrongWordcn = Nothing
        filename = Nothing
        rightWordCounter = 0
        wrongWordCounter = 0
        percentage = 0
        rightButton = 0
        wordIndex = -1
        thisWorden = ""
        thisWordcn = ""
        word1cn = ""
        word2cn = ""
        word3cn = ""
        shownCount = 0
        FormResize = False
        Me.Close()
        Dialog2.Close()
        Form2.Close()
        mainWindow.Show()
    End Sub

    ''' <summary>
    ''' Offers the save prompt if any answer was given, then ends the session whatever the answer.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If Label12.Text <> "0" Then
            Dim dr As MsgBoxResult
            dr = MsgBox("恭喜您，您已经完成了此次练习！" & vbCr &
                        "请选择是否保存本次练习的状态？" & vbCr &
                        "如果您选择是：软件将把已出现的生词从源文件中删除并分别保存到，" & vbCr &
                        "了解（myfiles\known.txt）和见过(myfiles\seen.txt)中。", MsgBoxStyle.YesNo, "保存并退出")
            If dr = MsgBoxResult.Yes Then
                saveAndExit()
            End If
        End If
        initializeAndReturn()
    End Sub

    ''' <summary>
    ''' Prepares spelling practice: the prune prompt only shows a message, Dialog2 sets the order,
    ''' the list is loaded and the result arrays are sized before Form2 opens. Form2.degree is
    ''' copied from mainWindow.degree, and this form stays visible.
    ''' </summary>
    Public Sub doSpellingWithAfileAndDegree(aFileName As String, degree As Integer)

        presentFile = aFileName
        Dim letterNumber As Integer = presentFile.Length
        Dim tempLetters As String = presentFile.Substring(letterNumber - 8)
        Dim response As MsgBoxResult
        Select Case tempLetters   '用于判断删除还是不删除
            Case "seen.txt"
            Case "sten.txt"
            Case "oken.txt"
            Case "nown.txt"
            Case "pelt.txt"
            Case Else
                Directory.SetCurrentDirectory(presentFile.Substring(0, presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))

                response = MsgBox("是否删除此词库中已经会拼的单词?", MsgBoxStyle.YesNo, "删除会拼单词")

                If response = MsgBoxResult.Yes Then
                    MsgBox("注册后，可以删除已学单词，避免重复劳动，学习效率更高")
                End If
        End Select

        Dialog2.ShowDialog()
        ReadAFile(presentFile, worden, wordcn, wordCount)
        ReDim rightWorden(wordCount), rightWordcn(wordCount)
        ReDim wrongWorden(wordCount), wrongWordcn(wordCount)

        Form2.degree = mainWindow.degree
        Form2.Show()

    End Sub
    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub
    ''' <summary>
    ''' Replays the audio address stored by the last lookup; it may be the local fallback sound.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        pronounce2(currentWordPronounce)
    End Sub
    ''' <summary>
    ''' Downloads the dictionary XML as plain text and cuts out the text between the first
    ''' "&lt;pron&gt;" and "&lt;/pron&gt;". For "&lt;pron&gt;abc&lt;/pron&gt;", startIndex is 6, the
    ''' closing tag is at 9 and the length is 3, giving "abc". The player's URL is set but nothing
    ''' is played; on a download error the message is shown and "" returned.
    ''' </summary>
    Public Function pronounce(word As String) As String
        Dim objWC As New System.Net.WebClient

        Dim url As String = "http://dict-co.iciba.com/api/dictionary.php?w=" & word

        Dim contentString As String
        Try
            contentString = objWC.DownloadString(url)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return ""
        End Try
        Dim startIndex As Integer = contentString.IndexOf("<pron>") + "<pron>".Length
        Dim pronURL As String = contentString.Substring(startIndex, contentString.IndexOf("</pron>") - startIndex)
        AxWindowsMediaPlayer1.URL = pronURL
        Return pronURL
    End Function
    ''' <summary>
    ''' Parses the response with XmlDocument, plays the first pron node's address and shows the
    ''' first ps node in brackets. Nothing is caught here, so network and parsing errors reach the
    ''' caller.
    ''' </summary>
    Public Sub pronounce1(word As String)
        Dim tempString As String = ""
        Dim httpCS As HttpWebRequest = WebRequest.Create("http://dict-co.iciba.com/api/dictionary.php?w=" & word)
        httpCS.Method = "GET"
        Dim httpRP As HttpWebResponse = httpCS.GetResponse
        Dim streamReceive As Stream = httpRP.GetResponseStream
        Dim streamRead As StreamReader = New StreamReader(streamReceive)

        ' ReadToEnd consumes the whole stream, so the loop body runs at most once.
        Do While Not streamRead.Peek < 0
            tempString = streamRead.ReadToEnd
        Loop
        streamRead.Close()

        Dim doc As New XmlDocument
        doc.LoadXml(tempString)

        Dim pronNodes As XmlNodeList
        Dim psNodes As XmlNodeList
        pronNodes = doc.GetElementsByTagName("pron")
        AxWindowsMediaPlayer1.URL = pronNodes(0).InnerText
        AxWindowsMediaPlayer1.Ctlcontrols.play()

        psNodes = doc.GetElementsByTagName("ps")
        Dim phonetic As String
        phonetic = psNodes(0).InnerText
        Label14.Text = "[" & phonetic & "]"
    End Sub
    ''' <summary>
    ''' Used by get4wordsAnd1right. Results come back through the ByRef parameters. Any exception in
    ''' the request, the XML parsing or a missing node goes to the Catch, which sets a local Windows
    ''' sound file and a no-phonetic message instead.
    ''' </summary>
    Public Sub getPronounceInfoFromNet(ByVal word As String, ByRef pronounce As String, ByRef sound As String)
        Dim tempString As String = ""
        Dim httpCS As HttpWebRequest
        Dim httpRP As HttpWebResponse
        Try
            Dim streamReceive As Stream
            httpCS = WebRequest.Create("http://dict-co.iciba.com/api/dictionary.php?w=" & word)
            Dim streamRead As StreamReader
            httpCS.Method = "GET"
            httpRP = httpCS.GetResponse
            Dim doc As XmlDocument
            streamReceive = httpRP.GetResponseStream
            streamRead = New StreamReader(streamReceive)
            Dim pronNodes, psNodes As XmlNodeList
            Do While Not streamRead.Peek < 0
                tempString = streamRead.ReadToEnd
            Loop
            ' Closing releases the connection; Mono keeps it busy until then, and a third lookup would wait.
            streamRead.Close()

            doc = New XmlDocument
            doc.LoadXml(tempString)

            pronNodes = doc.GetElementsByTagName("pron")
            ' Only the first pron and ps nodes are used when the response holds several.
            pronounce = pronNodes(0).InnerText
            psNodes = doc.GetElementsByTagName("ps")
            sound = "[" & psNodes(0).InnerText & "]"
        Catch ex As Exception
            pronounce = "c:\windows\media\ding.wav"
            sound = "没有音标"

        End Try
    End Sub
    ''' <summary>
    ''' Downloads and parses the same dictionary XML as getPronounceInfoFromNet, without exception
    ''' handling.
    ''' </summary>
    Public Sub getPronounceInfoFromNet1(ByVal word As String, ByRef pronounce As String, ByRef sound As String)


        Dim tempString As String = ""
        Dim httpCS As HttpWebRequest
        httpCS = WebRequest.Create("http://dict-co.iciba.com/api/dictionary.php?w=" & word)
        httpCS.Method = "GET"
        Dim httpRP As HttpWebResponse
        httpRP = httpCS.GetResponse
        Dim streamReceive As Stream
        streamReceive = httpRP.GetResponseStream
        Dim streamRead As StreamReader = New StreamReader(streamReceive)

        Do While Not streamRead.Peek < 0
            tempString = streamRead.ReadToEnd
        Loop
        streamRead.Close()

        Dim doc As New XmlDocument
        doc.LoadXml(tempString)


    End Sub

    ''' <summary>
    ''' Overload chosen by its fourth argument. It also returns the first acceptation node in
    ''' brackets, and on failure sets a third fallback message for the meaning.
    ''' </summary>
    Public Sub getPronounceInfoFromNet(ByVal word As String, ByRef pronounce As String, ByRef sound As String, ByRef meaning As String)
        Dim tempString As String = ""
        Dim httpCS As HttpWebRequest
        Dim httpRP As HttpWebResponse
        Try
            Dim streamReceive As Stream
            httpCS = WebRequest.Create("http://dict-co.iciba.com/api/dictionary.php?w=" & word)
            Dim streamRead As StreamReader
            httpCS.Method = "GET"
            httpRP = httpCS.GetResponse
            Dim doc As XmlDocument
            streamReceive = httpRP.GetResponseStream
            streamRead = New StreamReader(streamReceive)
            Dim acceptationNodes, pronNodes, psNodes As XmlNodeList
            Do While Not streamRead.Peek < 0
                tempString = streamRead.ReadToEnd
            Loop
            ' Closing releases the connection; Mono keeps it busy until then, and a third lookup would wait.
            streamRead.Close()

            doc = New XmlDocument
            doc.LoadXml(tempString)

            pronNodes = doc.GetElementsByTagName("pron")
            pronounce = pronNodes(0).InnerText
            psNodes = doc.GetElementsByTagName("ps")
            sound = "[" & psNodes(0).InnerText & "]"
            acceptationNodes = doc.GetElementsByTagName("acceptation")
            meaning = "[" & acceptationNodes(0).InnerText & "]"
        Catch ex As Exception
            pronounce = "c:\windows\media\ding.wav"
            sound = "没有音标"
            meaning = "没查到词义"
        End Try
    End Sub

    ''' <summary>
    ''' Writes schema validation errors and warnings to the console; other severities are ignored.
    ''' Shared, so it needs no form instance to serve as a handler.
    ''' </summary>
    Public Shared Sub ValidationEventHandler(ByVal sender As Object, ByVal e As Xml.Schema.ValidationEventArgs)
        Select Case e.Severity
            Case Xml.Schema.XmlSeverityType.Error
                Console.WriteLine("Error: {0}", e.Message)
            Case Xml.Schema.XmlSeverityType.Warning
                Console.WriteLine("Warning {0}", e.Message)
        End Select
    End Sub

    ''' <summary>
    ''' Sets the player's source and starts playback at once; used by Button5 with the stored audio
    ''' address.
    ''' </summary>
    Private Sub pronounce2(ByVal URLaddress As String)
        AxWindowsMediaPlayer1.URL = URLaddress
        AxWindowsMediaPlayer1.Ctlcontrols.play()
    End Sub

    ''' <summary>
    ''' Shows the phonetic label while CheckBox2 is checked and hides it otherwise.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Label14.Visible = True
        ElseIf CheckBox2.Checked = False Then
            Label14.Visible = False
        End If
    End Sub
End Class
