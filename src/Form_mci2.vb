''' <summary>
''' Plays single words from a media file, using an lrc-style list of timestamped lines to find each
''' word's time span. On load the player gets the media, and a chain of timers runs in order: Timer2
''' waits for the duration and then sizes and fills lrcArray, Timer4 starts playback, and Timer5
''' pauses it. pronounce looks up a word, sets Timer1 to the word's length and arms Timer3. Timer3
''' seeks to begintime and plays once the player is paused or stopped, and Timer1 pauses it again.
''' lrcArray, lrcLength, begintime and mp3Length are shared across these handlers.
''' </summary>
Public Class Form_mci2
    Public Structure wordAndTime
        Dim wordIndex As Integer
        Dim marked As Boolean
        Dim word As String
        Dim word2 As String
        Dim timeBegin As Double
        Dim timeEnd As Double
    End Structure
    Public lrcArray() As wordAndTime
    ''' <summary>
    ''' Set by countLrc, and bounds the search in findTheWord.
    ''' </summary>
    Private lrcLength As Integer = 0
    Public mp3Length As Double
    Dim begintime As Double = 0
    Dim lrcFilename As String = System.IO.Directory.GetCurrentDirectory & "\dict.lrc"
    Public mp3Filename As String = System.IO.Directory.GetCurrentDirectory & "\dict.wma"
    Private Sub readLrcFile(ByVal lrcFilename As String, ByRef lrcArray() As wordAndTime)
        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(lrcFilename)
        Dim i As Integer = 0
        Dim s As String = ""
        Do Until sr.Peek = -1
            s = sr.ReadLine
            If s.Length > 10 Then
                ' A line counts only if it is longer than 10 characters, has '[' then two digits,
                ' ':' at index 3 and ']' at index 9, as in "[01:23.45]apple"; countLrc uses the
                ' same test, so both agree on the entry count.
                If s.Substring(0, 1) = "[" And s.Substring(3, 1) = ":" And s.Substring(9, 1) = "]" _
                      And s.Substring(1, 1) >= "0" And s.Substring(1, 1) <= "9" _
                      And s.Substring(2, 1) >= "0" And s.Substring(2, 1) <= "9" Then
                    If i <> 0 Then
                        ' Each entry ends where the next begins. "[01:23.45]" gives 1*60 + 23 +
                        ' 45*0.01 = 83.45 seconds.
                        lrcArray(i - 1).timeEnd = Math.Round(CDbl(s.Substring(s.IndexOf("[") + 1, 2)) * 60 + CDbl(s.Substring(s.IndexOf("[") + 4, 2)) * 1 + CDbl(s.Substring(s.IndexOf("[") + 7, 2)) * 0.01, 2)
                    End If
                    lrcArray(i).wordIndex = i
                    ' The word is everything after the last ']'.
                    lrcArray(i).word = s.Substring(s.LastIndexOf("]") + 1)
                    lrcArray(i).timeBegin = Math.Round(CDbl(s.Substring(s.IndexOf("[") + 1, 2)) * 60 + CDbl(s.Substring(s.IndexOf("[") + 4, 2)) * 1 + CDbl(s.Substring(s.IndexOf("[") + 7, 2)) * 0.01, 2)
                    i = i + 1
                End If
            End If
        Loop
        ' The final entry ends 0.1 s before the media's duration, which Timer2 stores before
        ' calling this.
        If i > 0 Then lrcArray(i - 1).timeEnd = mp3Length - 0.1
        sr.Close()
    End Sub
    Private Sub countLrc(ByVal lrcfilename As String, ByRef lrcArray() As wordAndTime)
        Dim sr As System.IO.StreamReader = System.IO.File.OpenText(lrcfilename)
        Dim i As Integer = 0
        Dim s As String = ""
        While sr.Peek <> -1
            s = sr.ReadLine
            If s.Length > 10 Then
                If s.Substring(0, 1) = "[" And s.Substring(3, 1) = ":" And s.Substring(9, 1) = "]" _
                        And s.Substring(1, 1) >= "0" And s.Substring(1, 1) <= "9" _
                      And s.Substring(2, 1) >= "0" And s.Substring(2, 1) <= "9" Then
                    i = i + 1
                End If
            End If
        End While
        sr.Close()
        lrcLength = i
        ' Must run before readLrcFile, which writes into this array without resizing it. With no
        ' matching lines, ReDim to -1 gives an empty array.
        ReDim lrcArray(lrcLength - 1)
    End Sub
    Public Sub pronounce(ByVal word As String)
        Dim exist As Boolean = False
        ' begintime is the form field passed ByRef, so Timer3 later seeks to the value found here.
        findTheWord(word, exist, begintime)
        If exist Then
            playTheSound(begintime)
        End If
    End Sub
    Private Sub findTheWord(ByVal word As String, ByRef exist As Boolean, ByRef begintime As Double)
        Dim i As Integer = 0
        ' The first exact match wins. With no match, exist stays False and nothing plays.
        For i = 0 To lrcLength - 1
            If lrcArray(i).word = word Then
                ' The word's span in milliseconds. Begin 83.45 and end 84.10 give 650 ms.
                Me.Timer1.Interval = CInt((lrcArray(i).timeEnd - lrcArray(i).timeBegin) * 1000)
                exist = True
                begintime = lrcArray(i).timeBegin
                Exit Sub
            End If
        Next
    End Sub
    Private Sub playTheSound(ByVal begintime As Double)
        ' Seeking is left to Timer3, which waits until the player is paused or stopped.
        Me.Timer3.Enabled = True
    End Sub

    Private Sub Form_mci2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Timer2 waits for the media's length, reads the lrc and hands on to Timer4 and Timer5.
        AxWindowsMediaPlayer1.URL = mp3Filename
        Timer2.Enabled = True
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Fires once, after the word's span, and leaves the player paused.
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        Timer1.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        mp3Length = AxWindowsMediaPlayer1.currentMedia.duration
        ' The duration reads 0 until the media has loaded, so the timer keeps polling.
        If mp3Length = 0 Then
        Else
            countLrc(lrcFilename, lrcArray)
            readLrcFile(lrcFilename, lrcArray)
            Me.Timer4.Enabled = True
            Me.Timer2.Enabled = False
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If (AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused Or AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsStopped) Then
            ' Seeks to the word's start, then starts Timer1 to stop at its end.
            AxWindowsMediaPlayer1.Ctlcontrols.currentPosition = begintime
            AxWindowsMediaPlayer1.Ctlcontrols.play()
            Me.Timer1.Enabled = True
            Timer3.Enabled = False
        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Keeps calling play until the player reports playing, then hands on to Timer5.
        If (AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying) Then
            Me.Timer5.Enabled = True
            Me.Timer4.Enabled = False
        Else
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' Pauses until the state is paused, leaving the player ready for Timer3's check.
        If (AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPaused) Then
            Me.Timer1.Enabled = False
            Me.Timer5.Enabled = False
        Else
            AxWindowsMediaPlayer1.Ctlcontrols.pause()
        End If
    End Sub
End Class
