Partial Class VIKImain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIKImain))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.listwords = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Lchinese = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Listgrous = New System.Windows.Forms.ListBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.ListView3 = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ad1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Richtrain = New System.Windows.Forms.RichTextBox()
        Me.Texttitle = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.FlashAd = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.answers = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Bmovnext = New System.Windows.Forms.Button()
        Me.Bmovpre = New System.Windows.Forms.Button()
        Me.Listmove = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.MediaPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Comselect = New System.Windows.Forms.ComboBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Combcity = New System.Windows.Forms.ComboBox()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.ad2 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.ad3 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.userpinying = New System.Windows.Forms.RichTextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.usertext = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.ad5 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Web = New System.Windows.Forms.WebBrowser()
        Me.respons = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.ad4 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.AudioOutputCB = New System.Windows.Forms.ComboBox()
        Me.VolumeSldr = New System.Windows.Forms.TrackBar()
        Me.test = New System.Windows.Forms.Button()
        Me.Testtxt = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RateSldr = New System.Windows.Forms.TrackBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VoiceCB = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.modifywords = New System.Windows.Forms.TextBox()
        Me.Command13 = New System.Windows.Forms.Button()
        Me.addwords = New System.Windows.Forms.Button()
        Me.SREngines = New System.Windows.Forms.ListBox()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Web2 = New System.Windows.Forms.WebBrowser()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Textopin = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.pb = New System.Windows.Forms.ProgressBar()
        Me.WordLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Labuserexp = New System.Windows.Forms.Label()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.currentDateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.timeZoneMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.restartMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.frameworkMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.osMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.exitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button26 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.ad1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.FlashAd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.ad2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.ad3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        CType(Me.ad5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.ad4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox8.SuspendLayout()
        CType(Me.VolumeSldr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RateSldr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Location = New System.Drawing.Point(6, 91)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(873, 429)
        Me.TabControl1.TabIndex = 34
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.listwords)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Lchinese)
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(865, 400)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "单音节练习"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TextBox1)
        Me.GroupBox12.Location = New System.Drawing.Point(486, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(372, 288)
        Me.GroupBox12.TabIndex = 10
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "随机100字"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(15, 22)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(343, 260)
        Me.TextBox1.TabIndex = 1
        '
        'listwords
        '
        Me.listwords.FormattingEnabled = True
        Me.listwords.ItemHeight = 12
        Me.listwords.Location = New System.Drawing.Point(336, 330)
        Me.listwords.Name = "listwords"
        Me.listwords.Size = New System.Drawing.Size(124, 64)
        Me.listwords.TabIndex = 0
        Me.listwords.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.LinkLabel3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Location = New System.Drawing.Point(486, 300)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(372, 89)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "顺序练习"
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Location = New System.Drawing.Point(291, 52)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(73, 28)
        Me.Button10.TabIndex = 13
        Me.Button10.Text = "随机生成"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(175, 52)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(99, 28)
        Me.Button13.TabIndex = 0
        Me.Button13.Text = "启用单音节数据"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(257, 29)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(101, 12)
        Me.LinkLabel3.TabIndex = 12
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "说明访问官方网站"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(134, 27)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton2.TabIndex = 11
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "普通识别模式"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(18, 27)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton1.TabIndex = 10
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "动态识别模式"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(96, 52)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(73, 28)
        Me.Button5.TabIndex = 8
        Me.Button5.Text = "下一个"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(16, 52)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(74, 28)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "前一个"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Lchinese
        '
        Me.Lchinese.BackColor = System.Drawing.Color.Transparent
        Me.Lchinese.Font = New System.Drawing.Font("宋体", 42.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lchinese.Location = New System.Drawing.Point(19, 52)
        Me.Lchinese.Name = "Lchinese"
        Me.Lchinese.Size = New System.Drawing.Size(441, 214)
        Me.Lchinese.TabIndex = 7
        Me.Lchinese.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(197, 356)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(68, 28)
        Me.Button6.TabIndex = 9
        Me.Button6.Text = "发音"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Listgrous)
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(865, 400)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "多音节练习"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Listgrous
        '
        Me.Listgrous.FormattingEnabled = True
        Me.Listgrous.ItemHeight = 12
        Me.Listgrous.Location = New System.Drawing.Point(338, 320)
        Me.Listgrous.Name = "Listgrous"
        Me.Listgrous.Size = New System.Drawing.Size(124, 64)
        Me.Listgrous.TabIndex = 14
        Me.Listgrous.Visible = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TextBox2)
        Me.GroupBox15.Location = New System.Drawing.Point(486, 6)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(372, 280)
        Me.GroupBox15.TabIndex = 13
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "随机100词"
        '
        'TextBox2
        '
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(16, 14)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(343, 260)
        Me.TextBox2.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button16)
        Me.GroupBox2.Controls.Add(Me.LinkLabel4)
        Me.GroupBox2.Controls.Add(Me.Button14)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.Button8)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Location = New System.Drawing.Point(486, 285)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(372, 102)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'Button16
        '
        Me.Button16.Enabled = False
        Me.Button16.Location = New System.Drawing.Point(293, 62)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(68, 28)
        Me.Button16.TabIndex = 16
        Me.Button16.Text = "随机生成"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(258, 29)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(101, 12)
        Me.LinkLabel4.TabIndex = 15
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "说明访问官方网站"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(188, 62)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(99, 28)
        Me.Button14.TabIndex = 14
        Me.Button14.Text = "启用双音节数据"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(134, 27)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton3.TabIndex = 13
        Me.RadioButton3.Text = "普通识别模式"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(18, 27)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton4.TabIndex = 12
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "动态识别模式"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(105, 62)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(77, 28)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "下一组"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(18, 62)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(81, 28)
        Me.Button9.TabIndex = 7
        Me.Button9.Text = "前一组"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(448, 260)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "汉字"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(200, 356)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(68, 28)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "发音"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(865, 400)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "朗读短文"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.ListView3)
        Me.GroupBox11.Location = New System.Drawing.Point(625, 12)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(220, 378)
        Me.GroupBox11.TabIndex = 69
        Me.GroupBox11.TabStop = False
        '
        'ListView3
        '
        Me.ListView3.FormattingEnabled = True
        Me.ListView3.ItemHeight = 12
        Me.ListView3.Location = New System.Drawing.Point(15, 23)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Size = New System.Drawing.Size(188, 340)
        Me.ListView3.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ad1)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.Richtrain)
        Me.GroupBox3.Controls.Add(Me.Texttitle)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(613, 378)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        '
        'ad1
        '
        Me.ad1.Enabled = True
        Me.ad1.Location = New System.Drawing.Point(3, 17)
        Me.ad1.Name = "ad1"
        Me.ad1.OcxState = CType(resources.GetObject("ad1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ad1.Size = New System.Drawing.Size(607, 313)
        Me.ad1.TabIndex = 71
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(282, 341)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(78, 23)
        Me.Button15.TabIndex = 1
        Me.Button15.Text = "添加文章"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(198, 341)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(78, 23)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "开始练习"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Richtrain
        '
        Me.Richtrain.Location = New System.Drawing.Point(10, 70)
        Me.Richtrain.Name = "Richtrain"
        Me.Richtrain.Size = New System.Drawing.Size(587, 260)
        Me.Richtrain.TabIndex = 7
        Me.Richtrain.Text = ""
        Me.Richtrain.Visible = False
        '
        'Texttitle
        '
        Me.Texttitle.Location = New System.Drawing.Point(63, 20)
        Me.Texttitle.Multiline = True
        Me.Texttitle.Name = "Texttitle"
        Me.Texttitle.Size = New System.Drawing.Size(534, 27)
        Me.Texttitle.TabIndex = 9
        Me.Texttitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Texttitle.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "文章内容"
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "文章标题"
        Me.Label11.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.FlashAd)
        Me.TabPage5.Controls.Add(Me.answers)
        Me.TabPage5.Controls.Add(Me.GroupBox16)
        Me.TabPage5.Controls.Add(Me.MediaPlayer)
        Me.TabPage5.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(865, 400)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "对话练习"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'FlashAd
        '
        Me.FlashAd.Enabled = True
        Me.FlashAd.Location = New System.Drawing.Point(3, 15)
        Me.FlashAd.Name = "FlashAd"
        Me.FlashAd.OcxState = CType(resources.GetObject("ad6.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FlashAd.Size = New System.Drawing.Size(670, 320)
        Me.FlashAd.TabIndex = 74
        '
        'answers
        '
        Me.answers.BackColor = System.Drawing.SystemColors.Control
        Me.answers.Location = New System.Drawing.Point(4, 328)
        Me.answers.Name = "answers"
        Me.answers.Size = New System.Drawing.Size(670, 69)
        Me.answers.TabIndex = 3
        Me.answers.Text = "lorvorio"
        Me.answers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Button24)
        Me.GroupBox16.Controls.Add(Me.Button18)
        Me.GroupBox16.Controls.Add(Me.Bmovnext)
        Me.GroupBox16.Controls.Add(Me.Bmovpre)
        Me.GroupBox16.Controls.Add(Me.Listmove)
        Me.GroupBox16.Controls.Add(Me.ListBox3)
        Me.GroupBox16.Location = New System.Drawing.Point(680, 6)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(179, 388)
        Me.GroupBox16.TabIndex = 2
        Me.GroupBox16.TabStop = False
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(100, 322)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(65, 29)
        Me.Button24.TabIndex = 4
        Me.Button24.Text = "停止"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(10, 322)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(69, 29)
        Me.Button18.TabIndex = 3
        Me.Button18.Text = "暂停"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Bmovnext
        '
        Me.Bmovnext.Location = New System.Drawing.Point(100, 357)
        Me.Bmovnext.Name = "Bmovnext"
        Me.Bmovnext.Size = New System.Drawing.Size(65, 25)
        Me.Bmovnext.TabIndex = 2
        Me.Bmovnext.Text = "下一句"
        Me.Bmovnext.UseVisualStyleBackColor = True
        '
        'Bmovpre
        '
        Me.Bmovpre.Location = New System.Drawing.Point(10, 357)
        Me.Bmovpre.Name = "Bmovpre"
        Me.Bmovpre.Size = New System.Drawing.Size(69, 25)
        Me.Bmovpre.TabIndex = 1
        Me.Bmovpre.Text = "上一句"
        Me.Bmovpre.UseVisualStyleBackColor = True
        '
        'Listmove
        '
        Me.Listmove.FormattingEnabled = True
        Me.Listmove.ItemHeight = 12
        Me.Listmove.Location = New System.Drawing.Point(10, 12)
        Me.Listmove.Name = "Listmove"
        Me.Listmove.Size = New System.Drawing.Size(163, 304)
        Me.Listmove.TabIndex = 0
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 12
        Me.ListBox3.Location = New System.Drawing.Point(10, 166)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(163, 124)
        Me.ListBox3.TabIndex = 5
        Me.ListBox3.Visible = False
        '
        'MediaPlayer
        '
        Me.MediaPlayer.Enabled = True
        Me.MediaPlayer.Location = New System.Drawing.Point(4, 15)
        Me.MediaPlayer.Name = "MediaPlayer"
        Me.MediaPlayer.OcxState = CType(resources.GetObject("wmp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MediaPlayer.Size = New System.Drawing.Size(669, 379)
        Me.MediaPlayer.TabIndex = 4
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(28, 18)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(269, 168)
        Me.AxWindowsMediaPlayer1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.ad2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(865, 400)
        Me.TabPage1.TabIndex = 9
        Me.TabPage1.Text = "转义语言"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label16)
        Me.GroupBox18.Controls.Add(Me.ListBox2)
        Me.GroupBox18.Controls.Add(Me.Label15)
        Me.GroupBox18.Controls.Add(Me.Comselect)
        Me.GroupBox18.Controls.Add(Me.Button21)
        Me.GroupBox18.Location = New System.Drawing.Point(15, 158)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(830, 229)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "强化练习区域"
        Me.GroupBox18.Visible = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("宋体", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(230, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(584, 194)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "显示方言,请读出普通话"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(8, 51)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(183, 160)
        Me.ListBox2.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 12)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "选择方言"
        '
        'Comselect
        '
        Me.Comselect.FormattingEnabled = True
        Me.Comselect.Location = New System.Drawing.Point(79, 25)
        Me.Comselect.Name = "Comselect"
        Me.Comselect.Size = New System.Drawing.Size(112, 20)
        Me.Comselect.TabIndex = 6
        Me.Comselect.Text = "贵州"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(324, 331)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(75, 23)
        Me.Button21.TabIndex = 5
        Me.Button21.Text = "查询转义"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Button25)
        Me.GroupBox17.Controls.Add(Me.Label14)
        Me.GroupBox17.Controls.Add(Me.Combcity)
        Me.GroupBox17.Controls.Add(Me.Button20)
        Me.GroupBox17.Controls.Add(Me.TextBox4)
        Me.GroupBox17.Controls.Add(Me.Label13)
        Me.GroupBox17.Controls.Add(Me.Label4)
        Me.GroupBox17.Controls.Add(Me.TextBox3)
        Me.GroupBox17.Location = New System.Drawing.Point(15, 13)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(830, 130)
        Me.GroupBox17.TabIndex = 0
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "语言转换"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(633, 13)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(71, 22)
        Me.Button25.TabIndex = 68
        Me.Button25.Text = "进入练习区"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "选择方言"
        '
        'Combcity
        '
        Me.Combcity.FormattingEnabled = True
        Me.Combcity.Location = New System.Drawing.Point(127, 15)
        Me.Combcity.Name = "Combcity"
        Me.Combcity.Size = New System.Drawing.Size(290, 20)
        Me.Combcity.TabIndex = 5
        Me.Combcity.Text = "贵州"
        '
        'Button20
        '
        Me.Button20.Enabled = False
        Me.Button20.Location = New System.Drawing.Point(447, 13)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(140, 23)
        Me.Button20.TabIndex = 4
        Me.Button20.Text = "开始转换(分享)"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Location = New System.Drawing.Point(127, 92)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(687, 21)
        Me.TextBox4.TabIndex = 3
        Me.TextBox4.Text = "这是真的"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(101, 12)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "普通话表达是这样"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "我的方言表达是这样"
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Location = New System.Drawing.Point(127, 55)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(687, 21)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.Text = "正一着呢"
        '
        'ad2
        '
        Me.ad2.Enabled = True
        Me.ad2.Location = New System.Drawing.Point(15, 158)
        Me.ad2.Name = "ad2"
        Me.ad2.OcxState = CType(resources.GetObject("ad2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ad2.Size = New System.Drawing.Size(148, 263)
        Me.ad2.TabIndex = 72
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Button22)
        Me.TabPage6.Controls.Add(Me.Button12)
        Me.TabPage6.Controls.Add(Me.GroupBox10)
        Me.TabPage6.Controls.Add(Me.GroupBox6)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        Me.TabPage6.Controls.Add(Me.Button3)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(865, 400)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "生成拼音"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(777, 332)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(68, 28)
        Me.Button22.TabIndex = 70
        Me.Button22.Text = "保存文件"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(733, 366)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 28)
        Me.Button12.TabIndex = 69
        Me.Button12.Text = "更新数据"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.ad3)
        Me.GroupBox10.Location = New System.Drawing.Point(685, 18)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(175, 295)
        Me.GroupBox10.TabIndex = 68
        Me.GroupBox10.TabStop = False
        '
        'ad3
        '
        Me.ad3.Enabled = True
        Me.ad3.Location = New System.Drawing.Point(7, 20)
        Me.ad3.Name = "ad3"
        Me.ad3.OcxState = CType(resources.GetObject("ad3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ad3.Size = New System.Drawing.Size(162, 269)
        Me.ad3.TabIndex = 72
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.userpinying)
        Me.GroupBox6.Location = New System.Drawing.Point(23, 18)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(656, 227)
        Me.GroupBox6.TabIndex = 10
        Me.GroupBox6.TabStop = False
        '
        'userpinying
        '
        Me.userpinying.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.userpinying.Location = New System.Drawing.Point(6, 20)
        Me.userpinying.Name = "userpinying"
        Me.userpinying.Size = New System.Drawing.Size(644, 201)
        Me.userpinying.TabIndex = 0
        Me.userpinying.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.usertext)
        Me.GroupBox5.Location = New System.Drawing.Point(23, 251)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(656, 143)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        '
        'usertext
        '
        Me.usertext.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.usertext.Font = New System.Drawing.Font("宋体", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.usertext.Location = New System.Drawing.Point(16, 20)
        Me.usertext.Multiline = True
        Me.usertext.Name = "usertext"
        Me.usertext.Size = New System.Drawing.Size(634, 108)
        Me.usertext.TabIndex = 8
        Me.usertext.Text = "请在此输入汉字"
        Me.usertext.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(692, 332)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(68, 28)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "生成拼音"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox13)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(865, 400)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "语音百科"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ad5)
        Me.GroupBox13.Controls.Add(Me.Button23)
        Me.GroupBox13.Controls.Add(Me.ListBox1)
        Me.GroupBox13.Controls.Add(Me.Web)
        Me.GroupBox13.Controls.Add(Me.respons)
        Me.GroupBox13.Location = New System.Drawing.Point(3, 14)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(858, 371)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        '
        'ad5
        '
        Me.ad5.Enabled = True
        Me.ad5.Location = New System.Drawing.Point(6, 17)
        Me.ad5.Name = "ad5"
        Me.ad5.OcxState = CType(resources.GetObject("ad5.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ad5.Size = New System.Drawing.Size(846, 276)
        Me.ad5.TabIndex = 73
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(384, 312)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(99, 39)
        Me.Button23.TabIndex = 4
        Me.Button23.Text = "听VIKI的答案"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(6, 299)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(142, 40)
        Me.ListBox1.TabIndex = 3
        Me.ListBox1.Visible = False
        '
        'Web
        '
        Me.Web.Location = New System.Drawing.Point(6, 345)
        Me.Web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web.Name = "Web"
        Me.Web.Size = New System.Drawing.Size(32, 20)
        Me.Web.TabIndex = 0
        Me.Web.Visible = False
        '
        'respons
        '
        Me.respons.Location = New System.Drawing.Point(121, 17)
        Me.respons.Name = "respons"
        Me.respons.Size = New System.Drawing.Size(620, 66)
        Me.respons.TabIndex = 1
        Me.respons.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox9)
        Me.TabPage8.Controls.Add(Me.GroupBox8)
        Me.TabPage8.Controls.Add(Me.GroupBox7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(865, 400)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "系统设置"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.ad4)
        Me.GroupBox9.Location = New System.Drawing.Point(522, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(339, 367)
        Me.GroupBox9.TabIndex = 67
        Me.GroupBox9.TabStop = False
        '
        'ad4
        '
        Me.ad4.Enabled = True
        Me.ad4.Location = New System.Drawing.Point(6, 20)
        Me.ad4.Name = "ad4"
        Me.ad4.OcxState = CType(resources.GetObject("ad4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ad4.Size = New System.Drawing.Size(329, 341)
        Me.ad4.TabIndex = 72
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.AudioOutputCB)
        Me.GroupBox8.Controls.Add(Me.VolumeSldr)
        Me.GroupBox8.Controls.Add(Me.test)
        Me.GroupBox8.Controls.Add(Me.Testtxt)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.RateSldr)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Controls.Add(Me.VoiceCB)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 174)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(504, 212)
        Me.GroupBox8.TabIndex = 65
        Me.GroupBox8.TabStop = False
        '
        'AudioOutputCB
        '
        Me.AudioOutputCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AudioOutputCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AudioOutputCB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AudioOutputCB.ForeColor = System.Drawing.Color.Black
        Me.AudioOutputCB.Location = New System.Drawing.Point(313, 27)
        Me.AudioOutputCB.Name = "AudioOutputCB"
        Me.AudioOutputCB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AudioOutputCB.Size = New System.Drawing.Size(157, 20)
        Me.AudioOutputCB.TabIndex = 57
        '
        'VolumeSldr
        '
        Me.VolumeSldr.Location = New System.Drawing.Point(313, 69)
        Me.VolumeSldr.Maximum = 100
        Me.VolumeSldr.Name = "VolumeSldr"
        Me.VolumeSldr.Size = New System.Drawing.Size(157, 45)
        Me.VolumeSldr.TabIndex = 64
        Me.VolumeSldr.Value = 100
        '
        'test
        '
        Me.test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.test.FlatAppearance.BorderSize = 0
        Me.test.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.test.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.test.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.test.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.test.ForeColor = System.Drawing.Color.Black
        Me.test.Location = New System.Drawing.Point(0, 120)
        Me.test.Name = "test"
        Me.test.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.test.Size = New System.Drawing.Size(73, 25)
        Me.test.TabIndex = 55
        Me.test.Text = "郎读测试"
        Me.test.UseVisualStyleBackColor = False
        '
        'Testtxt
        '
        Me.Testtxt.AcceptsReturn = True
        Me.Testtxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Testtxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Testtxt.Location = New System.Drawing.Point(79, 120)
        Me.Testtxt.MaxLength = 0
        Me.Testtxt.Multiline = True
        Me.Testtxt.Name = "Testtxt"
        Me.Testtxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Testtxt.Size = New System.Drawing.Size(391, 40)
        Me.Testtxt.TabIndex = 56
        Me.Testtxt.Text = "lorvorio"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "人声选择"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "语速调整"
        '
        'RateSldr
        '
        Me.RateSldr.Location = New System.Drawing.Point(68, 69)
        Me.RateSldr.Minimum = -10
        Me.RateSldr.Name = "RateSldr"
        Me.RateSldr.Size = New System.Drawing.Size(154, 45)
        Me.RateSldr.TabIndex = 63
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(254, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "音量调整"
        '
        'VoiceCB
        '
        Me.VoiceCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VoiceCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VoiceCB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.VoiceCB.ForeColor = System.Drawing.Color.Black
        Me.VoiceCB.Location = New System.Drawing.Point(65, 27)
        Me.VoiceCB.Name = "VoiceCB"
        Me.VoiceCB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VoiceCB.Size = New System.Drawing.Size(157, 20)
        Me.VoiceCB.TabIndex = 58
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(254, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "音频输出"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.modifywords)
        Me.GroupBox7.Controls.Add(Me.Command13)
        Me.GroupBox7.Controls.Add(Me.addwords)
        Me.GroupBox7.Controls.Add(Me.SREngines)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(504, 150)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "语音识别设置"
        '
        'modifywords
        '
        Me.modifywords.Location = New System.Drawing.Point(150, 109)
        Me.modifywords.Multiline = True
        Me.modifywords.Name = "modifywords"
        Me.modifywords.Size = New System.Drawing.Size(193, 30)
        Me.modifywords.TabIndex = 54
        '
        'Command13
        '
        Me.Command13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command13.FlatAppearance.BorderSize = 0
        Me.Command13.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.Command13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Command13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Command13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command13.ForeColor = System.Drawing.Color.Black
        Me.Command13.Location = New System.Drawing.Point(195, 34)
        Me.Command13.Name = "Command13"
        Me.Command13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command13.Size = New System.Drawing.Size(95, 25)
        Me.Command13.TabIndex = 53
        Me.Command13.Text = "语音训练"
        Me.Command13.UseVisualStyleBackColor = False
        '
        'addwords
        '
        Me.addwords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.addwords.FlatAppearance.BorderSize = 0
        Me.addwords.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.addwords.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.addwords.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.addwords.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.addwords.ForeColor = System.Drawing.Color.Black
        Me.addwords.Location = New System.Drawing.Point(195, 78)
        Me.addwords.Name = "addwords"
        Me.addwords.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.addwords.Size = New System.Drawing.Size(95, 25)
        Me.addwords.TabIndex = 52
        Me.addwords.Text = "添加自定义词"
        Me.addwords.UseVisualStyleBackColor = False
        '
        'SREngines
        '
        Me.SREngines.Enabled = False
        Me.SREngines.FormattingEnabled = True
        Me.SREngines.ItemHeight = 12
        Me.SREngines.Location = New System.Drawing.Point(22, 20)
        Me.SREngines.Name = "SREngines"
        Me.SREngines.Size = New System.Drawing.Size(467, 52)
        Me.SREngines.TabIndex = 38
        Me.SREngines.Visible = False
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button26)
        Me.TabPage9.Controls.Add(Me.Web2)
        Me.TabPage9.Controls.Add(Me.Button17)
        Me.TabPage9.Controls.Add(Me.Button1)
        Me.TabPage9.Controls.Add(Me.Textopin)
        Me.TabPage9.Controls.Add(Me.Button2)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(865, 400)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "退出软件"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Web2
        '
        Me.Web2.Location = New System.Drawing.Point(4, 5)
        Me.Web2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web2.Name = "Web2"
        Me.Web2.Size = New System.Drawing.Size(857, 339)
        Me.Web2.TabIndex = 4
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(559, 350)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(103, 35)
        Me.Button17.TabIndex = 3
        Me.Button17.Text = "备份用户数据"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(778, 350)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 35)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "退出系统"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Textopin
        '
        Me.Textopin.Location = New System.Drawing.Point(13, 350)
        Me.Textopin.Multiline = True
        Me.Textopin.Name = "Textopin"
        Me.Textopin.Size = New System.Drawing.Size(448, 35)
        Me.Textopin.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(467, 350)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 35)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "提交意见"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(6, 626)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(1047, 20)
        Me.pb.Step = 1
        Me.pb.TabIndex = 36
        '
        'WordLabel
        '
        Me.WordLabel.BackColor = System.Drawing.Color.Transparent
        Me.WordLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WordLabel.ForeColor = System.Drawing.Color.Yellow
        Me.WordLabel.Location = New System.Drawing.Point(0, 584)
        Me.WordLabel.Name = "WordLabel"
        Me.WordLabel.Size = New System.Drawing.Size(883, 36)
        Me.WordLabel.TabIndex = 37
        Me.WordLabel.Text = "www.mandarin-practice.example"
        Me.WordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("宋体", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(55, 538)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(800, 36)
        Me.Label1.TabIndex = 40
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("宋体", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(59, 523)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(796, 15)
        Me.Label2.TabIndex = 41
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(1016, 23)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(17, 12)
        Me.LinkLabel1.TabIndex = 42
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Ⅹ"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Location = New System.Drawing.Point(993, 23)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(17, 12)
        Me.LinkLabel2.TabIndex = 43
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "__"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(12, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(155, 12)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "lorvorio普通话练习2012"
        '
        'Labuserexp
        '
        Me.Labuserexp.AutoSize = True
        Me.Labuserexp.BackColor = System.Drawing.Color.Transparent
        Me.Labuserexp.Location = New System.Drawing.Point(12, 61)
        Me.Labuserexp.Name = "Labuserexp"
        Me.Labuserexp.Size = New System.Drawing.Size(53, 12)
        Me.Labuserexp.TabIndex = 46
        Me.Labuserexp.Text = "经验数据"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel5.Location = New System.Drawing.Point(179, 23)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(71, 12)
        Me.LinkLabel5.TabIndex = 47
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "软件版本1.0"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = Nothing
        Me.NotifyIcon1.BalloonTipTitle = Nothing
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "lorvorio"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.currentDateMenuItem, Me.timeZoneMenuItem, Me.restartMenuItem, Me.frameworkMenuItem, Me.osMenuItem, Me.exitMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(211, 136)
        '
        'currentDateMenuItem
        '
        Me.currentDateMenuItem.Name = "currentDateMenuItem"
        Me.currentDateMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.currentDateMenuItem.Text = "Current &Date"
        '
        'timeZoneMenuItem
        '
        Me.timeZoneMenuItem.Name = "timeZoneMenuItem"
        Me.timeZoneMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.timeZoneMenuItem.Text = "Current &Time Zone"
        '
        'restartMenuItem
        '
        Me.restartMenuItem.Name = "restartMenuItem"
        Me.restartMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.restartMenuItem.Text = "Time Since Last &Restart"
        '
        'frameworkMenuItem
        '
        Me.frameworkMenuItem.Name = "frameworkMenuItem"
        Me.frameworkMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.frameworkMenuItem.Text = "&Framework Version"
        '
        'osMenuItem
        '
        Me.osMenuItem.Name = "osMenuItem"
        Me.osMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.osMenuItem.Text = "Current &OS Version"
        '
        'exitMenuItem
        '
        Me.exitMenuItem.Name = "exitMenuItem"
        Me.exitMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.exitMenuItem.Text = "E&xit"
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Transparent
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.ForeColor = System.Drawing.Color.Black
        Me.Button19.Location = New System.Drawing.Point(760, 10)
        Me.Button19.Name = "Button19"
        Me.Button19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button19.Size = New System.Drawing.Size(95, 25)
        Me.Button19.TabIndex = 66
        Me.Button19.Text = "换肤"
        Me.Button19.UseVisualStyleBackColor = False
        Me.Button19.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(705, 350)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(67, 35)
        Me.Button26.TabIndex = 5
        Me.Button26.Text = "最小化"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'VIKImain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(883, 620)
        Me.Controls.Add(Me.LinkLabel5)
        Me.Controls.Add(Me.Labuserexp)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.WordLabel)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VIKImain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.ad1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.FlashAd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        CType(Me.MediaPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.ad2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.ad3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.ad5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        CType(Me.ad4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.VolumeSldr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RateSldr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
