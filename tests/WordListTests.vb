Imports System.IO
Imports System.Reflection
Imports SyraTo.My.MyProject

''' <summary>
''' Exercises the word-list features through the default forms: the meaning quiz in Form1 started
''' from mainWindow, the spelling drill in Form2, the notebook and plain-text imports, and Form1's
''' file helpers. Each test runs inside Ui.Run, so forms start fresh. Modal windows are answered by
''' queueing Ui.Reply, Ui.Answer and Ui.ChooseFile before the click that opens them, in the order
''' they will open; a reply left unused goes to the next modal window. Ui.Messages then holds the
''' message box texts for the assertions. Lists live in temporary folders made by Ui.NewLibrary.
''' </summary>
Public Class WordListTests
    ''' <summary>
    ''' Six word and meaning pairs on LF-separated lines, with one blank line after the second pair.
    ''' The tests that count six words show that the blank line is skipped rather than shifting the
    ''' pairing.
    ''' </summary>
    Private Const sixPairs As String = "apple" & vbLf & "苹果" & vbLf & "book" & vbLf & "书" & vbLf & vbLf & "cat" & vbLf & "猫" & vbLf &
                                       "dog" & vbLf & "狗" & vbLf & "river" & vbLf & "河" & vbLf & "mountain" & vbLf & "山" & vbLf

    ''' <summary>
    ''' Chooses a word list in mainWindow and starts the meaning quiz in the given order (1 to 3 are
    ''' Dialog2's choices; 0 expects no order dialog).
    ''' </summary>
    Private Shared Sub startQuiz(ByVal list As String, ByVal order As Integer)
        Forms.mainWindow.Show()
        ' The file dialog's answer is queued before Button1 opens it, since answers are taken from
        ' the queue in the order modal windows appear.
        Ui.ChooseFile(Forms.mainWindow.OpenFileDialog1, list)
        Forms.mainWindow.Button1.PerformClick()
        ' Choosing the list is followed by a message box, answered No; where no such box opens,
        ' this reply falls to the next modal window instead.
        Ui.Reply(DialogResult.No)
        ' With order above 0, the Dialog2 answer finds RadioButton1 to RadioButton3 by name among
        ' its direct controls, checks it and presses OK; with order 0 nothing is queued, so no
        ' order dialog may open.
        If order > 0 Then Ui.Answer(Sub(f)
                      Dim d As SyraTo.Dialog2 = f
                      CType(d.Controls("RadioButton" & order), RadioButton).Checked = True
                      d.OK_Button.PerformClick()
                  End Sub)
        ' A 100 ms interval keeps the waits on Timer1 and on the next word well inside WaitFor's
        ' ten seconds.
        Forms.Form1.Timer1.Interval = 100
        Forms.mainWindow.Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Looks through the four answer buttons in the order Button3, Button4, Button1, Button2. It
    ''' returns the first whose text equals meaning when right is True, or differs from it when
    ''' right is False, and Nothing if none fits. For example, meaning "书" with right False gives
    ''' the first button showing another meaning.
    ''' </summary>
    Private Shared Function answerButton(ByVal meaning As String, ByVal right As Boolean) As Button
        For Each b As Button In {Forms.Form1.Button3, Forms.Form1.Button4, Forms.Form1.Button1, Forms.Form1.Button2}
            If (b.Text = meaning) = right Then Return b
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub MeaningQuizScoresAnswersAndReturns()
        Ui.Run(Sub()
                   Dim list As String = Path.Combine(Ui.NewLibrary("words.txt", sixPairs), "words.txt")
                   startQuiz(list, 1)
                   ' Starting the quiz hides mainWindow.
                   Assert.False(Forms.mainWindow.Visible)
                   Assert.True(Ui.WaitFor(Function() Forms.Form1.Label1.Text = "apple"))
                   ' Label11 reads 6, the pair count of sixPairs; the blank line adds nothing.
                   Assert.Equal("6", Forms.Form1.Label11.Text)
                   Dim right As Button = answerButton("苹果", True)
                   right.PerformClick()
                   Assert.Equal(Color.Green, right.BackColor)
                   ' After one right answer the labels read 1, 0, 1 and 5, and Label12 plus
                   ' Label13 still sums to the six words.
                   Assert.Equal({"1", "0", "1", "5"}, {Forms.Form1.Label2.Text, Forms.Form1.Label3.Text, Forms.Form1.Label12.Text, Forms.Form1.Label13.Text})
                   Assert.True(Ui.WaitFor(Function() Forms.Form1.Label1.Text = "book"))
                   Dim wrong As Button = answerButton("书", False)
                   Dim correct As Button = answerButton("书", True)
                   wrong.PerformClick()
                   ' A wrong click marks the button with the right meaning red, where a right
                   ' click turns its own button green.
                   Assert.Equal(Color.Red, correct.BackColor)
                   ' After one right and one wrong answer, Label4 shows 1 of 2 as 50.00%, and
                   ' Label12 and Label13 move to 2 and 4.
                   Assert.Equal({"1", "1", "50.00%", "2", "4"}, {Forms.Form1.Label2.Text, Forms.Form1.Label3.Text, Forms.Form1.Label4.Text, Forms.Form1.Label12.Text, Forms.Form1.Label13.Text})
                   Ui.Reply(DialogResult.No)
                   ' Button15 leaves the session. Its save question is answered by the No queued
                   ' just before, and mainWindow shows again.
                   Forms.Form1.Button15.PerformClick()
                   Assert.Contains("请选择是否保存本次练习的状态？", Ui.Messages.Last())
                   Assert.True(Forms.mainWindow.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuizOrdersAndSessionEnd()
        Ui.Run(Sub()
                   Dim list As String = Path.Combine(Ui.NewLibrary("words.txt", sixPairs), "words.txt")
                   ' Reverse: the last pair comes first. The last answer on Button1 or Button2 also returns.
                   startQuiz(list, 2)
                   ' In reverse order the first word is mountain, the last pair of sixPairs.
                   Assert.True(Ui.WaitFor(Function() Forms.Form1.Label1.Text = "mountain"))
                   For k As Integer = 1 To 6
                       ' Each answer waits until Timer1 has stopped after the previous one.
                       Assert.True(Ui.WaitFor(Function() Not Forms.Form1.Timer1.Enabled))
                       ' The reply is queued just before the sixth answer, the click that ends the
                       ' session with a message box.
                       If k = 6 Then Ui.Reply(DialogResult.No)
                       ' Button1 and Button2 alternate, whichever holds the right meaning, so the
                       ' session ends after six answers whatever their score.
                       If k Mod 2 = 0 Then Forms.Form1.Button2.PerformClick() Else Forms.Form1.Button1.PerformClick()
                   Next
                   Assert.True(Forms.mainWindow.Visible)
                   ' Randomly: every word once, then the session ends through Button3 or Button4.
                   startQuiz(list, 3)
                   Dim shown As New List(Of String)
                   For k As Integer = 1 To 6
                       ' The wait demands a word not yet in shown, so six passes collect six
                       ' different words and prove the random order repeats none.
                       Assert.True(Ui.WaitFor(Function() Forms.Form1.Label1.Text <> "" AndAlso Not shown.Contains(Forms.Form1.Label1.Text) AndAlso Not Forms.Form1.Timer1.Enabled))
                       shown.Add(Forms.Form1.Label1.Text)
                       If k = 6 Then Ui.Reply(DialogResult.No)
                       Forms.Form1.Button4.PerformClick()
                   Next
                   ' Sorting makes the check independent of the random order.
                   Assert.Equal({"apple", "book", "cat", "dog", "mountain", "river"}, shown.OrderBy(Function(w) w).ToArray())
                   Assert.Contains("恭喜您，您已经完成了此次练习！", Ui.Messages.Last())
                   Assert.True(Forms.mainWindow.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub QuizRefusesFewerThanFivePairsAndMainWindowAsksForAList()
        Ui.Run(Sub()
                   Forms.mainWindow.Show()
                   Forms.mainWindow.Button2.PerformClick()
                   Forms.mainWindow.Button3.PerformClick()
                   ' With no list chosen, Button2 and Button3 each show the same message, so two
                   ' texts are recorded.
                   Assert.Equal({"您未选择词库文件，请重新选择！", "您未选择词库文件，请重新选择！"}, Ui.Messages.ToArray())
                   Dim list As String = Path.Combine(Ui.NewLibrary("few.txt", "a" & vbLf & "一" & vbLf & "b" & vbLf & "二" & vbLf), "few.txt")
                   ' With two pairs the quiz refuses to start, so order 0 queues no order dialog;
                   ' mainWindow stays visible and Timer1 never runs.
                   startQuiz(list, 0)
                   Assert.Contains("单词数小于5个，不能进行练习！", Ui.Messages.Last())
                   Assert.True(Forms.mainWindow.Visible)
                   Assert.False(Forms.Form1.Timer1.Enabled)
               End Sub)
    End Sub

    ''' <summary>Starts the spelling drill from mainWindow on a list, forward, with the given degree.</summary>
    Private Shared Sub startSpelling(ByVal list As String, ByVal degree As Integer, ByVal asksToDelete As Boolean)
        Forms.mainWindow.Show()
        ' The degree is set before the drill starts; the drill's Form2 reports it as degree.
        Forms.mainWindow.NumericUpDown1.Value = degree
        Ui.ChooseFile(Forms.mainWindow.OpenFileDialog1, list)
        Forms.mainWindow.Button1.PerformClick()
        ' The tests pass True for a list in the library folder and False for myfiles\spelt.txt,
        ' matching whether a message box follows choosing the list.
        If asksToDelete Then Ui.Reply(DialogResult.No)
        ' Dialog2 is accepted with its default choice, under which the drill begins at the first
        ' pair.
        Ui.Answer(Sub(f) CType(f, SyraTo.Dialog2).OK_Button.PerformClick())
        Forms.mainWindow.Button3.PerformClick()
    End Sub

    <Fact>
    Public Sub SpellingDrillCountsAndSavesRightWords()
        Ui.Run(Sub()
                   Dim folder As String = Ui.NewLibrary("words.txt", sixPairs)
                   startSpelling(Path.Combine(folder, "words.txt"), 9, True)
                   Dim f2 As SyraTo.Form2 = Forms.Form2
                   Assert.Equal(9, f2.degree)
                   Assert.Equal("苹果", f2.Label1.Text)
                   ' Degree 9 exceeds apple's five letters, so all five show as @@@@@.
                   Assert.Equal("@@@@@", f2.Label2.Text)
                   Ui.Type(f2.TextBox1, "apple")
                   ' Typing apple fully makes the three labels read 1, 0 and 1.
                   Assert.Equal({"1", "0", "1"}, {f2.Label14.Text, f2.Label3.Text, f2.Label12.Text})
                   ' A wrong key is refused and the word counts wrong.
                   Ui.Type(f2.TextBox1, "bx")
                   ' Ui.Type leaves a handled key out of the box, so only "b" remains.
                   Assert.Equal("b", f2.TextBox1.Text)
                   Ui.Type(f2.TextBox1, "ook")
                   ' Finishing book after the refused key gives 1 right and 1 wrong, 50.00%, and
                   ' Label13 at 4.
                   Assert.Equal({"1", "1", "50.00%", "4"}, {f2.Label14.Text, f2.Label3.Text, f2.Label4.Text, f2.Label13.Text})
                   ' OK answers the message box at the drill's end, whose text reports five right
                   ' words stored.
                   Ui.Reply(DialogResult.OK)
                   For Each w As String In {"cat", "dog", "river", "mountain"}
                       Ui.Type(f2.TextBox1, w)
                   Next
                   Assert.Contains("5个正确单词存入", Ui.Messages.Last())
                   Assert.True(Forms.mainWindow.Visible)
                   ' Blank lines are dropped before comparing. Every right word is saved with its
                   ' meaning, and book, answered wrong, is left out.
                   Dim spelt As String() = File.ReadAllLines(Path.Combine(folder, "myfiles", "spelt.txt")).Where(Function(l) l <> "").ToArray()
                   Assert.Equal({"apple", "苹果", "cat", "猫", "dog", "狗", "river", "河", "mountain", "山"}, spelt)

                   ' A drill on spelt.txt moves its wrong words to seen.txt.
                   startSpelling(Path.Combine(folder, "myfiles", "spelt.txt"), 10, False)
                   ' Forms.Form2 is read again to reach the form this drill uses.
                   f2 = Forms.Form2
                   ' The refused x makes apple wrong. In a drill on spelt.txt, that moves apple
                   ' and its meaning from spelt.txt to seen.txt.
                   Ui.Type(f2.TextBox1, "apxple")
                   Ui.Reply(DialogResult.OK)
                   For Each w As String In {"cat", "dog", "river", "mountain"}
                       Ui.Type(f2.TextBox1, w)
                   Next
                   Assert.Contains("seen.txt", Ui.Messages.Last())
                   Assert.DoesNotContain("apple", File.ReadAllLines(Path.Combine(folder, "myfiles", "spelt.txt")))
                   Assert.Equal({"apple", "苹果"}, File.ReadAllLines(Path.Combine(folder, "myfiles", "seen.txt")).Where(Function(l) l <> "").ToArray())

                   ' With no wrong word, the spelt.txt drill also closes and returns.
                   startSpelling(Path.Combine(folder, "myfiles", "spelt.txt"), 10, False)
                   f2 = Forms.Form2
                   ' spelt.txt now holds only four pairs, so these four words finish the drill.
                   For Each w As String In {"cat", "dog", "river", "mountain"}
                       Ui.Type(f2.TextBox1, w)
                   Next
                   ' Ending with no wrong word disposes Form2 without any message box.
                   Assert.True(f2.IsDisposed)
                   Assert.True(Forms.mainWindow.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub NotebookImportWritesAListThatTheQuizLoads()
        Ui.Run(Sub()
                   ' Each entry is a +word line, meaning lines starting with # or \, and a closing
                   ' &. Apple's two meaning lines are expected to join with nothing between them
                   ' as "n. 苹果果实".
                   Dim entries As String = "+apple" & vbLf & "#n. 苹果" & vbLf & "\果实" & vbLf & "&" & vbLf & "+book" & vbLf & "#书" & vbLf & "&" & vbLf &
                                           "+cat" & vbLf & "#猫" & vbLf & "&" & vbLf
                   ' River has only a \ line, which alone gives its meaning.
                   Dim more As String = "+dog" & vbLf & "#狗" & vbLf & "&" & vbLf & "+river" & vbLf & "\河" & vbLf & "&" & vbLf
                   ' Blank lines between entries, and an empty file, convert too.
                   Dim gaps As String = "+cat" & vbLf & "#猫" & vbLf & "&" & vbLf & vbLf & "+dog" & vbLf & "#狗" & vbLf & "&" & vbLf & vbLf
                   ' Four files are chosen together, the empty one included, so the count in the
                   ' final message is 4.
                   Dim folder As String = Ui.NewLibrary("one.txt", entries, "two.txt", more, "gaps.txt", gaps, "empty.txt", "")
                   Forms.Form_ciba2bob.Show()
                   ' TextBox1 holds the prefix put before each output name, giving CiKu_one.txt
                   ' and so on.
                   Forms.Form_ciba2bob.TextBox1.Text = "CiKu_"
                   Ui.ChooseFile(Forms.Form_ciba2bob.OpenFileDialog1, """one.txt"" ""two.txt"" ""gaps.txt"" ""empty.txt""")
                   ' InitialDirectory is set before Button1 opens the dialog, so the quoted bare
                   ' names typed into it are found in folder.
                   Forms.Form_ciba2bob.OpenFileDialog1.InitialDirectory = folder
                   Forms.Form_ciba2bob.Button1.PerformClick()
                   Assert.Equal("已成功转换4个文件", Ui.Messages.Last())
                   ' The blank lines between entries leave no blank lines in the output.
                   Assert.Equal({"cat", "猫", "dog", "狗"}, File.ReadAllLines(Path.Combine(folder, "CiKu_gaps.txt")))
                   Dim one As String() = File.ReadAllLines(Path.Combine(folder, "CiKu_one.txt"))
                   ' Only the first six lines are compared, so anything written after the pairs
                   ' does not matter.
                   Assert.Equal({"apple", "n. 苹果果实", "book", "书", "cat", "猫"}, one.Take(6).ToArray())
                   Assert.Equal({"dog", "狗", "river", "河"}, File.ReadAllLines(Path.Combine(folder, "CiKu_two.txt")).Take(4).ToArray())

                   ' The list it writes loads in the meaning quiz.
                   File.WriteAllLines(Path.Combine(folder, "all.txt"), one.Concat(File.ReadAllLines(Path.Combine(folder, "CiKu_two.txt"))))
                   Forms.Form1.Show()
                   Ui.Reply(DialogResult.No)
                   Ui.Answer(Sub(f) CType(f, SyraTo.Dialog2).OK_Button.PerformClick())
                   ' comeInWithAfile loads a list straight into Form1. The same No reply and
                   ' Dialog2 OK are queued as when starting from mainWindow.
                   Forms.Form1.comeInWithAfile(Path.Combine(folder, "all.txt"))
                   ' all.txt joins both outputs, so five pairs: apple, book, cat, dog and river.
                   Assert.Equal("5", Forms.Form1.Label11.Text)
                   Assert.True(Ui.WaitFor(Function() Forms.Form1.Label1.Text = "apple"))
               End Sub)
    End Sub

    <Fact>
    Public Sub PlainTextImportIsGatedAndTranslatesBehindTheGate()
        Ui.Run(Sub()
                   Forms.Form_ciba2bob.Show()
                   Forms.Form_ciba2bob.RadioButton2.Checked = True
                   Forms.Form_ciba2bob.Button1.PerformClick()
                   ' With RadioButton2 selected, Button1 shows a registration message and nothing
                   ' else opens.
                   Assert.Equal("您还未注册成功，请先注册再使用此功能！", Ui.Messages.Single())

                   Dim folder As String = Ui.NewLibrary("plain.txt", "apple" & vbLf & "Book" & vbLf & "zyxwv" & vbLf)
                   ' Translate opens a message box before its file dialog, so the OK reply is
                   ' queued first.
                   Ui.Reply(DialogResult.OK)
                   Ui.ChooseFile(Forms.Form1_mci1.OpenFileDialog1, Path.Combine(folder, "plain.txt"))
                   Forms.Form1_mci1.Translate()
                   Assert.Contains("CiKu_plain.txt", Ui.Messages.Last())
                   ' Words found get their meanings and are written in lower case, so "Book" comes
                   ' out as book.
                   Assert.Equal({"apple", "苹果", "book", "书"}, File.ReadAllLines(Path.Combine(folder, "CiKu_plain.txt")))
                   ' A word with no meaning found goes alone to the Left_ file.
                   Assert.Equal({"zyxwv"}, File.ReadAllLines(Path.Combine(folder, "Left_plain.txt")))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitMenuOpensTheHomeworkForm()
        Ui.Run(Sub()
                   Forms.Form1.Show()
                   Ui.Reply(DialogResult.Yes)
                   Forms.Form1.退出EToolStripMenuItem.PerformClick()
                   Assert.Equal("是否将练习结果提交到启明英语网？", Ui.Messages.Single())
                   ' The Yes reply to the submit question opens the turnInHomework form.
                   Assert.True(Forms.turnInHomework.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub ReadAFilePairsLinesAndSkipsBlankOnes()
        Ui.Run(Sub()
                   Dim folder As String = Ui.NewLibrary("w.txt", "one" & vbLf & "一" & vbLf & vbLf & "two" & vbLf & "二" & vbLf & "three" & vbLf)
                   Dim en() As String = Nothing, cn() As String = Nothing, count As Integer = 0
                   ' The blank line is skipped, so the six lines give three words. The last word,
                   ' three, has no meaning line, which leaves cn(2) as Nothing.
                   Forms.Form1.ReadAFile(Path.Combine(folder, "w.txt"), en, cn, count)
                   Assert.Equal(3, count)
                   Assert.Equal({"one", "two", "three"}, en.Take(3).ToArray())
                   Assert.Equal({"一", "二", Nothing}, cn.Take(3).ToArray())
                   ' An odd line count ends in a word with no meaning line.
                   File.WriteAllText(Path.Combine(folder, "odd.txt"), "one" & vbLf & "一" & vbLf & "two" & vbLf & "二" & vbLf & "three" & vbLf & "三" & vbLf & "four")
                   count = 0
                   Forms.Form1.ReadAFile(Path.Combine(folder, "odd.txt"), en, cn, count)
                   ' Seven lines give four words, the fourth without a meaning.
                   Assert.Equal(4, count)
                   Assert.Equal("four", en(3))
               End Sub)
    End Sub

    <Fact>
    Public Sub PutAndDeleteWordsInAFile()
        Ui.Run(Sub()
                   Dim folder As String = Ui.NewLibrary("book.txt", "Apple" & vbLf & "苹果" & vbLf & "cat" & vbLf & "猫")
                   ' Run restores the working folder after the body, so this change does not reach
                   ' other tests.
                   Directory.SetCurrentDirectory(folder)
                   Dim file As String = Path.Combine(folder, "book.txt")
                   Forms.Form1.wordCount = 3
                   ' The repeat check ignores case; it stops at the first empty slot.
                   Forms.Form1.putWordsToFile({"APPLE", "dog", Nothing}, {"苹果", "狗", Nothing}, file)
                   ' APPLE matches Apple regardless of case and is not added; dog is appended, and
                   ' the Nothing slot ends the scan.
                   Assert.Equal({"Apple", "苹果", "cat", "猫", "dog", "狗"}, IO.File.ReadAllLines(file).Where(Function(l) l <> "").ToArray())
                   ' Deleting matches the word exactly.
                   Forms.Form1.deleteWordsFromFile({"cat", "DOG"}, {"猫", "狗"}, file)
                   ' DOG differs from dog in case, so only cat and its meaning are removed. The
                   ' file keeps four lines with no blanks left behind.
                   Assert.Equal({"Apple", "苹果", "dog", "狗"}, IO.File.ReadAllLines(file))
               End Sub)
    End Sub

    <Fact>
    Public Sub Get4WordsFollowsTheOrder()
        Ui.Run(Sub()
                   Dim en() As String = {"a0", "a1", "a2", "a3", "a4", "a5"}
                   Dim cn() As String = {"m0", "m1", "m2", "m3", "m4", "m5"}
                   ' The picker is not public, so it is reached by reflection.
                   Dim pick As MethodInfo = GetType(SyraTo.Form1).GetMethod("get4wordsAnd1right", BindingFlags.Instance Or BindingFlags.NonPublic)
                   For Each order As String In {"forward", "reverse", "randomly"}
                       ' The picker reads its order from the default Dialog2's order field.
                       Forms.Dialog2.order = order
                       For j As Integer = 0 To 5
                           ' The arguments are the two arrays, five string slots, the position j
                           ' and the count 6. Invoke copies by-reference results back into args,
                           ' so args(2) gives the word, args(3) its meaning and args(4) to args(6)
                           ' the other meanings.
                           Dim args() As Object = {en, cn, "", "", "", "", "", j, 6}
                           pick.Invoke(Forms.Form1, args)
                           Dim k As Integer = Array.IndexOf(en, args(2))
                           Select Case order
                               Case "forward" : Assert.Equal(j, k)
                               Case "reverse" : Assert.Equal(5 - j, k)
                               ' In random order the pick lies between j and 4 while j is below 5,
                               ' and is 5 at the last position. For example, j = 2 allows 2 to 4.
                               Case Else : Assert.InRange(k, j, If(j < 5, 4, 5))
                           End Select
                           Assert.Equal(cn(k), args(3))
                           ' None of the three other meanings equals the right one.
                           Assert.DoesNotContain(args(3), {args(4), args(5), args(6)})
                       Next
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub Form2HidesLettersButTheLast()
        Ui.Run(Sub()
                   Dim hide As MethodInfo = GetType(SyraTo.Form2).GetMethod("hideSomeLetters", BindingFlags.Instance Or BindingFlags.NonPublic)
                   Dim word As FieldInfo = GetType(SyraTo.Form2).GetField("theWorden", BindingFlags.Instance Or BindingFlags.NonPublic)
                   Dim f2 As New SyraTo.Form2()
                   ' theWorden is set to the same word passed to the method.
                   word.SetValue(f2, "mountain")
                   For k As Integer = 1 To 20
                       ' The twenty runs cover the random choice of hidden places. With 3 to hide
                       ' in an eight-letter word, exactly three become @, the last letter n stays,
                       ' and every other place keeps its own letter.
                       Dim shown As String = hide.Invoke(f2, {"mountain", 3})
                       Assert.Equal(3, shown.Count(Function(c) c = "@"c))
                       Assert.EndsWith("n", shown)
                       For p As Integer = 0 To 7
                           Assert.True(shown(p) = "@"c OrElse shown(p) = "mountain"(p))
                       Next
                   Next
                   ' A count of 8 hides every letter of mountain, the last one included.
                   Assert.Equal("@@@@@@@@", hide.Invoke(f2, {"mountain", 8}))
                   f2.Dispose()
               End Sub)
    End Sub
End Class
