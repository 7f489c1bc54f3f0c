' Part of the stand-ins for the media player and the MCI recorder: reads the length of a
' RIFF/WAVE file and writes a silent one. No sound is played or recorded on this platform.
Imports System.IO

Friend Module WaveFile
    ''' <summary>The length in seconds of the PCM data in a RIFF/WAVE file, or 0 for any other file.</summary>
    Function Duration(ByVal path As String) As Double
        Try
            If path Is Nothing OrElse Not File.Exists(path) Then Return 0
            Using r As New BinaryReader(File.OpenRead(path))
                If New String(r.ReadChars(4)) <> "RIFF" Then Return 0
                r.ReadInt32()
                If New String(r.ReadChars(4)) <> "WAVE" Then Return 0
                Dim byteRate As Integer = 0
                While r.BaseStream.Position + 8 <= r.BaseStream.Length
                    Dim id As String = New String(r.ReadChars(4))
                    Dim size As Integer = r.ReadInt32()
                    If id = "fmt " Then
                        r.ReadBytes(8)
                        byteRate = r.ReadInt32()
                        r.ReadBytes(size - 12)
                    ElseIf id = "data" Then
                        If byteRate = 0 Then Return 0
                        Return size / byteRate
                    Else
                        r.ReadBytes(size)
                    End If
                End While
            End Using
        Catch ex As IOException
        End Try
        Return 0
    End Function

    ''' <summary>Writes a silent 8 kHz, 8-bit mono PCM file of the given length.</summary>
    Sub WriteSilence(ByVal path As String, ByVal seconds As Double)
        Const rate As Integer = 8000
        Dim samples As Integer = CInt(Math.Max(0, seconds) * rate)
        Using w As New BinaryWriter(File.Create(path))
            w.Write("RIFF".ToCharArray())
            w.Write(36 + samples)
            w.Write("WAVEfmt ".ToCharArray())
            w.Write(16)
            w.Write(CShort(1))
            w.Write(CShort(1))
            w.Write(rate)
            w.Write(rate)
            w.Write(CShort(1))
            w.Write(CShort(8))
            w.Write("data".ToCharArray())
            w.Write(samples)
            Dim silence(samples - 1) As Byte
            For i As Integer = 0 To samples - 1
                silence(i) = 128
            Next
            w.Write(silence)
        End Using
    End Sub
End Module
