Partial Class Form5
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuItem76 As System.Windows.Forms.MenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents MenuItem74 As System.Windows.Forms.MenuItem
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem72 As System.Windows.Forms.MenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MenuItem67 As System.Windows.Forms.MenuItem
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents MenuItem66 As System.Windows.Forms.MenuItem
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MenuItem62 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem61 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem54 As System.Windows.Forms.MenuItem
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem53 As System.Windows.Forms.MenuItem
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem56 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem71 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem77 As System.Windows.Forms.MenuItem

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form5))
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.ComboBox17 = New System.Windows.Forms.ComboBox
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.MenuItem42 = New System.Windows.Forms.MenuItem
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.MenuItem44 = New System.Windows.Forms.MenuItem
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem47 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem49 = New System.Windows.Forms.MenuItem
        Me.MenuItem50 = New System.Windows.Forms.MenuItem
        Me.MenuItem51 = New System.Windows.Forms.MenuItem
        Me.MenuItem52 = New System.Windows.Forms.MenuItem
        Me.MenuItem53 = New System.Windows.Forms.MenuItem
        Me.MenuItem54 = New System.Windows.Forms.MenuItem
        Me.MenuItem55 = New System.Windows.Forms.MenuItem
        Me.MenuItem56 = New System.Windows.Forms.MenuItem
        Me.MenuItem59 = New System.Windows.Forms.MenuItem
        Me.MenuItem60 = New System.Windows.Forms.MenuItem
        Me.MenuItem61 = New System.Windows.Forms.MenuItem
        Me.MenuItem62 = New System.Windows.Forms.MenuItem
        Me.MenuItem64 = New System.Windows.Forms.MenuItem
        Me.MenuItem65 = New System.Windows.Forms.MenuItem
        Me.MenuItem66 = New System.Windows.Forms.MenuItem
        Me.MenuItem67 = New System.Windows.Forms.MenuItem
        Me.MenuItem68 = New System.Windows.Forms.MenuItem
        Me.MenuItem69 = New System.Windows.Forms.MenuItem
        Me.MenuItem71 = New System.Windows.Forms.MenuItem
        Me.MenuItem72 = New System.Windows.Forms.MenuItem
        Me.MenuItem74 = New System.Windows.Forms.MenuItem
        Me.MenuItem75 = New System.Windows.Forms.MenuItem
        Me.MenuItem76 = New System.Windows.Forms.MenuItem
        Me.MenuItem77 = New System.Windows.Forms.MenuItem
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox2.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(328, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "配管入口"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(24, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 16)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "配管出口"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(112, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(296, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 245)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(200, 320)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(264, 300)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(104, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "1本目2本目3本目"
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(4, 310)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(50, 22)
        Me.Button31.TabIndex = 8
        Me.Button31.Text = "水平"
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(56, 310)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(50, 22)
        Me.Button32.TabIndex = 9
        Me.Button32.Text = "端部"
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(108, 310)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(50, 22)
        Me.Button33.TabIndex = 10
        Me.Button33.Text = "倍率"
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(160, 310)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(50, 22)
        Me.Button34.TabIndex = 11
        Me.Button34.Text = "垂直"
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(212, 310)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(50, 22)
        Me.Button35.TabIndex = 12
        Me.Button35.Text = "ｱﾝｸﾞﾙ"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(264, 310)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 22)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "長さ"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(316, 310)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 22)
        Me.Button5.TabIndex = 14
        Me.Button5.Text = "高さ"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.ContextMenu = Me.ContextMenu1
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(376, 336)
        Me.PictureBox1.TabIndex = 15
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox2.TabIndex = 16
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox3.TabIndex = 17
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox4.TabIndex = 18
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox5.TabIndex = 19
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox6.TabIndex = 20
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox7.TabIndex = 21
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox8.TabIndex = 22
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(376, 344)
        Me.PictureBox9.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(380, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 16)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "データNO"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(444, 2)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(40, 20)
        Me.TextBox1.TabIndex = 25
        Me.TextBox1.Text = "1"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(380, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 16)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "名称"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(420, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(124, 20)
        Me.ComboBox1.TabIndex = 27
        Me.ComboBox1.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(380, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "薄鋼電線管"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(380, 70)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(40, 22)
        Me.Button6.TabIndex = 29
        Me.Button6.Text = "19"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(421, 70)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(40, 22)
        Me.Button7.TabIndex = 30
        Me.Button7.Text = "25"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(462, 70)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(40, 22)
        Me.Button8.TabIndex = 31
        Me.Button8.Text = "31"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(503, 70)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(40, 22)
        Me.Button9.TabIndex = 32
        Me.Button9.Text = "39"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(380, 94)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(40, 22)
        Me.Button10.TabIndex = 33
        Me.Button10.Text = "51"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(421, 94)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(40, 22)
        Me.Button11.TabIndex = 34
        Me.Button11.Text = "63"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(462, 94)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(40, 22)
        Me.Button12.TabIndex = 35
        Me.Button12.Text = "75"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(380, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 16)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "厚鋼電線管"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(380, 138)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(40, 22)
        Me.Button13.TabIndex = 37
        Me.Button13.Text = "16"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(421, 138)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(40, 22)
        Me.Button14.TabIndex = 38
        Me.Button14.Text = "22"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(462, 138)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(40, 22)
        Me.Button15.TabIndex = 39
        Me.Button15.Text = "28"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(503, 138)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(40, 22)
        Me.Button16.TabIndex = 40
        Me.Button16.Text = "36"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(380, 162)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(40, 22)
        Me.Button17.TabIndex = 41
        Me.Button17.Text = "42"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(421, 162)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(40, 22)
        Me.Button18.TabIndex = 42
        Me.Button18.Text = "54"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(462, 162)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(40, 22)
        Me.Button19.TabIndex = 43
        Me.Button19.Text = "70"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(503, 162)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(40, 22)
        Me.Button20.TabIndex = 44
        Me.Button20.Text = "82"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(380, 186)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(40, 22)
        Me.Button21.TabIndex = 45
        Me.Button21.Text = "92"
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(421, 186)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(40, 22)
        Me.Button22.TabIndex = 46
        Me.Button22.Text = "104"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(380, 214)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(60, 20)
        Me.TextBox3.TabIndex = 47
        Me.TextBox3.Text = "1段目"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(444, 214)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 20)
        Me.TextBox4.TabIndex = 48
        Me.TextBox4.Text = ""
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(380, 240)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 26)
        Me.Button3.TabIndex = 49
        Me.Button3.Text = "次の段"
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(464, 240)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(80, 26)
        Me.Button23.TabIndex = 50
        Me.Button23.Text = "戻す"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(380, 272)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 32)
        Me.Button1.TabIndex = 51
        Me.Button1.Text = "計算"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(464, 272)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 32)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "次データ"
        '
        'TextBox2
        '
        Me.TextBox2.Multiline = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Location = New System.Drawing.Point(0, 348)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(544, 110)
        Me.TextBox2.TabIndex = 53
        Me.TextBox2.Text = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label13, Me.ComboBox2, Me.Label14, Me.ComboBox3, Me.Label15, Me.ComboBox4, Me.Label16, Me.ComboBox5, Me.Label17, Me.ComboBox6, Me.Label18, Me.ComboBox7, Me.Label19, Me.ComboBox8, Me.Label20, Me.ComboBox9, Me.Label21, Me.ComboBox10, Me.Label22, Me.ComboBox11, Me.Label23, Me.ComboBox12, Me.Label24, Me.ComboBox13, Me.Label25, Me.ComboBox14, Me.Label26, Me.ComboBox15, Me.Label27, Me.ComboBox16, Me.Label28, Me.ComboBox17, Me.Button24, Me.Button25, Me.Button26, Me.Button27, Me.Button28, Me.Label29})
        Me.GroupBox2.Location = New System.Drawing.Point(552, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 460)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.Text = "計算条件の設定"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 18)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "計算モード"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(160, 18)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox2.TabIndex = 2
        Me.ComboBox2.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 18)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "計算優先条件"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(160, 40)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox3.TabIndex = 4
        Me.ComboBox3.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 18)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "ノーマルの倍率"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(160, 62)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox4.TabIndex = 6
        Me.ComboBox4.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 18)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "アングル取付の有無"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(160, 84)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox5.TabIndex = 8
        Me.ComboBox5.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 18)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "アングル400-600未満"
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(160, 106)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox6.TabIndex = 10
        Me.ComboBox6.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 130)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 18)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "アングル600-800未満"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(160, 128)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox7.TabIndex = 12
        Me.ComboBox7.Text = ""
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 18)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "アングル800-1,000未満"
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(160, 150)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox8.TabIndex = 14
        Me.ComboBox8.Text = ""
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 174)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(150, 18)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "アングル1,000以上"
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(160, 172)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox9.TabIndex = 16
        Me.ComboBox9.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 196)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 18)
        Me.Label21.TabIndex = 17
        Me.Label21.Text = "水平の間隔"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(160, 194)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox10.TabIndex = 18
        Me.ComboBox10.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 218)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 18)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "端部寸法"
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(160, 216)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox11.TabIndex = 20
        Me.ComboBox11.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(8, 240)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 18)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "垂直の間隔"
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(160, 238)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox12.TabIndex = 22
        Me.ComboBox12.Text = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 262)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(150, 18)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "サイズピッチ"
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(160, 260)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox13.TabIndex = 24
        Me.ComboBox13.Text = ""
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(8, 284)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(150, 18)
        Me.Label25.TabIndex = 25
        Me.Label25.Text = "高さの倍数(1段)"
        '
        'ComboBox14
        '
        Me.ComboBox14.Location = New System.Drawing.Point(160, 282)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox14.TabIndex = 26
        Me.ComboBox14.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 306)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(150, 18)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "長さの倍数(強電)"
        '
        'ComboBox15
        '
        Me.ComboBox15.Location = New System.Drawing.Point(160, 304)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox15.TabIndex = 28
        Me.ComboBox15.Text = ""
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 328)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(150, 18)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "長さの倍数(弱電)"
        '
        'ComboBox16
        '
        Me.ComboBox16.Location = New System.Drawing.Point(160, 326)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox16.TabIndex = 30
        Me.ComboBox16.Text = ""
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(8, 350)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 18)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "エクセルへ出力"
        '
        'ComboBox17
        '
        Me.ComboBox17.Location = New System.Drawing.Point(160, 348)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(84, 20)
        Me.ComboBox17.TabIndex = 32
        Me.ComboBox17.Text = ""
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(252, 18)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(76, 26)
        Me.Button24.TabIndex = 33
        Me.Button24.Text = "標準"
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(252, 48)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(76, 26)
        Me.Button25.TabIndex = 34
        Me.Button25.Text = "節約"
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(252, 78)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(76, 26)
        Me.Button26.TabIndex = 35
        Me.Button26.Text = "ユーザー"
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(252, 120)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(76, 26)
        Me.Button27.TabIndex = 36
        Me.Button27.Text = "登録"
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(252, 150)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(76, 26)
        Me.Button28.TabIndex = 37
        Me.Button28.Text = "閉じる"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(8, 380)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(320, 72)
        Me.Label29.TabIndex = 38
        Me.Label29.Text = ""
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 460)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(896, 22)
        Me.StatusBar1.TabIndex = 55
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem5, Me.MenuItem23, Me.MenuItem27, Me.MenuItem30, Me.MenuItem50, Me.MenuItem76})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem55, Me.MenuItem18, Me.MenuItem72, Me.MenuItem77, Me.MenuItem74, Me.MenuItem2})
        Me.MenuItem1.Text = "ファイル(&F)"
        '
        'MenuItem55
        '
        Me.MenuItem55.Index = 0
        Me.MenuItem55.Text = "データベースを開く"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 1
        Me.MenuItem18.Text = "データベースに保存"
        '
        'MenuItem72
        '
        Me.MenuItem72.Index = 2
        Me.MenuItem72.Text = "-"
        '
        'MenuItem77
        '
        Me.MenuItem77.Index = 3
        Me.MenuItem77.Text = "エクセルへ出力"
        '
        'MenuItem74
        '
        Me.MenuItem74.Index = 4
        Me.MenuItem74.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "終了"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 1
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8, Me.MenuItem9, Me.MenuItem10, Me.MenuItem11, Me.MenuItem12, Me.MenuItem26, Me.MenuItem14, Me.MenuItem15})
        Me.MenuItem5.Text = "計算条件(&C)"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "標準計算"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "節約計算"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "ユーザー計算"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 4
        Me.MenuItem10.Text = "アングル自動設定"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 5
        Me.MenuItem11.Text = "アングル全て取付"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 6
        Me.MenuItem12.Text = "アングル全てなし"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 7
        Me.MenuItem26.Text = "-"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 8
        Me.MenuItem14.Text = "強電"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 9
        Me.MenuItem15.Text = "弱電"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 2
        Me.MenuItem23.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem42, Me.MenuItem43, Me.MenuItem44, Me.MenuItem45, Me.MenuItem46, Me.MenuItem47, Me.MenuItem48})
        Me.MenuItem23.Text = "配管ルート(&R)"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 0
        Me.MenuItem42.Text = "水平左曲り"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 1
        Me.MenuItem43.Text = "水平右曲り"
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 2
        Me.MenuItem44.Text = "直進"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 3
        Me.MenuItem45.Text = "立上げ"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 4
        Me.MenuItem46.Text = "立下げ"
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 5
        Me.MenuItem47.Text = "ねじり左曲り"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 6
        Me.MenuItem48.Text = "ねじり右曲り"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 3
        Me.MenuItem27.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem21, Me.MenuItem4, Me.MenuItem19, Me.MenuItem75})
        Me.MenuItem27.Text = "表示(&V)"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 0
        Me.MenuItem21.Text = "計算条件の設定"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "解説図"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 2
        Me.MenuItem19.Text = "下段表示"
        '
        'MenuItem75
        '
        Me.MenuItem75.Index = 3
        Me.MenuItem75.Text = "厚鋼配管の外径"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 4
        Me.MenuItem30.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem33, Me.MenuItem39, Me.MenuItem40})
        Me.MenuItem30.Text = "マーキング(&M)"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 0
        Me.MenuItem33.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem29, Me.MenuItem31, Me.MenuItem32})
        Me.MenuItem33.Text = "点の大きさ"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 0
        Me.MenuItem29.Text = "小"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 1
        Me.MenuItem31.Text = "中"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 2
        Me.MenuItem32.Text = "大"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 1
        Me.MenuItem39.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem38, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem37})
        Me.MenuItem39.Text = "色"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 0
        Me.MenuItem38.Text = "黒"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 1
        Me.MenuItem34.Text = "赤"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 2
        Me.MenuItem35.Text = "青"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 3
        Me.MenuItem36.Text = "緑"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 4
        Me.MenuItem37.Text = "黄"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 2
        Me.MenuItem40.Text = "クリア"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 5
        Me.MenuItem50.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem24, Me.MenuItem25})
        Me.MenuItem50.Text = "ツール(&T)"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 0
        Me.MenuItem24.Text = "元に戻す"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "電卓"
        '
        'MenuItem76
        '
        Me.MenuItem76.Index = 6
        Me.MenuItem76.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem71, Me.MenuItem52, Me.MenuItem53, Me.MenuItem54})
        Me.MenuItem76.Text = "ヘルプ(&H)"
        '
        'MenuItem71
        '
        Me.MenuItem71.Index = 0
        Me.MenuItem71.Text = "取扱い説明書"
        '
        'MenuItem52
        '
        Me.MenuItem52.Index = 1
        Me.MenuItem52.Text = "問い合わせ"
        '
        'MenuItem53
        '
        Me.MenuItem53.Index = 2
        Me.MenuItem53.Text = "バージョン情報"
        '
        'MenuItem54
        '
        Me.MenuItem54.Index = 3
        Me.MenuItem54.Text = "会社案内"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem59, Me.MenuItem60, Me.MenuItem62, Me.MenuItem64, Me.MenuItem65, Me.MenuItem67, Me.MenuItem68, Me.MenuItem61, Me.MenuItem56, Me.MenuItem28, Me.MenuItem69, Me.MenuItem66, Me.MenuItem41, Me.MenuItem49, Me.MenuItem51})
        '
        'MenuItem59
        '
        Me.MenuItem59.Index = 0
        Me.MenuItem59.Text = "水平左曲り"
        '
        'MenuItem60
        '
        Me.MenuItem60.Index = 1
        Me.MenuItem60.Text = "水平右曲り"
        '
        'MenuItem62
        '
        Me.MenuItem62.Index = 2
        Me.MenuItem62.Text = "直進"
        '
        'MenuItem64
        '
        Me.MenuItem64.Index = 3
        Me.MenuItem64.Text = "立上げ"
        '
        'MenuItem65
        '
        Me.MenuItem65.Index = 4
        Me.MenuItem65.Text = "立下げ"
        '
        'MenuItem67
        '
        Me.MenuItem67.Index = 5
        Me.MenuItem67.Text = "ねじり左曲り"
        '
        'MenuItem68
        '
        Me.MenuItem68.Index = 6
        Me.MenuItem68.Text = "ねじり右曲り"
        '
        'MenuItem61
        '
        Me.MenuItem61.Index = 7
        Me.MenuItem61.Text = "-"
        '
        'MenuItem56
        '
        Me.MenuItem56.Index = 8
        Me.MenuItem56.Text = "解説図"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 9
        Me.MenuItem28.Text = "計算条件の設定"
        '
        'MenuItem69
        '
        Me.MenuItem69.Index = 10
        Me.MenuItem69.Text = "下段表示"
        '
        'MenuItem66
        '
        Me.MenuItem66.Index = 11
        Me.MenuItem66.Text = "-"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 12
        Me.MenuItem41.Text = "点 小"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 13
        Me.MenuItem49.Text = "黄"
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 14
        Me.MenuItem51.Text = "マーキングのクリア"
        '
        'Form5
        '
        Me.ClientSize = New System.Drawing.Size(896, 482)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.StatusBar1, Me.Label2, Me.Label10, Me.Label5, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Button31, Me.Button32, Me.Button33, Me.Button34, Me.Button35, Me.Button4, Me.Button5, Me.PictureBox1, Me.PictureBox2, Me.PictureBox3, Me.PictureBox4, Me.PictureBox5, Me.PictureBox6, Me.PictureBox7, Me.PictureBox8, Me.PictureBox9, Me.Label11, Me.TextBox1, Me.Label12, Me.ComboBox1, Me.Label3, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11, Me.Button12, Me.Label4, Me.Button13, Me.Button14, Me.Button15, Me.Button16, Me.Button17, Me.Button18, Me.Button19, Me.Button20, Me.Button21, Me.Button22, Me.TextBox3, Me.TextBox4, Me.Button3, Me.Button23, Me.Button1, Me.Button2, Me.TextBox2, Me.GroupBox2})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "Form5"
        Me.Text = "プルボックス計算"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
