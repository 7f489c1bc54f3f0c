''' <summary>
''' Registration: writes this machine's fingerprint file through Form_encryptionDog.saveDog.
''' </summary>
Public Class Form_register
    Private Sub Form_register_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The steps are written into Label1 each time the form loads, so any text given to Label1
        ' elsewhere is replaced here.
        Label1.Text = "注册步骤：" & vbCrLf &
                      "1. 点击下面的按钮，选择一个文件夹，生成本机的加密狗文件 加密狗.jm；" & vbCrLf &
                      "2. 把 加密狗.jm 发给启明英语；" & vbCrLf &
                      "3. 把收到的密钥文件放到 c:\密钥.byte，即可使用拼写、电影院等功能。"
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' The handler passes saveDog nothing; choosing the folder and writing the file are left to
        ' it.
        Form_encryptionDog.saveDog()
    End Sub
End Class
