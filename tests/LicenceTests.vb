Imports System.IO
Imports SyraTo.My.MyProject

Public Class LicenceTests
    <Fact>
    Public Sub RegistrationWritesTheMachineFingerprint()
        Ui.Run(Sub()
                   Dim folder As String = Ui.NewLibrary()
                   Forms.mainWindow.Show()
                   ' Button10 on mainWindow opens Form_register.
                   Forms.mainWindow.Button10.PerformClick()
                   Assert.True(Forms.Form_register.Visible)
                   ' The folder dialog is answered with folder and the next message box with OK
                   ' before Button1 saves the key file.
                   Ui.ChooseFolder(Forms.Form_encryptionDog.FolderBrowserDialog1, folder)
                   Ui.Reply(DialogResult.OK)
                   Forms.Form_register.Button1.PerformClick()
                   Assert.Equal("加密狗保存成功！", Ui.Messages.Last())
                   Dim dog As String = File.ReadAllText(Path.Combine(folder, "加密狗.jm"))
                   ' 加密狗.jm holds the CPU id followed by the disk id, exactly as
                   ' Form_encryptionDog returns them.
                   Assert.Equal(SyraTo.Form_encryptionDog.getCPUid() & SyraTo.Form_encryptionDog.getHardDiskid(), dog)
                   ' On this platform the string ends with the trimmed, upper-cased contents of
                   ' /etc/machine-id.
                   Assert.EndsWith(File.ReadAllText("/etc/machine-id").Trim().ToUpperInvariant(), dog)
                   ' Form_verifyKeyFile computes the same string, so the checking form agrees with
                   ' the writing form.
                   Assert.Equal(SyraTo.Form_verifyKeyFile.getCPUid() & SyraTo.Form_verifyKeyFile.getHardDiskid(), dog)
               End Sub)
    End Sub

    <Fact>
    Public Sub LicenceCheckRefusesWithoutAKeyAndWithABadOne()
        Ui.Run(Sub()
                   Dim folder As String = Ui.NewLibrary()
                   ' In the new, empty folder no key file is found.
                   Directory.SetCurrentDirectory(folder)
                   Forms.Form1.拼写SToolStripMenuItem.PerformClick()
                   Forms.Form1.电影院MToolStripMenuItem.PerformClick()
                   ' Both menu items refuse with the same message.
                   Assert.Equal({"您还未注册成功，请先注册再使用此功能！", "您还未注册成功，请先注册再使用此功能！"}, Ui.Messages.ToArray())

                   ' Where the check looks on this platform: File.Exists finds a file named "c:\密钥.byte" in
                   ' the current folder (cp writes that name as it is), and the FileStream maps "C:\密钥.byte"
                   ' to 密钥.byte in a folder named "C:".
                   Dim bad(127) As Byte
                   ' Seed 7 gives the same 128 bytes on every run.
                   Call New Random(7).NextBytes(bad)
                   Directory.CreateDirectory(Path.Combine(folder, "C:"))
                   File.WriteAllBytes(Path.Combine(folder, "C:", "密钥.byte"), bad)
                   Process.Start(New ProcessStartInfo("cp", "C:/密钥.byte ""c:\密钥.byte""") With {.UseShellExecute = False}).WaitForExit()
                   Assert.True(File.Exists("c:\密钥.byte"))
                   ' doDecryptWithPublicKey returns False for the random key.
                   Assert.False(Forms.Form_verifyKeyFile.doDecryptWithPublicKey())
                   Forms.Form1.电影院MToolStripMenuItem.PerformClick()
                   ' The signature test itself refuses: no error message comes before the refusal.
                   Assert.Equal({"密钥不合法，请与启明英语联系！"}, Ui.Messages.Skip(2).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub Dialog1HandsItsDegreeToForm2()
        Ui.Run(Sub()
                   ' Lines alternate an English word and its Chinese meaning.
                   Dim folder As String = Ui.NewLibrary("w.txt", "apple" & vbLf & "苹果" & vbLf & "mountain" & vbLf & "山" & vbLf)
                   Dim f1 As SyraTo.Form1 = Forms.Form1
                   Forms.Dialog2.order = "forward"
                   ' ReadAFile fills worden, wordcn and wordCount from the pairs.
                   f1.ReadAFile(Path.Combine(folder, "w.txt"), f1.worden, f1.wordcn, f1.wordCount)
                   ' ReDim gives each of the four right and wrong arrays an upper bound of
                   ' wordCount.
                   ReDim f1.rightWorden(f1.wordCount), f1.rightWordcn(f1.wordCount), f1.wrongWorden(f1.wordCount), f1.wrongWordcn(f1.wordCount)
                   Forms.Dialog1.Show()
                   Forms.Dialog1.NumericUpDown1.Value = 3
                   ' The degree chosen in Dialog1, 3, reaches Form2 through OK_Button.
                   Forms.Dialog1.OK_Button.PerformClick()
                   Assert.True(Forms.Form2.Visible)
                   Assert.Equal(3, Forms.Form2.degree)
                   Assert.Equal("苹果", Forms.Form2.Label1.Text)
                   ' Label2 carries one @ per degree, three here.
                   Assert.Equal(3, Forms.Form2.Label2.Text.Count(Function(ch) ch = "@"c))
               End Sub)
    End Sub
End Class
