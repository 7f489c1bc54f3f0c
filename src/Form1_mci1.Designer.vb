<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1_mci1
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
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.showLyric1Button = New System.Windows.Forms.Button()
        Me.hideLyric1Button = New System.Windows.Forms.Button()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.showLyric2Button = New System.Windows.Forms.Button()
        Me.hideLyric2Button = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.AxWindowsMediaPlayer2 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox3 = New System.Windows.Forms.RichTextBox()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.RichTextBox4 = New System.Windows.Forms.RichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox5 = New System.Windows.Forms.RichTextBox()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.AxMMControl1 = New AxMCI.AxMMControl()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.RecorderTimer = New System.Windows.Forms.Timer(Me.components)
        Me.playRecTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TimerPlayBeforeRecord = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.打开ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.媒体文件MToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.字幕文件ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.字幕文件二SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.学习记录RToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.退出ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全部保存SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存生词NToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.生词ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.添加全部单词ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.删除全部生词ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导入生词表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.生词文件转词库ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.其他ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.打开学习记录ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.下载电影和字幕ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.离开程序ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxMMControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(9, 10)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(507, 250)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 265)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(507, 18)
        Me.Label1.Text = ""
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(9, 285)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(507, 215)
        Me.GroupBox3.Text = "字幕"
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.Button9)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.hideLyric2Button)
        Me.GroupBox3.Controls.Add(Me.showLyric2Button)
        Me.GroupBox3.Controls.Add(Me.RichTextBox2)
        Me.GroupBox3.Controls.Add(Me.hideLyric1Button)
        Me.GroupBox3.Controls.Add(Me.showLyric1Button)
        Me.GroupBox3.Controls.Add(Me.RichTextBox1)
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 20)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(427, 50)
        Me.RichTextBox1.Visible = False
        '
        'showLyric1Button
        '
        Me.showLyric1Button.Location = New System.Drawing.Point(441, 20)
        Me.showLyric1Button.Name = "showLyric1Button"
        Me.showLyric1Button.Size = New System.Drawing.Size(62, 50)
        Me.showLyric1Button.Text = "显示字幕一"
        '
        'hideLyric1Button
        '
        Me.hideLyric1Button.Location = New System.Drawing.Point(441, 20)
        Me.hideLyric1Button.Name = "hideLyric1Button"
        Me.hideLyric1Button.Size = New System.Drawing.Size(62, 50)
        Me.hideLyric1Button.Text = "隐藏字幕一"
        Me.hideLyric1Button.Visible = False
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(9, 75)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(427, 50)
        Me.RichTextBox2.Visible = False
        '
        'showLyric2Button
        '
        Me.showLyric2Button.Location = New System.Drawing.Point(441, 75)
        Me.showLyric2Button.Name = "showLyric2Button"
        Me.showLyric2Button.Size = New System.Drawing.Size(62, 50)
        Me.showLyric2Button.Text = "显示字幕二"
        '
        'hideLyric2Button
        '
        Me.hideLyric2Button.Location = New System.Drawing.Point(441, 75)
        Me.hideLyric2Button.Name = "hideLyric2Button"
        Me.hideLyric2Button.Size = New System.Drawing.Size(62, 50)
        Me.hideLyric2Button.Text = "隐藏字幕二"
        Me.hideLyric2Button.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(9, 135)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(53, 25)
        Me.Button3.Text = "首句"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(67, 135)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(53, 25)
        Me.Button5.Text = "上一句"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(125, 137)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(40, 21)
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(169, 135)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(53, 25)
        Me.Button6.Text = "下一句"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(227, 135)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(53, 25)
        Me.Button7.Text = "末句"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(285, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 18)
        Me.Label3.Text = "共0句"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(343, 135)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(67, 25)
        Me.Button4.Text = "播放此句"
        Me.Button4.ContextMenuStrip = Me.ContextMenuStrip2
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(414, 135)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(53, 25)
        Me.Button9.Text = "暂停"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(9, 175)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox2.Text = "标记此句"
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(9, 505)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(507, 185)
        Me.GroupBox4.Text = "生词表"
        Me.GroupBox4.Controls.Add(Me.AxWindowsMediaPlayer2)
        Me.GroupBox4.Controls.Add(Me.Button30)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Button19)
        Me.GroupBox4.Controls.Add(Me.Button20)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.Button8)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.ListBox1)
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(9, 20)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(178, 150)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(196, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(98, 25)
        Me.Button2.Text = "添加选中的词"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(196, 50)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(98, 25)
        Me.Button8.Text = "删除生词"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(196, 80)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 25)
        Me.Button1.Text = "相关句子"
        Me.Button1.ContextMenuStrip = Me.ContextMenuStrip1
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(196, 110)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(98, 25)
        Me.Button20.Text = "保存并转换"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(196, 140)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(98, 25)
        Me.Button19.Text = "保存学习记录"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(303, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(196, 18)
        Me.Label12.Text = "单词音标与词义"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(303, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(196, 20)
        Me.Label20.Text = ""
        Me.Label20.Visible = False
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(303, 70)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(196, 60)
        Me.Label21.Text = ""
        Me.Label21.Visible = False
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(303, 140)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(53, 25)
        Me.Button30.Text = "发音"
        Me.Button30.Visible = False
        '
        'AxWindowsMediaPlayer2
        '
        Me.AxWindowsMediaPlayer2.Location = New System.Drawing.Point(365, 140)
        Me.AxWindowsMediaPlayer2.Name = "AxWindowsMediaPlayer2"
        Me.AxWindowsMediaPlayer2.Size = New System.Drawing.Size(27, 25)
        Me.AxWindowsMediaPlayer2.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(525, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(516, 230)
        Me.GroupBox5.Text = "选句练习"
        Me.GroupBox5.Controls.Add(Me.CheckBox4)
        Me.GroupBox5.Controls.Add(Me.CheckBox3)
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.Button21)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Button18)
        Me.GroupBox5.Controls.Add(Me.Button17)
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Controls.Add(Me.Button16)
        Me.GroupBox5.Controls.Add(Me.Button14)
        Me.GroupBox5.Controls.Add(Me.Button12)
        Me.GroupBox5.Controls.Add(Me.Button11)
        Me.GroupBox5.Controls.Add(Me.Button10)
        Me.GroupBox5.Controls.Add(Me.Button13)
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(9, 20)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(498, 32)
        Me.Button13.Text = ""
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(9, 55)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(498, 32)
        Me.Button10.Text = ""
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(9, 90)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(498, 32)
        Me.Button11.Text = ""
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(9, 125)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(498, 32)
        Me.Button12.Text = ""
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(9, 165)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(53, 25)
        Me.Button14.Text = "播放"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(67, 165)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(53, 25)
        Me.Button16.Text = "上一句"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(125, 167)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(40, 21)
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(169, 165)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(53, 25)
        Me.Button17.Text = "重播"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(227, 165)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(53, 25)
        Me.Button18.Text = "下一句"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(285, 170)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 18)
        Me.Label19.Text = "共0句"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(343, 165)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(53, 25)
        Me.Button21.Text = "暂停"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(9, 195)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(142, 25)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(0, 2)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(67, 20)
        Me.RadioButton1.Text = "字幕一"
        Me.RadioButton1.Checked = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(71, 2)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(67, 20)
        Me.RadioButton2.Text = "字幕二"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(156, 197)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox1.Text = "答对取消标记"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(267, 197)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox3.Text = "答错标记"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(360, 197)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox4.Text = "连续练习"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(525, 245)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(516, 215)
        Me.GroupBox6.Text = "听写练习"
        Me.GroupBox6.Controls.Add(Me.CheckBox7)
        Me.GroupBox6.Controls.Add(Me.CheckBox6)
        Me.GroupBox6.Controls.Add(Me.CheckBox5)
        Me.GroupBox6.Controls.Add(Me.RadioButton11)
        Me.GroupBox6.Controls.Add(Me.RadioButton10)
        Me.GroupBox6.Controls.Add(Me.RadioButton9)
        Me.GroupBox6.Controls.Add(Me.RadioButton8)
        Me.GroupBox6.Controls.Add(Me.RadioButton7)
        Me.GroupBox6.Controls.Add(Me.RadioButton6)
        Me.GroupBox6.Controls.Add(Me.RadioButton5)
        Me.GroupBox6.Controls.Add(Me.RadioButton3)
        Me.GroupBox6.Controls.Add(Me.RadioButton4)
        Me.GroupBox6.Controls.Add(Me.Button22)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Button27)
        Me.GroupBox6.Controls.Add(Me.Button26)
        Me.GroupBox6.Controls.Add(Me.TextBox3)
        Me.GroupBox6.Controls.Add(Me.Button28)
        Me.GroupBox6.Controls.Add(Me.Button23)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Controls.Add(Me.RichTextBox4)
        Me.GroupBox6.Controls.Add(Me.Button25)
        Me.GroupBox6.Controls.Add(Me.Button24)
        Me.GroupBox6.Controls.Add(Me.RichTextBox3)
        '
        'RichTextBox3
        '
        Me.RichTextBox3.Location = New System.Drawing.Point(9, 20)
        Me.RichTextBox3.Name = "RichTextBox3"
        Me.RichTextBox3.Size = New System.Drawing.Size(427, 45)
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(441, 20)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(62, 45)
        Me.Button24.Text = "隐藏"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(441, 20)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(62, 45)
        Me.Button25.Text = "显示"
        Me.Button25.Visible = False
        '
        'RichTextBox4
        '
        Me.RichTextBox4.Location = New System.Drawing.Point(9, 70)
        Me.RichTextBox4.Name = "RichTextBox4"
        Me.RichTextBox4.Size = New System.Drawing.Size(427, 45)
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(441, 70)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 45)
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(485, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 18)
        Me.Label9.Text = "0"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(9, 122)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(53, 25)
        Me.Button23.Text = "开始"
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(67, 122)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(53, 25)
        Me.Button28.Text = "上一句"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(125, 124)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(40, 21)
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(169, 122)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(53, 25)
        Me.Button26.Text = "下一句"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(227, 122)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(53, 25)
        Me.Button27.Text = "重播"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(285, 127)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 18)
        Me.Label7.Text = "共0句"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(343, 122)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(53, 25)
        Me.Button22.Text = "暂停"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(9, 155)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton4.Text = "遮1词"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(64, 155)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton3.Text = "遮2词"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(119, 155)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton5.Text = "遮3词"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(174, 155)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton6.Text = "遮4词"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(230, 155)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton7.Text = "遮5词"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(285, 155)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton8.Text = "遮6词"
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(340, 155)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton9.Text = "遮7词"
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(395, 155)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton10.Text = "遮8词"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(450, 155)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(53, 20)
        Me.RadioButton11.Text = "遮9词"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(9, 185)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(98, 20)
        Me.CheckBox5.Text = "自动下一句"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(111, 185)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(107, 20)
        Me.CheckBox6.Text = "答对取消标记"
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(222, 185)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox7.Text = "答错标记"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(525, 465)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(516, 225)
        Me.GroupBox7.Text = "配音练习"
        Me.GroupBox7.Controls.Add(Me.AxMMControl1)
        Me.GroupBox7.Controls.Add(Me.GroupBox2)
        Me.GroupBox7.Controls.Add(Me.GroupBox1)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Button33)
        Me.GroupBox7.Controls.Add(Me.Button35)
        Me.GroupBox7.Controls.Add(Me.TextBox4)
        Me.GroupBox7.Controls.Add(Me.Button36)
        Me.GroupBox7.Controls.Add(Me.Button34)
        Me.GroupBox7.Controls.Add(Me.Button38)
        Me.GroupBox7.Controls.Add(Me.Button37)
        Me.GroupBox7.Controls.Add(Me.RichTextBox5)
        '
        'RichTextBox5
        '
        Me.RichTextBox5.Location = New System.Drawing.Point(9, 20)
        Me.RichTextBox5.Name = "RichTextBox5"
        Me.RichTextBox5.Size = New System.Drawing.Size(427, 40)
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(441, 20)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(62, 40)
        Me.Button37.Text = "隐藏"
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(441, 20)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(62, 40)
        Me.Button38.Text = "显示"
        Me.Button38.Visible = False
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(9, 65)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(53, 25)
        Me.Button34.Text = "首句"
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(67, 65)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(53, 25)
        Me.Button36.Text = "上一句"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(125, 67)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(40, 21)
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(169, 65)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(53, 25)
        Me.Button35.Text = "下一句"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(227, 65)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(53, 25)
        Me.Button33.Text = "末句"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(285, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 18)
        Me.Label14.Text = "共0句"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(9, 95)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(245, 120)
        Me.GroupBox1.Text = "配音"
        Me.GroupBox1.Controls.Add(Me.CheckBox10)
        Me.GroupBox1.Controls.Add(Me.CheckBox8)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Button39)
        Me.GroupBox1.Controls.Add(Me.Button29)
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(9, 20)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(62, 25)
        Me.Button29.Text = "录音"
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(80, 20)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(62, 25)
        Me.Button39.Text = "停止"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(151, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(22, 20)
        Me.Label15.Text = "●"
        Me.Label15.Visible = False
        Me.Label15.ForeColor = System.Drawing.Color.Red
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(222, 18)
        Me.Label16.Text = "红灯亮时开始录音"
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(9, 85)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox8.Text = "连续录音"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(107, 85)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox10.Text = "先听后录"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(263, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(245, 120)
        Me.GroupBox2.Text = "回放"
        Me.GroupBox2.Controls.Add(Me.CheckBox9)
        Me.GroupBox2.Controls.Add(Me.RadioButton16)
        Me.GroupBox2.Controls.Add(Me.RadioButton15)
        Me.GroupBox2.Controls.Add(Me.Button32)
        Me.GroupBox2.Controls.Add(Me.Button31)
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(9, 20)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(62, 25)
        Me.Button31.Text = "回放"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(80, 20)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(62, 25)
        Me.Button32.Text = "停止"
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(9, 55)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(62, 20)
        Me.RadioButton15.Text = "原声"
        Me.RadioButton15.Checked = True
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(80, 55)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(62, 20)
        Me.RadioButton16.Text = "配音"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(9, 85)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(89, 20)
        Me.CheckBox9.Text = "连续回放"
        '
        'AxMMControl1
        '
        Me.AxMMControl1.Location = New System.Drawing.Point(481, 65)
        Me.AxMMControl1.Name = "AxMMControl1"
        Me.AxMMControl1.Size = New System.Drawing.Size(27, 25)
        Me.AxMMControl1.Visible = False
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(970, 695)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(71, 30)
        Me.Button15.Text = "返回"
        '
        'Timers
        '
        Me.Timer1.Interval = 200
        Me.Timer3.Interval = 1000
        Me.Timer4.Interval = 1000
        Me.ToolTip1.SetToolTip(Me.Button1, "选中生词后把鼠标停在这里，右键选择包含它的句子")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开ToolStripMenuItem, Me.保存ToolStripMenuItem, Me.生词ToolStripMenuItem, Me.其他ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        Me.打开ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.媒体文件MToolStripMenuItem, Me.字幕文件ToolStripMenuItem, Me.字幕文件二SToolStripMenuItem, Me.学习记录RToolStripMenuItem, Me.退出ToolStripMenuItem})
        Me.打开ToolStripMenuItem.Name = "打开ToolStripMenuItem"
        Me.打开ToolStripMenuItem.Text = "打开(&O)"
        Me.媒体文件MToolStripMenuItem.Name = "媒体文件MToolStripMenuItem"
        Me.媒体文件MToolStripMenuItem.Text = "媒体文件(&M)"
        Me.字幕文件ToolStripMenuItem.Name = "字幕文件ToolStripMenuItem"
        Me.字幕文件ToolStripMenuItem.Text = "字幕文件(&T)"
        Me.字幕文件二SToolStripMenuItem.Name = "字幕文件二SToolStripMenuItem"
        Me.字幕文件二SToolStripMenuItem.Text = "字幕文件二(&S)"
        Me.学习记录RToolStripMenuItem.Name = "学习记录RToolStripMenuItem"
        Me.学习记录RToolStripMenuItem.Text = "学习记录(&R)"
        Me.退出ToolStripMenuItem.Name = "退出ToolStripMenuItem"
        Me.退出ToolStripMenuItem.Text = "退出(&X)"
        Me.保存ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全部保存SToolStripMenuItem, Me.保存生词NToolStripMenuItem})
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Text = "保存(&S)"
        Me.全部保存SToolStripMenuItem.Name = "全部保存SToolStripMenuItem"
        Me.全部保存SToolStripMenuItem.Text = "全部保存(&S)"
        Me.保存生词NToolStripMenuItem.Name = "保存生词NToolStripMenuItem"
        Me.保存生词NToolStripMenuItem.Text = "保存生词(&N)"
        Me.生词ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.添加全部单词ToolStripMenuItem, Me.删除全部生词ToolStripMenuItem, Me.导入生词表ToolStripMenuItem, Me.生词文件转词库ToolStripMenuItem})
        Me.生词ToolStripMenuItem.Name = "生词ToolStripMenuItem"
        Me.生词ToolStripMenuItem.Text = "生词(&W)"
        Me.添加全部单词ToolStripMenuItem.Name = "添加全部单词ToolStripMenuItem"
        Me.添加全部单词ToolStripMenuItem.Text = "添加全部单词"
        Me.删除全部生词ToolStripMenuItem.Name = "删除全部生词ToolStripMenuItem"
        Me.删除全部生词ToolStripMenuItem.Text = "删除全部生词"
        Me.导入生词表ToolStripMenuItem.Name = "导入生词表ToolStripMenuItem"
        Me.导入生词表ToolStripMenuItem.Text = "导入生词表"
        Me.生词文件转词库ToolStripMenuItem.Name = "生词文件转词库ToolStripMenuItem"
        Me.生词文件转词库ToolStripMenuItem.Text = "生词文件转词库"
        Me.其他ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.打开学习记录ToolStripMenuItem, Me.下载电影和字幕ToolStripMenuItem, Me.离开程序ToolStripMenuItem})
        Me.其他ToolStripMenuItem.Name = "其他ToolStripMenuItem"
        Me.其他ToolStripMenuItem.Text = "其他(&T)"
        Me.打开学习记录ToolStripMenuItem.Name = "打开学习记录ToolStripMenuItem"
        Me.打开学习记录ToolStripMenuItem.Text = "打开学习记录"
        Me.下载电影和字幕ToolStripMenuItem.Name = "下载电影和字幕ToolStripMenuItem"
        Me.下载电影和字幕ToolStripMenuItem.Text = "下载电影和字幕"
        Me.离开程序ToolStripMenuItem.Name = "离开程序ToolStripMenuItem"
        Me.离开程序ToolStripMenuItem.Text = "离开程序"
        '
        'Form1_mci1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1050, 735)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1_mci1"
        Me.Text = "启明英语宝贝6.0试用版 - 电影院"
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxMMControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents showLyric2Button As System.Windows.Forms.Button
    Friend WithEvents hideLyric2Button As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 打开ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 媒体文件MToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 字幕文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 字幕文件二SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 学习记录RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 退出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全部保存SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存生词NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生词ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 添加全部单词ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 删除全部生词ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导入生词表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 生词文件转词库ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 其他ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 打开学习记录ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 下载电影和字幕ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 离开程序ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
