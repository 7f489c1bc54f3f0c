Imports System.IO
Imports System.Text

''' <summary>
''' Converts notebook text exports into word-list files. The fields i and wordNum are shared by the
''' read and write steps, so each file must be fully handled before the next one starts.
''' </summary>
Public Class Form_ciba2bob
    Private fileInput As String
    Private files As String
    Private fileOutput As String
    Private wordNum As Integer = 0
    Private i As Integer = 0
    Private wordList() As word

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If Me.RadioButton1.Checked = True Then
                convertWordPower()
            ElseIf Me.RadioButton2.Checked = True Then
                ' The plain-text import runs only when the key file exists and also passes the
                ' check.
                If File.Exists("c:\密钥.byte") Then
                    If Form_verifyKeyFile.doDecryptWithPublicKey() Then
                        Form1_mci1.Translate()
                    Else
                        MsgBox("密钥不合法，请与晨光联系！")
                    End If
                Else
                    MsgBox("您还未注册成功，请先注册再使用此功能！")
                End If
            End If
        Catch ex As Exception
            ' Passing the exception itself shows its full string, including the stack trace, not
            ' just the message.
            MsgBox(ex)
        End Try
    End Sub

    Private Sub convertWordPower()
        Dim counter As Integer = 0
        ' Show dialog
        Dim notebookFile As String
        Try
            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            For Each notebookFile In Me.OpenFileDialog1.FileNames()
                ' Both counters must be reset for every file: readAFile stops at wordNum and
                ' writeAFile writes up to i.
                wordNum = 0
                i = 0
                countWordsInFile(notebookFile, wordNum) ' count # of words in a file
                ' ReDim takes an upper bound, so this gives wordNum + 1 slots, indices 0 to
                ' wordNum.
                ReDim wordList(wordNum)              ' allocate memory dynamically according to # of words in file
                readAFile(notebookFile, wordList)    ' read a file into a structure 
                ' The prefix goes in front of the file name, so "C:\a\words.txt" with "CiKu_"
                ' becomes "C:\a\CiKu_words.txt".
                fileOutput = notebookFile.Insert(notebookFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, Me.TextBox1.Text) ' create name of output file (with full path)
                writeAFile(fileOutput, wordList)     ' write the content of a structure to a file.

                ' copy the file fileOutput to c:\mentor_ciku folder
                If System.IO.Directory.Exists("c:\mentor_ciku") Then
                    Dim result = MsgBox("是否复制一个词库" + fileOutput.Substring(fileOutput.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1) + "的副本到词库文件夹？", MsgBoxStyle.YesNo, "添加词库")
                    If result = MsgBoxResult.Yes Then
                        ' File.Copy does not overwrite. If the target exists it throws, the loop
                        ' ends, and the remaining selected files are not converted.
                        File.Copy(fileOutput, "c:\mentor_ciku\" + fileOutput.Substring(fileOutput.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1))
                        MsgBox("词库文件 " + fileOutput.Substring(fileOutput.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1) + " 的一个副本复制到" + vbCr + "c:\mentor_ciku 文件夹。")
                    End If
                End If

                counter = counter + 1
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Reports only the files that finished before any exception.
        MsgBox("已成功转换" & counter & "个文件")
    End Sub

    ' count no. of words in merging file
    Private Sub countWordsInFile(ByVal filename As String, ByRef num As Integer)
        Dim oneChar As Char
        Dim objreader As StreamReader = File.OpenText(filename)  '用StreamReader类的对象调用了File类的相关方法，即以字符方式打开一个文本文件。返回一个StreamReader的对象objreader
        Dim str As String = ""

        ' find beginning of a word
        Do
            str = objreader.ReadLine()
            ' A blank line, or the Nothing of an empty file, has no first character and is skipped.
            If str <> Nothing Then
                oneChar = str.Substring(0, 1) '从第0位开始截取，截取长度为1，即当str="+pupil（小学生）"时，s=“+”
                If oneChar.ToString = "+" Then
                    num = num + 1 ' count # of words
                End If
            End If
        Loop While objreader.Peek <> -1      '不是文件末尾时执行循环体，当文件末尾时，peek将返回-1
        objreader.Close()

    End Sub

    ' read from a file
    Private Sub readAFile(ByVal Afile As String, ByRef anArray() As word)
        Dim oneChar As Char
        Dim str As String = ""
        Dim line1 As String = ""  ' English
        Dim line2 As String = ""  ' Chinese
        Dim objencoding As Encoding = System.Text.Encoding.Default()
        Dim Sr As StreamReader
        Sr = New StreamReader(Afile, objencoding)
        ' find beginning of a word
        str = Sr.ReadLine()  '调用StreamReader的Ser.ReadLine方法逐行读取，知道文件尾空，返回string类的数据str 如str="++Pupil"，初时先读取一行

        ' find beginning of a word
        If str <> Nothing Then oneChar = str.Substring(0, 1) '取首字符，如str="+pupil（小学生）"时，oneChar=“+”

        ' Lines starting with "+" hold the English word, lines starting with "\" or "#" are added
        ' to the Chinese text, and "&" ends the entry.
        While Sr.Peek <> -1 And i < wordNum 'avoid jump to next words file due to blank
            While oneChar.ToString <> "&"

                Select Case oneChar
                    Case "+"
                        line1 = str.Substring(1) ' crop the '+' charactor
                    Case "\"
                        line2 = line2 + str.Substring(1)
                    Case "#"
                        line2 = line2 + str.Substring(1)
                End Select
                str = Sr.ReadLine()
                oneChar = str.Substring(0, 1) '取首字符，如str="+pupil（小学生）"时，oneChar=“+”
            End While

            anArray(i).line1 = line1
            anArray(i).line2 = line2
            i = i + 1
            ' Clearing is needed because line2 is built by appending, so the next entry would
            ' carry this one's text.
            line1 = ""
            line2 = ""

            ' escape the blank line at the end of a word
            str = Sr.ReadLine()
            While str = "" And Sr.Peek <> -1
                str = Sr.ReadLine()
            End While
            ' At end of file ReadLine returns Nothing, so oneChar keeps its old value and the Peek
            ' check ends the loop.
            If str <> Nothing Then
                oneChar = str.Substring(0, 1) '取首字符，如str="+pupil（小学生）"时，oneChar=“+”
            End If
        End While

        Sr.Close()
    End Sub

    ' write to a file
    Private Sub writeAFile(ByVal Afile As String, ByVal anArray() As word)
        Dim j As Integer = 0
        Dim objFileStream As StreamWriter = File.CreateText(Afile)
        ' Writes two lines per entry, English then Chinese, for the i entries read.
        For j = 0 To i - 1
            objFileStream.WriteLine(anArray(j).line1)
            objFileStream.WriteLine(anArray(j).line2)
        Next
        objFileStream.Close()
    End Sub

    ' structure for a word
    Public Structure word
        Dim line1 As String
        Dim line2 As String
    End Structure

End Class
