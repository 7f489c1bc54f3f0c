' Runs a spelling drill over the word lists held by Form1. doExercise picks the next word through
' getAWord, in forward, reverse or random order as set by Dialog2.order, and shows its translation
' beside a copy with some letters replaced by @. TextBox1_KeyPress rejects wrong keys and marks
' the word as missed. When the typed text reaches the word's length, TextBox1_TextChanged files
' the word into Form1's right or wrong arrays and calls doExercise again. Once j reaches
' Form1.wordCount, saveBeforeExit writes the results to files and the form resets itself and
' returns to mainWindow.
Imports System.IO

Public Class Form2
    Dim j As Integer = 0                             '全局计数器，默认为零，
    Public degree As Integer = 10                    '单词显示程度(10代表10%,9代表20%,...1代表100%)
    ''' <summary>
    ''' Set when the list is used up, so that hideSomeLetters returns at once instead of masking a
    ''' word.
    ''' </summary>
    Public getOutHere As Boolean = False
    Dim IndexNum As Integer = 0                      '随机产生的一个下表
    Dim theWorden As String = Nothing                '将显示的单词
    Dim theWordcn As String = Nothing                '将显示的中文翻译
    Dim letterPositions() As Integer = Nothing       'letterPositions数组用来储存单词下表，
    Dim rightWordIndex As Integer = 0                '熟悉单词数组的下表，默认为0
    Dim wrongWordIndex As Integer = 0                '生疏单词数组的下表，默认为0
    Dim theWordIsRight As Boolean = True             '判断打的字是否被键盘捕捉到
    Dim speltFile As String                          '所写入的文件
    Dim rightWordCounter As Integer = 0
    Dim wrongWordCounter As Integer = 0
    Dim percentage As Double = 0                     '在Percentage中储存成功率

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label11.Text = Form1.wordCount            '该程序所需要练习的单词数量
        doExercise()                                '调用doExercise
    End Sub
    ''' <summary>
    ''' Intercepts the window's close command so that results are saved and the form reset before
    ''' the base handler closes it.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Const SC_CLOSE As Integer = &HF060
        Const WM_SYSCOMMAND As Integer = &H112
        If m.Msg = WM_SYSCOMMAND AndAlso m.WParam.ToInt32 = SC_CLOSE Then
            Call saveBeforeExit()
            Call initializeForm2()
            Call Form1.initializeAndReturn()
        End If

        MyBase.WndProc(m)
    End Sub
    Private Sub doExercise()                        '进行拼写练习

        ' A fresh word starts as correct; only a rejected key in TextBox1_KeyPress sets this to
        ' False.
        theWordIsRight = True

        getAWord(Form1.worden, Form1.wordcn, theWorden, theWordcn, j, Form1.wordCount)

        Call putTheWordon(theWorden, theWordcn)      'putTheWordon：过程，用来将单词和单词翻译放到页面上
    End Sub

    ''' <summary>
    ''' j is the shared progress counter, passed ByRef, and i is the total word count. Each case
    ''' advances j by one. The random case does this inside swapTheArray, which also takes j ByRef.
    ''' </summary>
    Private Sub getAWord(ByRef worden() As String, ByRef wordcn() As String, ByRef theworden As String, ByRef thewordcn As String, ByRef j As Integer, ByVal i As Integer)
        If j = i Then                                  '将下=i时，返回mainWindow，
            getOutHere = True                          '并且把单词和翻译键入到splet.txt文件里
            saveBeforeExit()
            Exit Sub
        End If

        Select Case Dialog2.order
            Case "forward"
                theworden = worden(j)                  '按照前后顺序，取出一个单词
                thewordcn = wordcn(j)
                j += 1

            Case "reverse"                              '按照倒序，取出一个单词
                ' Reverse order reads from the end: with i = 5, j = 0 gives index 4 and j = 4
                ' gives index 0.
                theworden = worden(i - 1 - j)
                thewordcn = wordcn(i - 1 - j)
                j += 1

            Case "randomly"                             '随机取出一个单词
                Dim randomNum As New Random
                Dim IndexNum As Integer = 0
                ' Picks from the not-yet-used tail [j, i). For the last word only index i - 1 is
                ' left.
                If j < i - 1 Then
                    IndexNum = randomNum.Next(j, i)
                Else
                    IndexNum = i - 1
                End If

                theworden = worden(IndexNum)            '把随机数的引用的单词和翻译给a和b，
                thewordcn = wordcn(IndexNum)            '以使a和b是随机出现的
                Call swapTheArray(worden, wordcn, IndexNum, j)                        '调用swapTheArray过程，将相对应的单词位置对换
        End Select
    End Sub

    ''' <summary>
    ''' The arrays are reference types, so swapping elements here changes Form1's arrays even though
    ''' they are passed ByVal. Moving the picked word to slot j puts it in the used prefix, so later
    ''' random picks from [j+1, i) cannot repeat it.
    ''' </summary>
    Private Sub swapTheArray(ByVal worden() As String, ByVal wordcn() As String, ByVal indexNum As Integer, ByRef j As Integer)
        Dim strTemp As String = Nothing
        If j < Form1.wordCount Then
            strTemp = worden(j)                         '如果IndexNum=0，不进行任何操作，让其自然储存单词；
            worden(j) = worden(indexNum)                '如果indexNum不为零，那么将这两个数组对调，
            worden(indexNum) = strTemp                   '以防以后还会随机到这个数
            strTemp = wordcn(j)
            wordcn(j) = wordcn(indexNum)
            wordcn(indexNum) = strTemp
        End If

        j += 1

    End Sub

    Private Sub putTheWordon(ByVal theWorden As String, ByVal theWordcn As String)
        Me.Label1.Text = theWordcn                     '将单词的中文翻译放在Label1上
        ' degree is passed as the count of letters to hide. At 10, a 13-letter word shows 3
        ' letters, and a word of 10 letters or fewer shows only @.
        Me.Label2.Text = hideSomeLetters(theWorden, degree)  '将Label2上的单词的字母，除去几个不管它们。
    End Sub

    Private Function appearSomeLetters(ByVal theWorden As String, ByVal degree As Integer) As String           '在拼写练习里，显示部分字母，隐藏部分字母。
        '参数degree，当degree＝10，隐藏90%，显示10%；
        If theWorden.Length > degree Then
            Return hideSomeLetters(theWorden, theWorden.Length - degree)
        Else
            Return theWorden
        End If
    End Function


    Private Function hideSomeLetters(ByVal aWord As String, ByVal lettersAreHiding As Integer) As String          'hideSomeLetters函数，用来隐藏字母数。
        If getOutHere Then '用来解决，hideSomeLetters到getAWord时，j刚好等于i时，按理，应该保存后返回mianWindow。
            Exit Function
        End If                                     '因为hideSomeLetters在保存后，还要进行一些普通的过程语句，
        '浪费了系统时间
        '使用这个判断语句是用来使过程终止。
        If theWorden.Length <= lettersAreHiding Then '如果字母数小于或等于需要隐藏的字母数，那么此函数返回＠到Label2上就可以了。
            Dim Symbol As String = ""
            For i As Integer = 1 To theWorden.Length
                Symbol += "@"
            Next
            Return Symbol
        End If

        Dim k As Integer = 0                          '在for循环体，使其作计数器，每循环一次，加1，直到＝lettersAreHiding为止。
        Dim n As Integer = 0                          '作letterPositions数组下表，在函数findOutIndex里。
        Dim x As Integer = 0                          'x是一个单词里的某字母的下表。在hideALetter里有
        ' letterPositions is rebuilt for every word, so positions used for one word do not carry
        ' over to the next.
        formAnArray(letterPositions, aWord.Length)      '运行formAnArray
        For k = 1 To lettersAreHiding              'lettersAreHiding，是需要隐藏的单词字母数。
            findOutIndex(letterPositions, x, n)         '运行findOutIndex
            hideALetter(aWord, x)                      '运行hideALetter，将一个单词的需要隐藏的字母替换成＠。
        Next
        Return aWord                                '返回达到要求的单词
    End Function

    ''' <summary>
    ''' For aNum = 4 the array becomes {0, 1, 2, 3}, the list of letter positions that are still
    ''' candidates.
    ''' </summary>
    Private Sub formAnArray(ByRef anArray() As Integer, ByVal aNum As Integer)      '形成一个整型的数组
        Dim i As Integer = 0
        ReDim anArray(aNum - 1)
        For i = 0 To aNum - 1
            anArray(i) = i                          '将数组的赋值成它的下表数
        Next
    End Sub

    ''' <summary>
    ''' This is a partial shuffle. The chosen position is swapped into slot n and n grows, so each
    ''' call draws only from slots not yet used and no position is hidden twice. Example: {0,1,2,3}
    ''' with n = 0 and a pick of 2 gives x = 2 and the array {2,1,0,3}.
    ''' </summary>
    Private Sub findOutIndex(ByRef anArray() As Integer, ByRef indexOfString As Integer, ByRef n As Integer)
        ' One generator for the whole form: new ones made in a fast loop share a time seed.
        Static randomNum As New Random
        Dim indexNum As Integer
        indexNum = randomNum.Next(n, anArray.Length - 1) '其中Random的参数为整数，返回n到anArray.Length-1之间的一个随机的一个整数，包括n，但是不包括anArray.Length-1。
        '返回随机数,范围在N--anArray.Length-1之间
        indexOfString = anArray(indexNum)       '进过swap之后，数组变为随机数组形式
        '使用swap函数对n和indexNum的对应值进行交换
        Dim temp As Integer = anArray(n)
        anArray(n) = anArray(indexNum)
        anArray(indexNum) = temp
        n = n + 1                               '循环一次，n加1，直到达到lettersAreHiding为止，n在for循环体，随着k而增加
    End Sub

    Private Sub hideALetter(ByRef aWord As String, ByVal n As Integer)
        ' Remove then Insert swaps one character for @, so the length stays the same and later
        ' positions from letterPositions still match.
        aWord = aWord.Remove(n, 1)
        aWord = aWord.Insert(n, "@")
    End Sub

    Private Sub saveBeforeExit()                                   '在返回mainWindow前，存储单词
        Try
            ' The last eight characters pick the case. A path shorter than eight characters makes
            ' Substring throw, and the Catch shows that error in a message box.
            Dim kindOfFiles As String = Form1.presentFile.Substring(Form1.presentFile.Length - 8)
            Select Case kindOfFiles
                ' Matches a path ending in spelt.txt. Wrongly spelt words are moved from spelt.txt
                ' to seen.txt, and the method then returns without the degree check below.
                Case "pelt.txt"
                    ' The file names that follow are relative, so the current directory is set to
                    ' the folder of the word list first.
                    Directory.SetCurrentDirectory(Form1.presentFile.Substring(0, Form1.presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    If Not Me.Label3.Text = "0" Then                            '如果拼写错误不为零，把错误单词从spelt.txt移到seen.txt
                        Form1.deleteWordsFromFile(Form1.wrongWorden, Form1.wrongWordcn, "spelt.txt")
                        Form1.putWordsToFile(Form1.wrongWorden, Form1.wrongWordcn, "seen.txt")
                        MsgBox("恭喜您，您已经完成了练习！" & vbLf & wrongWordIndex & "个错误单词存从splet.txt文件中删除。" & vbLf & "并保存到 seen.txt 中。")
                    End If
                    Call initializeForm2()
                    Call Form1.initializeAndReturn()
                    Exit Sub
                Case "seen.txt"
                    Directory.SetCurrentDirectory(Form1.presentFile.Substring(0, Form1.presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    speltFile = "spelt.txt"
                Case "sten.txt"
                    Directory.SetCurrentDirectory(Form1.presentFile.Substring(0, Form1.presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    speltFile = "spelt.txt"
                Case "oken.txt"
                    Directory.SetCurrentDirectory(Form1.presentFile.Substring(0, Form1.presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    speltFile = "spelt.txt"
                Case "nown.txt"
                    Directory.SetCurrentDirectory(Form1.presentFile.Substring(0, Form1.presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    speltFile = "spelt.txt"

                Case Else                                           '存入myFiles\spelt.txt里
                    ' Relative to the word list's folder, as in the cases above.
                    Directory.SetCurrentDirectory(Form1.presentFile.Substring(0, Form1.presentFile.LastIndexOf(IO.Path.DirectorySeparatorChar)))
                    speltFile = "myfiles\spelt.txt"
            End Select

            ' Correct words are added to speltFile only when degree is 9. At any other degree only
            ' the closing message is shown.
            If degree = 9 Then          '把正确的单词存入spelt文件里 '存单词里的不可见字母要前后一致。02-27
                Form1.putWordsToFile(Form1.rightWorden, Form1.rightWordcn, speltFile)
                MsgBox("恭喜您，您已经完成了练习！" & vbLf & rightWordIndex & "个正确单词存入myfiles\splet.txt文件。")
                Call initializeForm2()
                Call Form1.initializeAndReturn()
            Else
                MsgBox("恭喜您，您已经完成了练习！")
                Call initializeForm2()
                Call Form1.initializeAndReturn()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The typed key is compared with the letter at the caret position. A wrong key is rejected and
    ''' flags the whole word as missed until doExercise starts the next one.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Backspace and other control keys edit the box; they are not letters to check.
        If Char.IsControl(e.KeyChar) Then Exit Sub
        If Me.TextBox1.Text.Length <= theWorden.Length Then         '在TextBox1里，从键盘输入的字母串的长度，如果还不足单词长度的话，

            If CStr(e.KeyChar) <> theWorden.Substring(Me.TextBox1.SelectionStart, 1) Then     '如果键入不正确，此函数禁止字母显示在TextBox1里
                e.Handled = True
                theWordIsRight = False
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because wrong keys are rejected, the box reaches the word's length only after the letters
    ''' are typed correctly. theWordIsRight records whether any mistake came earlier.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Length = theWorden.Length Then
            If theWordIsRight = True Then                          '如果键入正确，判断textBox1里的字母长度是否等于单词长度
                ' Form1.rightWorden and Form1.wrongWorden need room for Form1.wordCount entries,
                ' since each word lands in exactly one of them.
                Form1.rightWorden(rightWordIndex) = theWorden      '如果键入正确，则把单词输入到rightWorden里，
                Form1.rightWordcn(rightWordIndex) = theWordcn
                rightWordIndex = rightWordIndex + 1
                rightWordCounter = rightWordCounter + 1
                Call putRightWordCounter()
            Else
                Form1.wrongWorden(wrongWordIndex) = theWorden      '否则，把单词输入到wrongWorden里，
                Form1.wrongWordcn(wrongWordIndex) = theWordcn
                wrongWordIndex = wrongWordIndex + 1
                wrongWordCounter = wrongWordCounter + 1
                putWrongWordCounter()
            End If
            ' Clearing raises TextChanged again with length 0, which does nothing unless the word
            ' is empty.
            TextBox1.Clear()                                 '清单TextBox1里的内容
            doExercise()                                 '运行doExercise以继续练习
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click   '返回mainWindow窗口的按钮事件

        Call saveBeforeExit()
        Call initializeForm2()
        Call Form1.initializeAndReturn()
    End Sub

    Private Sub putRightWordCounter()
        Label14.Text = rightWordCounter
        ' Called only after a counter has been incremented, so the divisor is at least 1. With 3
        ' right and 1 wrong this shows 75.00%, 4 done, and wordCount - 4 left.
        Label4.Text = FormatPercent(rightWordCounter / (rightWordCounter + wrongWordCounter), 2)
        Label12.Text = rightWordCounter + wrongWordCounter
        Label13.Text = Form1.wordCount - (rightWordCounter + wrongWordCounter)

    End Sub

    Private Sub putWrongWordCounter()
        Label3.Text = wrongWordCounter
        ' Same figures as putRightWordCounter, refreshed after a miss. Label3 holds the miss count
        ' that saveBeforeExit compares with "0".
        Label4.Text = FormatPercent(rightWordCounter / (rightWordCounter + wrongWordCounter), 2)
        Label12.Text = rightWordCounter + wrongWordCounter
        Label13.Text = Form1.wordCount - (rightWordCounter + wrongWordCounter)

    End Sub

    ''' <summary>
    ''' Clears the per-session state so the next drill starts from the first word at degree 10. It
    ''' then closes Dialog2, closes and disposes this form, and shows mainWindow.
    ''' </summary>
    Sub initializeForm2() '返回初始化form2的全局参数
        j = 0
        degree = 10
        IndexNum = 0
        theWorden = Nothing
        theWordcn = Nothing
        letterPositions = Nothing
        rightWordIndex = 0
        wrongWordIndex = 0
        theWordIsRight = True
        speltFile = ""
        rightWordCounter = 0
        wrongWordCounter = 0
        percentage = 0
        Dialog2.Close()
        Me.Close()
        Me.Dispose()
        mainWindow.Show()
    End Sub

End Class
