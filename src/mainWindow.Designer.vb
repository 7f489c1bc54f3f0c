<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainWindow
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 25)
        Me.Label1.Text = "启明英语宝贝6.0试用版"
        Me.Label1.Font = New System.Drawing.Font("宋体", 15.75!)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 55)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 30)
        Me.Button1.Text = "选择词库"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(150, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(310, 18)
        Me.Label2.Text = "没选择词库"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(20, 95)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 30)
        Me.Button2.Text = "词义练习"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(150, 95)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 30)
        Me.Button3.Text = "拼写练习"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(280, 103)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.Text = "拼写程度"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(345, 100)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(50, 21)
        Me.NumericUpDown1.Minimum = 1
        Me.NumericUpDown1.Maximum = 10
        Me.NumericUpDown1.Value = 10
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(20, 145)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(120, 30)
        Me.Button4.Text = "选择媒体文件"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(150, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(310, 18)
        Me.Label11.Text = "没选择媒体文件"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(20, 180)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(120, 30)
        Me.Button5.Text = "选择英文字幕"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(150, 188)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(310, 18)
        Me.Label12.Text = "没选择英文字幕"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(20, 215)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(120, 30)
        Me.Button6.Text = "选择中文字幕"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(150, 223)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(310, 18)
        Me.Label14.Text = "没选择中文字幕"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(20, 255)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(120, 30)
        Me.Button7.Text = "电影院"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(150, 255)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(120, 30)
        Me.Button8.Text = "学习记录"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(20, 305)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(120, 30)
        Me.Button9.Text = "导入词库"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(150, 305)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(120, 30)
        Me.Button10.Text = "软件注册"
        '
        'mainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 355)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "mainWindow"
        Me.Text = "启明英语宝贝6.0试用版"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
