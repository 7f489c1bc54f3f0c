''' <summary>
''' Lets the user read a homework task from a page in the embedded browser and post it back with
''' values taken from Form1 and Dialog2. The buttons must be used in order. Button1 stores the
''' page's task_ID and student_ID in fields. Button2 builds a form-encoded POST from the stored
''' task_ID, Form1's labels and Dialog2.order, then loads the response in the same browser. If
''' Button1 never succeeded, task_ID is still Nothing and p_1 is sent empty.
''' </summary>
Public Class turnInHomework
    ''' <summary>
    ''' Set only by readHtmlTagValue, and sent by Button2_Click as p_1, so it holds the task from
    ''' the last successful read.
    ''' </summary>
    Dim task_ID As String
    Dim student_ID As String

    Private Sub turnInHomework_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The vbCr breaks lay out the numbered steps the user follows in the browser below.
        Label1.Text = "把作业记录提交到网站的步骤：" & vbCr & vbCr & _
        "1.在下方窗口登陆到晨星学习网站，所在班级----作业----提交作业记录" & vbCr & _
        "2.点击查看作业任务按钮。" & vbCr & _
        "3.点击交作业1按钮。" & vbCr & _
        "4.点击交作业2按钮。" & vbCr & _
        "5.操作成功后退出。" & vbCr & vbCr & _
        "如果显示的作业描述不符合你想做的作业，返回网页后选择正确的作业，再重复第2、3步。"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        readHtmlTagValue()
    End Sub

    Private Sub readHtmlTagValue()
        Dim file_name As String = ""
        Dim fileDoc As HtmlDocument = WebBrowser1.Document
        ' AndAlso stops the chain before it touches a missing document or element. If the page has
        ' no non-empty task_ID, nothing is stored, no message appears, and any earlier task_ID
        ' stays in place.
        If (fileDoc IsNot Nothing) AndAlso (fileDoc.All("task_ID") IsNot Nothing) AndAlso Not String.IsNullOrEmpty(fileDoc.All("task_ID").GetAttribute("value")) Then
            Me.task_ID = fileDoc.All("task_ID").GetAttribute("value")
            Me.student_ID = fileDoc.All("student_ID").GetAttribute("value")
            file_name = fileDoc.All("file_name").GetAttribute("value")
            MsgBox("你将要提交的作业任务编号是：" & vbCr & _
                Me.task_ID & vbCr & vbCr & _
                "你将要提交的作业任务描述如下：" & vbCr & _
                file_name & vbCr & vbCr & _
                "点击确定后按交作业1按钮" & vbCr, MsgBoxStyle.OkOnly, "查看作业任务")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim task_ID, file_name, StudentsWordCount, days_limit, class_ID, AttendClassCount, Homeworkscores, label13Value, order As String

        Dim postData As String
        Dim headers As String
        Dim postBytes As Byte()

        ' The other values are read from Form1 and Dialog2 at click time, so they reflect whatever
        ' those forms hold at that moment.
        task_ID = Me.task_ID
        file_name = Form1.filename
        StudentsWordCount = Form1.Label2.Text
        days_limit = Form1.Label3.Text
        class_ID = Form1.Label4.Text
        AttendClassCount = Form1.Label11.Text
        Homeworkscores = Form1.Label12.Text
        label13Value = Form1.Label13.Text
        order = Dialog2.order

        ' Values are URL-encoded (UTF-8) and joined in order, e.g. "p_1=12&p_2=...&p_9=3".
        postData = "p_1=" & Net.WebUtility.UrlEncode(task_ID) & "&" & _
                    "p_2=" & Net.WebUtility.UrlEncode(file_name) & "&" & _
                    "p_3=" & Net.WebUtility.UrlEncode(StudentsWordCount) & "&" & _
                    "p_4=" & Net.WebUtility.UrlEncode(days_limit) & "&" & _
                    "p_5=" & Net.WebUtility.UrlEncode(class_ID) & "&" & _
                    "p_6=" & Net.WebUtility.UrlEncode(AttendClassCount) & "&" & _
                    "p_7=" & Net.WebUtility.UrlEncode(Homeworkscores) & "&" & _
                    "p_8=" & Net.WebUtility.UrlEncode(label13Value) & "&" & _
                    "p_9=" & Net.WebUtility.UrlEncode(order)

        headers = "Content-Type: application/x-www-form-urlencoded" & vbCrLf
        postBytes = System.Text.Encoding.UTF8.GetBytes(postData)
        ' Passing post bytes makes Navigate issue a POST, and the header tells the server to parse
        ' the body as form fields.
        WebBrowser1.Navigate("http://localhost/Bob/taskOfTheClassDetial.php", Nothing, postBytes, headers)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        End
    End Sub

End Class
