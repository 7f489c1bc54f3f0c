<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退出EToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.L练习ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.词义MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.拼写SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.应用AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.阅读器RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.电影院MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.设置SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导入词库LToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下载电影DToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.帮助HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.本地帮助ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.在线帮助OToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.软件注册RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.CadetBlue
        Me.Button1.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(180, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(188, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "天"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.CadetBlue
        Me.Button2.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(180, 75)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(188, 40)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "天"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.CadetBlue
        Me.Button3.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(180, 120)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(188, 40)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "进"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.CadetBlue
        Me.Button4.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(180, 165)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(188, 40)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "步"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial Black", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 260)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(338, 32)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, "根据这个英文单词在上面四个中文词义中选择一个正确的")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1500
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "文本文件(*.txt)|*.txt"
        Me.OpenFileDialog1.InitialDirectory = "c:\mentor_ciku"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.文件ToolStripMenuItem, Me.L练习ToolStripMenuItem, Me.应用AToolStripMenuItem, Me.设置SToolStripMenuItem, Me.帮助HToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        '文件ToolStripMenuItem
        '
        Me.文件ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开OToolStripMenuItem, Me.退出EToolStripMenuItem})
        Me.文件ToolStripMenuItem.Name = "文件ToolStripMenuItem"
        Me.文件ToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.文件ToolStripMenuItem.Text = "文件(&F)"
        '
        '打开OToolStripMenuItem
        '
        Me.打开OToolStripMenuItem.Name = "打开OToolStripMenuItem"
        Me.打开OToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.打开OToolStripMenuItem.Text = "打开(&O)"
        '
        '退出EToolStripMenuItem
        '
        Me.退出EToolStripMenuItem.Name = "退出EToolStripMenuItem"
        Me.退出EToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.退出EToolStripMenuItem.Text = "退出(&E)"
        '
        'L练习ToolStripMenuItem
        '
        Me.L练习ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.词义MToolStripMenuItem, Me.拼写SToolStripMenuItem})
        Me.L练习ToolStripMenuItem.Enabled = False
        Me.L练习ToolStripMenuItem.Name = "L练习ToolStripMenuItem"
        Me.L练习ToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.L练习ToolStripMenuItem.Text = "练习(&E)"
        '
        '词义MToolStripMenuItem
        '
        Me.词义MToolStripMenuItem.Name = "词义MToolStripMenuItem"
        Me.词义MToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.词义MToolStripMenuItem.Text = "词义(&K)"
        '
        '拼写SToolStripMenuItem
        '
        Me.拼写SToolStripMenuItem.Name = "拼写SToolStripMenuItem"
        Me.拼写SToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.拼写SToolStripMenuItem.Text = "拼写(&P)"
        '
        '应用AToolStripMenuItem
        '
        Me.应用AToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.阅读器RToolStripMenuItem, Me.电影院MToolStripMenuItem})
        Me.应用AToolStripMenuItem.Name = "应用AToolStripMenuItem"
        Me.应用AToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.应用AToolStripMenuItem.Text = "应用(&A)"
        '
        '阅读器RToolStripMenuItem
        '
        Me.阅读器RToolStripMenuItem.Name = "阅读器RToolStripMenuItem"
        Me.阅读器RToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.阅读器RToolStripMenuItem.Text = "阅读器(&R)"
        '
        '电影院MToolStripMenuItem
        '
        Me.电影院MToolStripMenuItem.Name = "电影院MToolStripMenuItem"
        Me.电影院MToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.电影院MToolStripMenuItem.Text = "电影院(&M)"
        '
        '设置SToolStripMenuItem
        '
        Me.设置SToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.导入词库LToolStripMenuItem, Me.下载电影DToolStripMenuItem})
        Me.设置SToolStripMenuItem.Name = "设置SToolStripMenuItem"
        Me.设置SToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.设置SToolStripMenuItem.Text = "工具(&T)"
        '
        '导入词库LToolStripMenuItem
        '
        Me.导入词库LToolStripMenuItem.Name = "导入词库LToolStripMenuItem"
        Me.导入词库LToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.导入词库LToolStripMenuItem.Text = "导入词库(&L)"
        '
        '下载电影DToolStripMenuItem
        '
        Me.下载电影DToolStripMenuItem.Name = "下载电影DToolStripMenuItem"
        Me.下载电影DToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.下载电影DToolStripMenuItem.Text = "下载电影(&D)"
        '
        '帮助HToolStripMenuItem
        '
        Me.帮助HToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.本地帮助ToolStripMenuItem, Me.在线帮助OToolStripMenuItem, Me.软件注册RToolStripMenuItem})
        Me.帮助HToolStripMenuItem.Name = "帮助HToolStripMenuItem"
        Me.帮助HToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.帮助HToolStripMenuItem.Text = "帮助(&H)"
        '
        '本地帮助ToolStripMenuItem
        '
        Me.本地帮助ToolStripMenuItem.Name = "本地帮助ToolStripMenuItem"
        Me.本地帮助ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.本地帮助ToolStripMenuItem.Text = "本地帮助(&L)"
        '
        '在线帮助OToolStripMenuItem
        '
        Me.在线帮助OToolStripMenuItem.Name = "在线帮助OToolStripMenuItem"
        Me.在线帮助OToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.在线帮助OToolStripMenuItem.Text = "在线帮助(&O)"
        '
        '软件注册RToolStripMenuItem
        '
        Me.软件注册RToolStripMenuItem.Name = "软件注册RToolStripMenuItem"
        Me.软件注册RToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.软件注册RToolStripMenuItem.Text = "软件注册(&R)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(78, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(78, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(11, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(78, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(11, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "正确"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 12)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "错误"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "正确率"
        '
        'Timer2
        '
        Me.Timer2.Interval = 300
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(24, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "总量"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "已完成"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(24, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 12)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "未完成"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(78, 105)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 12)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(78, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(11, 12)
        Me.Label12.TabIndex = 17
        Me.Label12.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(78, 137)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(11, 12)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "0"
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.Transparent
        Me.Button15.Font = New System.Drawing.Font("新宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button15.Image = My.Resources.Resources.b_return
        Me.Button15.Location = New System.Drawing.Point(420, 253)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 65)
        Me.Button15.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.Button15, "返回主界面")
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.b_speaker
        Me.Button5.Location = New System.Drawing.Point(23, 215)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(36, 36)
        Me.Button5.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.Button5, "点这里单词发音")
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(284, 433)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(84, 26)
        Me.AxWindowsMediaPlayer1.TabIndex = 33
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(72, 219)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 32)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "音标"
        Me.Label14.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(24, 171)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 36
        Me.CheckBox1.Text = "自动发音"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(24, 151)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox2.TabIndex = 37
        Me.CheckBox2.Text = "显示音标"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.p_select1
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "启明英语宝贝6.0试用版 - 词义练习"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 帮助HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents L练习ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 词义MToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 拼写SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 应用AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 阅读器RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents 设置SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 电影院MToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导入词库LToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下载电影DToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 本地帮助ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 在线帮助OToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 软件注册RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
End Class
