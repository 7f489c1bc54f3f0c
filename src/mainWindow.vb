Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' The start form. It holds the chosen word list, media and subtitles and opens the practice
''' forms; Label12 and Label14 show the chosen English and Chinese subtitles, which Form1_mci1
''' resets when it returns.
''' </summary>
Public Class mainWindow
    ''' <summary>
    ''' The spelling degree, 1 to 10, that Form1.doSpellingWithAfileAndDegree hands to Form2.
    ''' </summary>
    Public degree As Integer = 10
    Private wordFile As String = Nothing
    Private mediaFile As String = Nothing
    Private Const noSubtitle1 As String = "没选择英文字幕"
    Private Const noSubtitle2 As String = "没选择中文字幕"

    ''' <summary>
    ''' The SHA-1 of a file in lower-case hex, as Form1_mci1 compares it with the sample media.
    ''' </summary>
    Public Function getHash(ByVal fileName As String) As String
        Using sha As SHA1 = SHA1.Create(), fs As FileStream = File.OpenRead(fileName)
            Return BitConverter.ToString(sha.ComputeHash(fs)).Replace("-", "").ToLower()
        End Using
    End Function

    Private Function chooseFile(ByVal filter As String) As String
        OpenFileDialog1.Filter = filter
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then Return OpenFileDialog1.FileName
        Return Nothing
    End Function

    ''' <summary>
    ''' Both practices need a word list; without one this says so in the words of Form1's 打开 handler.
    ''' </summary>
    Private Function wordFileChosen() As Boolean
        If wordFile Is Nothing Then MsgBox("您未选择词库文件，请重新选择！")
        Return wordFile IsNot Nothing
    End Function

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDown1.ValueChanged
        degree = NumericUpDown1.Value
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        wordFile = chooseFile("文本文件(*.txt)|*.txt")
        Label2.Text = If(wordFile, "没选择词库")
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        If Not wordFileChosen() Then Exit Sub
        ' Hidden before the quiz starts, because a refused list shows this form again.
        Form1.Show()
        Me.Hide()
        Form1.comeInWithAfile(wordFile)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        If Not wordFileChosen() Then Exit Sub
        Me.Hide()
        Form1.doSpellingWithAfileAndDegree(wordFile, degree)
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        mediaFile = chooseFile("媒体文件|*.*")
        Label11.Text = If(mediaFile, "没选择媒体文件")
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Label12.Text = If(chooseFile("字幕文件(*.srt;*.lrc)|*.srt;*.lrc"), noSubtitle1)
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Label14.Text = If(chooseFile("字幕文件(*.srt)|*.srt"), noSubtitle2)
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        Form1_mci1.Show()
        Me.Hide()
        If mediaFile IsNot Nothing Then Form1_mci1.mediaFileIn(mediaFile)
        If Label12.Text <> noSubtitle1 Then Form1_mci1.subtitle1_in(Label12.Text)
        If Label14.Text <> noSubtitle2 Then Form1_mci1.subtitle2_in(Label14.Text)
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        Dim record As String = chooseFile("XML文件(*.xml)|*.xml")
        If record Is Nothing Then Exit Sub
        Form1_mci1.Show()
        Me.Hide()
        Form1_mci1.studyRecordIn(record)
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click
        Form_ciba2bob.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click
        Form_register.Show()
    End Sub
End Class
