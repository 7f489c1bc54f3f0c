' Stand-in for the online dictionary service (dict-co.iciba.com/api/dictionary.php?w=WORD), which
' can't be reached here. The program reaches it through the standard proxy setting
' (http_proxy=http://127.0.0.1:PORT), so its own address stays. It looks the word up, without
' regard to case, in words.txt beside it (word, phonetic symbols, meaning, tab-separated) and
' answers XML with <ps>, <pron> and <acceptation>; a word it lacks gets an answer without them.
Imports System.IO
Imports System.Net
Imports System.Security

Module Program
    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 0, args(0), "8791")
        Dim words As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase)
        For Each line As String In File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "words.txt"))
            Dim fields() As String = line.Split(ControlChars.Tab)
            If fields.Length = 3 Then words(fields(0)) = fields
        Next
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, CInt(port))
        listener.Start()
        Console.WriteLine("dictionary stand-in listening on 127.0.0.1:" & port)
        While True
            Using client As Sockets.TcpClient = listener.AcceptTcpClient(), stream As Sockets.NetworkStream = client.GetStream()
                ' A proxy request line: GET http://host/api/dictionary.php?w=WORD HTTP/1.1
                Dim reader As New StreamReader(stream)
                Dim target As String = reader.ReadLine().Split(" "c)(1)
                While reader.ReadLine() <> ""
                End While
                Dim query As String = If(target.Contains("?"), target.Substring(target.IndexOf("?") + 1), "")
                Dim word As String = If(Web.HttpUtility.ParseQueryString(query)("w"), "")
                Dim xml As String = "<?xml version=""1.0"" encoding=""UTF-8""?><dict><key>" & SecurityElement.Escape(word) & "</key>"
                Dim entry As String() = Nothing
                If words.TryGetValue(word.Trim(), entry) Then
                    xml &= "<ps>" & SecurityElement.Escape(entry(1)) & "</ps>" &
                           "<pron>http://dict-co.iciba.com/sound/" & Uri.EscapeDataString(entry(0).ToLowerInvariant()) & ".mp3</pron>" &
                           "<acceptation>" & SecurityElement.Escape(entry(2)) & "</acceptation>"
                End If
                Dim body() As Byte = Text.Encoding.UTF8.GetBytes(xml & "</dict>")
                Dim head() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/xml; charset=utf-8" & vbCrLf &
                                                                   "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        End While
    End Sub
End Module
