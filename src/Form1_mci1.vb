Imports System.IO

Partial Public Class Form1_mci1

    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RecorderTimer As System.Windows.Forms.Timer
    Friend WithEvents playRecTimer As System.Windows.Forms.Timer
    Friend WithEvents TimerPlayBeforeRecord As System.Windows.Forms.Timer
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents AxWindowsMediaPlayer2 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Label21 As System.Windows.Forms.Label

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Label1.Text = "当前位置:" & AxWindowsMediaPlayer1.Ctlcontrols.currentPositionString & "   总长度:" & AxWindowsMediaPlayer1.currentMedia.durationString

        '总时长=当前播放时刻时 
        If AxWindowsMediaPlayer1.Ctlcontrols.currentPosition >= AxWindowsMediaPlayer1.currentMedia.duration Then
            '停止播放 
            AxWindowsMediaPlayer1.Ctlcontrols.stop()
            RichTextBox1.Clear()
        End If
        '暂停播放时停止定时器 
        If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Then
            ' While paused the timer switches itself off, and captions stop updating until it is
            ' enabled again.
            Timer1.Enabled = False
        ElseIf srtFilename <> Nothing Or originalFile IsNot Nothing Then
            displaySrt()
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        字幕文件ToolStripMenuItem.Enabled = False
        字幕文件二SToolStripMenuItem.Enabled = False
        enableGroupbox1()
        ' Hides the player's own controls so that only this form's buttons drive playback.
        AxWindowsMediaPlayer1.uiMode = "none"
        hideLyric1Button.BringToFront()

        ' Button30 and its labels are shown only when the second player reports a network
        ' connection.
        online = AxWindowsMediaPlayer2.isOnline
        If online Then
            Button30.Visible = True
            Label20.Visible = True
            Label21.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' read one lrc file and convert it into an array of lines with their begin and end times
    ''' </summary>
    Private Sub readLrcFile(ByVal lrcFilename As String, ByRef srtArray() As Form_mci2.wordAndTime)
        Dim srtContent As String
        Dim theRow As Integer

        Dim theReader = New StreamReader(lrcFilename, System.Text.Encoding.Default)

        theRow = 0

        srtContent = ""

        Do While theReader.Peek <> -1
            srtContent = theReader.ReadLine

            ' Lines of 10 characters or fewer are skipped. This keeps Substring(9, 1) in range and
            ' drops tags that have no text after them.
            If srtContent.Length > 10 Then
                ' This filter must stay the same as the one in countLrc, because srtArray was
                ' sized from that count and a looser test here would index past its end.
                If srtContent.Substring(0, 1) = "[" And srtContent.Substring(3, 1) = ":" And srtContent.Substring(9, 1) = "]" And (srtContent.Substring(1, 1) >= "0" And srtContent.Substring(1, 1) <= "9") And (srtContent.Substring(2, 1) >= "0" And srtContent.Substring(2, 1) <= "9") Then

                    If theRow <> 0 Then '记住前一行的结尾时间
                        ' An LRC tag reads "[mm:ss.xx]", so "[01:23.45]" gives 1*60 + 23 + 45*0.01
                        ' = 83.45 s. The previous line ends 0.01 s before this one begins, so the
                        ' inclusive ranges in displaySrt never overlap.
                        srtArray(theRow - 1).timeEnd = Math.Round(CType(srtContent.Substring(srtContent.IndexOf("[") + 1, 2), Double) * 60 + CType(srtContent.Substring(srtContent.IndexOf("[") + 4, 2), Double) * 1 + CType(srtContent.Substring(srtContent.IndexOf("[") + 7, 2), Double) * 0.01 - 0.01, 2)
                    End If

                    srtArray(theRow).wordIndex = theRow
                    ' Only the text after the last "]" is kept, and the time comes from the first
                    ' tag, so a line with several tags gives a single entry.
                    srtArray(theRow).word = srtContent.Substring(srtContent.LastIndexOf("]") + 1)
                    srtArray(theRow).timeBegin = Math.Round(CType(srtContent.Substring(srtContent.IndexOf("[") + 1, 2), Double) * 60 + CType(srtContent.Substring(srtContent.IndexOf("[") + 4, 2), Double) * 1 + CType(srtContent.Substring(srtContent.IndexOf("[") + 7, 2), Double) * 0.01, 2)

                    theRow = theRow + 1

                End If
            End If

        Loop

        ' The last line has no following tag to end it, so it is shown for 10 seconds after it
        ' begins.
        If srtArray.Length > 0 Then srtArray(srtArray.Length - 1).timeEnd = srtArray(srtArray.Length - 1).timeBegin + 10

        theReader.Close()
    End Sub

    ''' <summary>
    ''' compute the related size(lines) of the dimension of the array because when an array is dimensioned we can not change the size of it any more
    ''' </summary>
    ''' <param name="lrcfilename">the original file</param>
    ''' <param name="srtArray">output of the array with minimum size</param>
    Private Sub countLrc(ByVal lrcfilename As String, ByRef srtArray() As Form_mci2.wordAndTime)
        Dim reader As StreamReader

        Dim srtContent As String
        Dim theRow As Integer

        reader = File.OpenText(lrcfilename)

        theRow = 0

        srtContent = ""

        While reader.Peek <> -1
            srtContent = reader.ReadLine

            If srtContent.Length > 10 Then
                If srtContent.Substring(0, 1) = "[" And srtContent.Substring(3, 1) = ":" And srtContent.Substring(9, 1) = "]" And (srtContent.Substring(1, 1) >= "0" And srtContent.Substring(1, 1) <= "9") And (srtContent.Substring(2, 1) >= "0" And srtContent.Substring(2, 1) <= "9") Then

                    theRow = theRow + 1
                End If
            End If

        End While

        reader.Close()

        ' ReDim to theRow - 1 gives exactly theRow elements, one for each tagged line that
        ' readLrcFile will fill.
        ReDim srtArray(theRow - 1)

    End Sub

    ''' <summary>
    ''' add all unique(no duplicated) word in a song into the listbox1 for convience of working for other people.
    ''' this is not needed in the desktop ver1.0 of this player
    ''' </summary>
    ''' <param name="srtArray">original song in an array</param>
    Private Sub addAllWords(ByVal srtArray() As Form_mci2.wordAndTime)
        Dim i As Integer = 0

        Dim words(0) As String

        For Each srtwordandtime As Form_mci2.wordAndTime In srtArray
            srtArray(i) = srtwordandtime
            If srtArray(i).word IsNot Nothing Then
                Dim word As String = srtArray(i).word
                ' Words are split on spaces and common punctuation. Tokens of two characters or
                ' fewer after trimming are ignored.
                Dim wordsInsongsArray As String() = word.Split(New [Char]() {" "c, ","c, "."c, ":"c, "?"c, "!"c, "-"c, "'"c, """"c})

                For Each wordsInsongs As String In wordsInsongsArray
                    If wordsInsongs.Trim.Length > 2 Then
                        Dim ok As Boolean = False
                        For j As Integer = 0 To words.Length - 1
                            If words(j) IsNot Nothing Then
                                ' Duplicates are matched case-sensitively, so "Love" and "love"
                                ' are both listed.
                                If wordsInsongs.Trim = words(j).Trim Then
                                    ok = True
                                    Exit For
                                End If
                            End If
                        Next

                        If ok = False Then
                            ReDim Preserve words(words.Length)
                            words(words.Length - 1) = wordsInsongs.Trim

                        End If

                    End If
                Next

            End If

            i = i + 1
        Next

        ListBox1.Items.Clear()
        For Each word0 As String In words
            ' words starts with one empty slot, which is skipped here.
            If word0 IsNot Nothing Then ListBox1.Items.Add(word0)

        Next



    End Sub

    ''' <summary>
    ''' show the captions related to the played media
    ''' </summary>
    Private Sub displaySrt()
        Dim i As Integer = 0
        Dim media As Double
        media = 0

        For Each srtwordandtime As Form_mci2.wordAndTime In srtArray
            srtArray(i) = srtwordandtime
            media = AxWindowsMediaPlayer1.Ctlcontrols.currentPosition
            ' Both bounds are inclusive, and the first entry whose range holds the position wins.
            If media <= srtArray(i).timeEnd And media >= srtArray(i).timeBegin Then

                ' The boxes are refreshed only when the line changes, so they are not reset on
                ' every tick.
                If RichTextBox1.Text <> srtArray(i).word Then
                    RichTextBox1.Clear()
                    RichTextBox1.Text = srtArray(i).word
                    RichTextBox5.Text = srtArray(i).word
                    RichTextBox2.Text = srtArray(i).word2

                    If srtArray(i).marked = True Then
                        RichTextBox1.BackColor = Color.Pink
                        RichTextBox2.BackColor = Color.Pink
                    Else
                        RichTextBox1.BackColor = Color.White
                        RichTextBox2.BackColor = Color.White
                    End If
                    CheckBox2.Checked = srtArray(i).marked
                    TextBox2.Text = srtArray(i).wordIndex

                    TextBox1.Text = TextBox2.Text
                    TextBox3.Text = TextBox2.Text
                    TextBox4.Text = TextBox2.Text
                End If

                Exit For
            End If

            i = i + 1
        Next

    End Sub

    '仅在没有MCI控制的情况下使用
    ''' <summary>
    ''' read srt file
    ''' </summary>
    Private Sub readSrtFile(ByVal srtFilename As String, ByRef srtArray() As Form_mci2.wordAndTime)

        Dim srtContent As String = Nothing
        Dim totalRow As Integer
        Dim beginBase, endBase As Double

        Dim theReader = New StreamReader(srtFilename, System.Text.Encoding.Default)

        ' Filling starts at slot 1, so slot 0 stays empty and wordIndex matches the array
        ' position.
        totalRow = 1

        srtContent = theReader.ReadLine

        ' Runs until ReadLine finds the end, so a caption on the very last line is kept too.
        While srtContent IsNot Nothing

            If isNumber(srtContent) Then '行号
                srtArray(totalRow).wordIndex = totalRow
            ElseIf isTimeTag(srtContent) Then '时间标签
                ' An SRT time tag reads "hh:mm:ss,mmm --> hh:mm:ss,mmm", which is 29 characters.
                ' "00:01:02,500" gives 62.5 s, and the end time starts at position 17.
                beginBase = CType(srtContent.Substring(0, 2), Double) * 3600 + CType(srtContent.Substring(3, 2), Double) * 60 + CType(srtContent.Substring(6, 2), Double) * 1 + CType(srtContent.Substring(9, 3), Double) * 0.001

                endBase = CType(srtContent.Substring(17, 2), Double) * 3600 + CType(srtContent.Substring(20, 2), Double) * 60 + CType(srtContent.Substring(23, 2), Double) * 1 + CType(srtContent.Substring(26, 3), Double) * 0.001

                If beginBase < endBase Then
                    srtArray(totalRow).timeBegin = beginBase
                    srtArray(totalRow).timeEnd = endBase
                Else
                    '不成样子的记录放弃: its text lines are skipped, and the next block reuses the slot
                    Do
                        srtContent = theReader.ReadLine
                    Loop While srtContent <> ""
                End If
            ElseIf srtContent <> "" Then '字幕文本
                '多行合并，直到文本结束
                While srtContent <> ""
                    srtArray(totalRow).word &= srtContent
                    srtContent = theReader.ReadLine
                End While
                ' A block that is only a single space is dropped by letting the next block reuse
                ' its slot.
                If srtArray(totalRow).word = " " Then
                    totalRow = totalRow - 1
                End If
                ' The row moves forward only after a text block, so the number, time tag and text
                ' of one block all go into the same slot.
                totalRow = totalRow + 1
            End If

            srtContent = theReader.ReadLine
        End While

        ' totalRow is one past the last filled slot, so the array ends at totalRow - 1.
        ReDim Preserve srtArray(totalRow - 1)

        theReader.Close()

    End Sub

    '仅在没有MCI控制的情况下使用，不难
    ''' <summary>
    ''' count srtfile
    ''' </summary>
    Private Sub countSrtFile(ByVal srtFilename As String, ByRef srtArray() As Form_mci2.wordAndTime)
        Dim reader As StreamReader

        Dim srtContent As String = Nothing
        Dim totalRow As Integer

        reader = File.OpenText(srtFilename)

        totalRow = 0
        While reader.Peek <> -1
            srtContent = reader.ReadLine
            If isNumber(srtContent) Then
                totalRow = CType(srtContent, Integer)
            End If
        End While

        ' totalRow holds the number on the last numeric line, not the largest one. The array gets
        ' totalRow + 1 slots because readSrtFile leaves slot 0 unused.
        ReDim srtArray(totalRow)

        reader.Close()

    End Sub

    ''' <summary>
    ''' confirm if a string is an integer number
    ''' </summary>
    Private Function isNumber(ByVal theLine As String) As Boolean
        Dim i, theLineLen As Integer

        ' Nothing also compares equal to "" here, so it returns False as well.
        If theLine = "" Then
            Return False
        Else
            i = 0
            theLineLen = theLine.Length - 1
            For i = 0 To theLineLen
                ' Only ASCII digits count, so signs, spaces and decimal points make this False.
                If theLine.Substring(i, 1) < "0" Or theLine.Substring(i, 1) > "9" Then
                    Return False
                End If
            Next i

            Return True
        End If


    End Function

    ''' <summary>
    ''' check if a line of the srt file contains the timetage
    ''' </summary>
    Private Function isTimeTag(ByVal theLine As String) As Boolean
        Dim len As Integer = theLine.Length


        ' Only the separators of the begin time are checked. The end time is taken on trust from
        ' the fixed length.
        If len <> 29 Then
            Return False
        ElseIf (theLine.Substring(2, 1) = ":" And theLine.Substring(5, 1) = ":" And theLine.Substring(8, 1) = ",") Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' check if a line of srt file contains subtitle
    ''' </summary>
    Private Function isScript(ByVal theLine As String) As Boolean
        ' Any non-empty line that is neither a number nor a time tag counts as caption text,
        ' including a caption made only of digits.
        If Not isNumber(theLine) And Not isTimeTag(theLine) And theLine <> Nothing Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' based on time to add the new lines(words) to the orignail file from another srtfile
    ''' </summary>
    ''' <param name="srtArray1">the original file that we want to add new lines(words)</param>
    ''' <param name="srtArray2">the file that we take new word from, it is based on time to match up the two files and copy word to the originalfile</param>
    ''' <returns>if we do find the new lines(words) matched up we return to true</returns>
    Private Function matchUpSrt2(ByRef srtArray1() As Form_mci2.wordAndTime, ByVal srtArray2() As Form_mci2.wordAndTime) As Boolean
        For Each lineArray1 As Form_mci2.wordAndTime In srtArray1
            For Each lineArray2 As Form_mci2.wordAndTime In srtArray2
                ' Both times must be exactly equal as Doubles, so captions timed even 1 ms apart
                ' do not pair.
                If lineArray1.timeBegin = lineArray2.timeBegin And lineArray1.timeEnd = lineArray2.timeEnd Then
                    ' The target index is wordIndex, not the loop position, so wordIndex must
                    ' equal each entry's place in srtArray1. When several lines match, the last
                    ' one wins.
                    srtArray1(lineArray1.wordIndex).word2 = lineArray2.word
                    secondSubtitleMatched = True
                End If
            Next
        Next

        ' Returns the secondSubtitleMatched field, which this function only ever sets to True.
        Return secondSubtitleMatched
    End Function

End Class
