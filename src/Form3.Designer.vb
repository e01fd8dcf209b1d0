Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナのために必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBarPanel2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem

    'メモ: 以下のプロシージャは Windows フォーム デザイナのために必要です。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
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
        Me.MenuItem57 = New System.Windows.Forms.MenuItem
        Me.MenuItem58 = New System.Windows.Forms.MenuItem
        Me.MenuItem59 = New System.Windows.Forms.MenuItem
        Me.MenuItem60 = New System.Windows.Forms.MenuItem
        Me.MenuItem61 = New System.Windows.Forms.MenuItem
        Me.MenuItem62 = New System.Windows.Forms.MenuItem
        Me.MenuItem63 = New System.Windows.Forms.MenuItem
        Me.MenuItem64 = New System.Windows.Forms.MenuItem
        Me.MenuItem65 = New System.Windows.Forms.MenuItem
        Me.MenuItem66 = New System.Windows.Forms.MenuItem
        Me.MenuItem67 = New System.Windows.Forms.MenuItem
        Me.MenuItem68 = New System.Windows.Forms.MenuItem
        Me.MenuItem69 = New System.Windows.Forms.MenuItem
        Me.MenuItem70 = New System.Windows.Forms.MenuItem
        Me.MenuItem71 = New System.Windows.Forms.MenuItem
        Me.MenuItem72 = New System.Windows.Forms.MenuItem
        Me.MenuItem73 = New System.Windows.Forms.MenuItem
        Me.MenuItem74 = New System.Windows.Forms.MenuItem
        Me.MenuItem75 = New System.Windows.Forms.MenuItem
        Me.MenuItem76 = New System.Windows.Forms.MenuItem
        Me.MenuItem77 = New System.Windows.Forms.MenuItem
        Me.MenuItem78 = New System.Windows.Forms.MenuItem
        Me.MenuItem79 = New System.Windows.Forms.MenuItem
        Me.MenuItem80 = New System.Windows.Forms.MenuItem
        Me.MenuItem81 = New System.Windows.Forms.MenuItem
        Me.MenuItem82 = New System.Windows.Forms.MenuItem
        Me.MenuItem83 = New System.Windows.Forms.MenuItem
        Me.MenuItem84 = New System.Windows.Forms.MenuItem
        Me.MenuItem85 = New System.Windows.Forms.MenuItem
        Me.MenuItem86 = New System.Windows.Forms.MenuItem
        Me.MenuItem87 = New System.Windows.Forms.MenuItem
        Me.MenuItem88 = New System.Windows.Forms.MenuItem
        Me.MenuItem89 = New System.Windows.Forms.MenuItem
        Me.MenuItem90 = New System.Windows.Forms.MenuItem
        Me.MenuItem91 = New System.Windows.Forms.MenuItem
        Me.MenuItem92 = New System.Windows.Forms.MenuItem
        Me.MenuItem93 = New System.Windows.Forms.MenuItem
        Me.MenuItem94 = New System.Windows.Forms.MenuItem
        Me.MenuItem95 = New System.Windows.Forms.MenuItem
        Me.MenuItem96 = New System.Windows.Forms.MenuItem
        Me.MenuItem97 = New System.Windows.Forms.MenuItem
        Me.MenuItem98 = New System.Windows.Forms.MenuItem
        Me.MenuItem99 = New System.Windows.Forms.MenuItem
        Me.MenuItem100 = New System.Windows.Forms.MenuItem
        Me.MenuItem101 = New System.Windows.Forms.MenuItem
        Me.MenuItem102 = New System.Windows.Forms.MenuItem
        Me.MenuItem103 = New System.Windows.Forms.MenuItem
        Me.MenuItem104 = New System.Windows.Forms.MenuItem
        Me.MenuItem105 = New System.Windows.Forms.MenuItem
        Me.MenuItem106 = New System.Windows.Forms.MenuItem
        Me.MenuItem107 = New System.Windows.Forms.MenuItem
        Me.MenuItem108 = New System.Windows.Forms.MenuItem
        Me.MenuItem109 = New System.Windows.Forms.MenuItem
        Me.MenuItem110 = New System.Windows.Forms.MenuItem
        Me.MenuItem111 = New System.Windows.Forms.MenuItem
        Me.MenuItem112 = New System.Windows.Forms.MenuItem
        Me.MenuItem113 = New System.Windows.Forms.MenuItem
        Me.MenuItem114 = New System.Windows.Forms.MenuItem
        Me.MenuItem115 = New System.Windows.Forms.MenuItem
        Me.MenuItem116 = New System.Windows.Forms.MenuItem
        Me.MenuItem117 = New System.Windows.Forms.MenuItem
        Me.MenuItem118 = New System.Windows.Forms.MenuItem
        Me.MenuItem119 = New System.Windows.Forms.MenuItem
        Me.MenuItem120 = New System.Windows.Forms.MenuItem
        Me.MenuItem121 = New System.Windows.Forms.MenuItem
        Me.MenuItem122 = New System.Windows.Forms.MenuItem
        Me.MenuItem123 = New System.Windows.Forms.MenuItem
        Me.MenuItem124 = New System.Windows.Forms.MenuItem
        Me.MenuItem125 = New System.Windows.Forms.MenuItem
        Me.MenuItem126 = New System.Windows.Forms.MenuItem
        Me.MenuItem127 = New System.Windows.Forms.MenuItem
        Me.MenuItem128 = New System.Windows.Forms.MenuItem
        Me.MenuItem129 = New System.Windows.Forms.MenuItem
        Me.MenuItem130 = New System.Windows.Forms.MenuItem
        Me.MenuItem131 = New System.Windows.Forms.MenuItem
        Me.MenuItem132 = New System.Windows.Forms.MenuItem
        Me.MenuItem133 = New System.Windows.Forms.MenuItem
        Me.MenuItem134 = New System.Windows.Forms.MenuItem
        Me.MenuItem135 = New System.Windows.Forms.MenuItem
        Me.MenuItem136 = New System.Windows.Forms.MenuItem
        Me.MenuItem137 = New System.Windows.Forms.MenuItem
        Me.MenuItem138 = New System.Windows.Forms.MenuItem
        Me.MenuItem139 = New System.Windows.Forms.MenuItem
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem36, Me.MenuItem70, Me.MenuItem71, Me.MenuItem75})
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem52, Me.MenuItem51, Me.MenuItem78, Me.MenuItem80, Me.MenuItem47, Me.MenuItem84, Me.MenuItem139, Me.MenuItem49})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem33, Me.MenuItem23, Me.MenuItem27, Me.MenuItem48, Me.MenuItem112, Me.MenuItem29, Me.MenuItem25, Me.MenuItem24, Me.MenuItem138, Me.MenuItem26, Me.MenuItem28})
        Me.MenuItem3.Text = "ファイル(&F)"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 0
        Me.MenuItem33.Text = "データベースを開く(エクセル)"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 1
        Me.MenuItem23.Text = "-"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 2
        Me.MenuItem27.Text = "エクセルに出力"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 3
        Me.MenuItem48.Text = "エクセルに出力(すぐに)"
        '
        'MenuItem112
        '
        Me.MenuItem112.Index = 4
        Me.MenuItem112.Text = "エクセル出力の行数"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 5
        Me.MenuItem29.Text = "-"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 6
        Me.MenuItem25.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem133, Me.MenuItem134, Me.MenuItem135, Me.MenuItem85, Me.MenuItem136})
        Me.MenuItem25.Text = "計算結果をエクセルから読込む"
        '
        'MenuItem133
        '
        Me.MenuItem133.Index = 0
        Me.MenuItem133.Text = "Sheet1"
        '
        'MenuItem134
        '
        Me.MenuItem134.Index = 1
        Me.MenuItem134.Text = "Sheet2"
        '
        'MenuItem135
        '
        Me.MenuItem135.Index = 2
        Me.MenuItem135.Text = "Sheet3"
        '
        'MenuItem85
        '
        Me.MenuItem85.Index = 3
        Me.MenuItem85.Text = "-"
        '
        'MenuItem136
        '
        Me.MenuItem136.Index = 4
        Me.MenuItem136.Text = "シート名を指定"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 7
        Me.MenuItem24.Text = "-"
        '
        'MenuItem138
        '
        Me.MenuItem138.Index = 8
        Me.MenuItem138.Text = "印　刷"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 9
        Me.MenuItem26.Text = "-"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 10
        Me.MenuItem28.Text = "終　了"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 1
        Me.MenuItem36.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem39, Me.MenuItem43, Me.MenuItem46, Me.MenuItem50, Me.MenuItem53, Me.MenuItem54, Me.MenuItem61, Me.MenuItem86, Me.MenuItem62, Me.MenuItem66, Me.MenuItem67, Me.MenuItem96, Me.MenuItem57, Me.MenuItem124, Me.MenuItem97, Me.MenuItem34})
        Me.MenuItem36.Text = "設定(&S)"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 0
        Me.MenuItem39.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem21, Me.MenuItem22})
        Me.MenuItem39.Text = "電源方式"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 0
        Me.MenuItem18.Text = "3φ3W"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 1
        Me.MenuItem19.Text = "1φ3W"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 2
        Me.MenuItem20.Text = "1φ2W"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 3
        Me.MenuItem21.Text = "3φ4W"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 4
        Me.MenuItem22.Text = "DC2W"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 1
        Me.MenuItem43.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem89, Me.MenuItem90, Me.MenuItem38})
        Me.MenuItem43.Text = "負荷単位"
        '
        'MenuItem89
        '
        Me.MenuItem89.Index = 0
        Me.MenuItem89.Text = "KW"
        '
        'MenuItem90
        '
        Me.MenuItem90.Index = 1
        Me.MenuItem90.Text = "KVA"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 2
        Me.MenuItem38.Text = "A"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 2
        Me.MenuItem46.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem91, Me.MenuItem92})
        Me.MenuItem46.Text = "周波数"
        '
        'MenuItem91
        '
        Me.MenuItem91.Index = 0
        Me.MenuItem91.Text = "50Hz"
        '
        'MenuItem92
        '
        Me.MenuItem92.Index = 1
        Me.MenuItem92.Text = "60Hz"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 3
        Me.MenuItem50.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem93, Me.MenuItem94})
        Me.MenuItem50.Text = "一般/耐火"
        '
        'MenuItem93
        '
        Me.MenuItem93.Index = 0
        Me.MenuItem93.Text = "一般"
        '
        'MenuItem94
        '
        Me.MenuItem94.Index = 1
        Me.MenuItem94.Text = "耐火"
        '
        'MenuItem53
        '
        Me.MenuItem53.Index = 4
        Me.MenuItem53.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem44, Me.MenuItem45})
        Me.MenuItem53.Text = "電源の種別"
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 0
        Me.MenuItem44.Text = "自家用"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 1
        Me.MenuItem45.Text = "東電"
        '
        'MenuItem54
        '
        Me.MenuItem54.Index = 5
        Me.MenuItem54.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        Me.MenuItem54.Text = "配線方法"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "配管"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "ケーブルラック"
        '
        'MenuItem61
        '
        Me.MenuItem61.Index = 6
        Me.MenuItem61.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem121, Me.MenuItem122})
        Me.MenuItem61.Text = "耐火ケーブルの保護"
        '
        'MenuItem121
        '
        Me.MenuItem121.Index = 0
        Me.MenuItem121.Text = "露出保護"
        '
        'MenuItem122
        '
        Me.MenuItem122.Index = 1
        Me.MenuItem122.Text = "保護なし"
        '
        'MenuItem86
        '
        Me.MenuItem86.Index = 7
        Me.MenuItem86.Text = "-"
        '
        'MenuItem62
        '
        Me.MenuItem62.Index = 8
        Me.MenuItem62.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem108, Me.MenuItem109, Me.MenuItem110, Me.MenuItem42, Me.MenuItem111, Me.MenuItem58, Me.MenuItem59})
        Me.MenuItem62.Text = "トリップ電流の倍数"
        '
        'MenuItem108
        '
        Me.MenuItem108.Index = 0
        Me.MenuItem108.Text = "1倍"
        '
        'MenuItem109
        '
        Me.MenuItem109.Index = 1
        Me.MenuItem109.Text = "1.1倍"
        '
        'MenuItem110
        '
        Me.MenuItem110.Index = 2
        Me.MenuItem110.Text = "1.2倍"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 3
        Me.MenuItem42.Text = "1.25倍"
        '
        'MenuItem111
        '
        Me.MenuItem111.Index = 4
        Me.MenuItem111.Text = "1.5倍"
        '
        'MenuItem58
        '
        Me.MenuItem58.Index = 5
        Me.MenuItem58.Text = "1.75倍"
        '
        'MenuItem59
        '
        Me.MenuItem59.Index = 6
        Me.MenuItem59.Text = "2倍"
        '
        'MenuItem66
        '
        Me.MenuItem66.Index = 9
        Me.MenuItem66.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem55, Me.MenuItem56, Me.MenuItem69, Me.MenuItem63, Me.MenuItem87, Me.MenuItem65, Me.MenuItem68, Me.MenuItem81, Me.MenuItem82, Me.MenuItem88, Me.MenuItem64, Me.MenuItem95})
        Me.MenuItem66.Text = "一般ケーブルの初期種別"
        '
        'MenuItem55
        '
        Me.MenuItem55.Index = 0
        Me.MenuItem55.Text = "CV-1C"
        '
        'MenuItem56
        '
        Me.MenuItem56.Index = 1
        Me.MenuItem56.Text = "CV-2C"
        '
        'MenuItem69
        '
        Me.MenuItem69.Index = 2
        Me.MenuItem69.Text = "CV-3C"
        '
        'MenuItem63
        '
        Me.MenuItem63.Index = 3
        Me.MenuItem63.Text = "CV-4C"
        '
        'MenuItem87
        '
        Me.MenuItem87.Index = 4
        Me.MenuItem87.Text = "-"
        '
        'MenuItem65
        '
        Me.MenuItem65.Index = 5
        Me.MenuItem65.Text = "CVD"
        '
        'MenuItem68
        '
        Me.MenuItem68.Index = 6
        Me.MenuItem68.Text = "CVT"
        '
        'MenuItem81
        '
        Me.MenuItem81.Index = 7
        Me.MenuItem81.Text = "CVQ"
        '
        'MenuItem82
        '
        Me.MenuItem82.Index = 8
        Me.MenuItem82.Text = "CVF"
        '
        'MenuItem88
        '
        Me.MenuItem88.Index = 9
        Me.MenuItem88.Text = "-"
        '
        'MenuItem64
        '
        Me.MenuItem64.Index = 10
        Me.MenuItem64.Text = "IV"
        '
        'MenuItem95
        '
        Me.MenuItem95.Index = 11
        Me.MenuItem95.Text = "6KVCVT"
        '
        'MenuItem67
        '
        Me.MenuItem67.Index = 10
        Me.MenuItem67.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem128, Me.MenuItem103, Me.MenuItem127, Me.MenuItem104})
        Me.MenuItem67.Text = "結果の表示"
        '
        'MenuItem128
        '
        Me.MenuItem128.Index = 0
        Me.MenuItem128.Text = "接地線"
        '
        'MenuItem103
        '
        Me.MenuItem103.Index = 1
        Me.MenuItem103.Text = "配線用遮断器AF/AT"
        '
        'MenuItem127
        '
        Me.MenuItem127.Index = 2
        Me.MenuItem127.Text = "ボンド線"
        '
        'MenuItem104
        '
        Me.MenuItem104.Index = 3
        Me.MenuItem104.Text = "周波数"
        '
        'MenuItem96
        '
        Me.MenuItem96.Index = 11
        Me.MenuItem96.Text = "-"
        '
        'MenuItem57
        '
        Me.MenuItem57.Index = 12
        Me.MenuItem57.Text = "次の計算で画面をリセット"
        '
        'MenuItem124
        '
        Me.MenuItem124.Index = 13
        Me.MenuItem124.Text = "数値の設定(1～100)"
        '
        'MenuItem97
        '
        Me.MenuItem97.Index = 14
        Me.MenuItem97.Text = "-"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 15
        Me.MenuItem34.Text = "UTPケーブル自動計算"
        '
        'MenuItem70
        '
        Me.MenuItem70.Index = 2
        Me.MenuItem70.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem79, Me.MenuItem72, Me.MenuItem41, Me.MenuItem40, Me.MenuItem37, Me.MenuItem73, Me.MenuItem113, Me.MenuItem130, Me.MenuItem131, Me.MenuItem125, Me.MenuItem98, Me.MenuItem83})
        Me.MenuItem70.Text = "表示(&V)"
        '
        'MenuItem79
        '
        Me.MenuItem79.Index = 0
        Me.MenuItem79.Text = "計算結果表示"
        '
        'MenuItem72
        '
        Me.MenuItem72.Index = 1
        Me.MenuItem72.Text = "-"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 2
        Me.MenuItem41.Text = "近似式"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 3
        Me.MenuItem40.Text = "簡略式"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 4
        Me.MenuItem37.Text = "耐火近似式"
        '
        'MenuItem73
        '
        Me.MenuItem73.Index = 5
        Me.MenuItem73.Text = "-"
        '
        'MenuItem113
        '
        Me.MenuItem113.Index = 6
        Me.MenuItem113.Text = "降下率表"
        '
        'MenuItem130
        '
        Me.MenuItem130.Index = 7
        Me.MenuItem130.Text = "C,D種接地線サイズ表"
        '
        'MenuItem131
        '
        Me.MenuItem131.Index = 8
        Me.MenuItem131.Text = "ボンド線サイズ表"
        '
        'MenuItem125
        '
        Me.MenuItem125.Index = 9
        Me.MenuItem125.Text = "ケーブルラックの耐火遮へい"
        '
        'MenuItem98
        '
        Me.MenuItem98.Index = 10
        Me.MenuItem98.Text = "-"
        '
        'MenuItem83
        '
        Me.MenuItem83.Index = 11
        Me.MenuItem83.Text = "戻　る"
        '
        'MenuItem71
        '
        Me.MenuItem71.Index = 3
        Me.MenuItem71.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.MenuItem74, Me.MenuItem99, Me.MenuItem16})
        Me.MenuItem71.Text = "スケッチ(&K)"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6, Me.MenuItem7, Me.MenuItem8})
        Me.MenuItem9.Text = "ペンの太さ"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "細"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "中"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "太"
        '
        'MenuItem74
        '
        Me.MenuItem74.Index = 1
        Me.MenuItem74.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem10, Me.MenuItem11, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14})
        Me.MenuItem74.Text = "ペンの色"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 0
        Me.MenuItem10.Text = "黒"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 1
        Me.MenuItem11.Text = "赤"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 2
        Me.MenuItem12.Text = "青"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 3
        Me.MenuItem13.Text = "緑"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 4
        Me.MenuItem14.Text = "黄"
        '
        'MenuItem99
        '
        Me.MenuItem99.Index = 2
        Me.MenuItem99.Text = "-"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 3
        Me.MenuItem16.Text = "クリア"
        '
        'MenuItem75
        '
        Me.MenuItem75.Index = 4
        Me.MenuItem75.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem35, Me.MenuItem76, Me.MenuItem60, Me.MenuItem77, Me.MenuItem31, Me.MenuItem30, Me.MenuItem32})
        Me.MenuItem75.Text = "ヘルプ(&H)"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 0
        Me.MenuItem35.Text = "取扱い説明書"
        '
        'MenuItem76
        '
        Me.MenuItem76.Index = 1
        Me.MenuItem76.Text = "-"
        '
        'MenuItem60
        '
        Me.MenuItem60.Index = 2
        Me.MenuItem60.Text = "データベース名"
        '
        'MenuItem77
        '
        Me.MenuItem77.Index = 3
        Me.MenuItem77.Text = "-"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 4
        Me.MenuItem31.Text = "バージョン情報"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 5
        Me.MenuItem30.Text = "問い合わせ"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 6
        Me.MenuItem32.Text = "会社案内"
        '
        'MenuItem52
        '
        Me.MenuItem52.Index = 0
        Me.MenuItem52.Text = "配管"
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 1
        Me.MenuItem51.Text = "ケーブルラック"
        '
        'MenuItem78
        '
        Me.MenuItem78.Index = 2
        Me.MenuItem78.Text = "-"
        '
        'MenuItem80
        '
        Me.MenuItem80.Index = 3
        Me.MenuItem80.Text = "計算結果表示"
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 4
        Me.MenuItem47.Text = "クリア"
        '
        'MenuItem84
        '
        Me.MenuItem84.Index = 5
        Me.MenuItem84.Text = "-"
        '
        'MenuItem139
        '
        Me.MenuItem139.Index = 6
        Me.MenuItem139.Text = "印　刷"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 7
        Me.MenuItem49.Text = "取扱い説明書"
        '
        'TextBox2
        '
        Me.TextBox2.Multiline = True
        Me.TextBox2.Location = New System.Drawing.Point(300, 0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(326, 44)
        Me.TextBox2.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 20)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "データNO"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 19)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = "1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button22, Me.Button18, Me.Button21})
        Me.GroupBox4.Visible = False
        Me.GroupBox4.Location = New System.Drawing.Point(96, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 46)
        Me.GroupBox4.TabIndex = 3
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(8, 16)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(56, 24)
        Me.Button22.TabIndex = 4
        Me.Button22.Text = "前へ"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(72, 16)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(56, 24)
        Me.Button18.TabIndex = 5
        Me.Button18.Text = "表示"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(136, 16)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(56, 24)
        Me.Button21.TabIndex = 6
        Me.Button21.Text = "次へ"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(186, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "回路名"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(96, 24)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(200, 20)
        Me.ComboBox10.TabIndex = 8
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(8, 52)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(80, 20)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(96, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 20)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "周波数"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(144, 52)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 20)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "50Hz"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(200, 50)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(48, 24)
        Me.Button20.TabIndex = 12
        Me.Button20.Text = "一般"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(250, 50)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(48, 24)
        Me.Button19.TabIndex = 13
        Me.Button19.Text = "耐火"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "電圧(V)"
        '
        'ComboBox1
        '
        Me.ComboBox1.Items.AddRange(New Object() {"100", "200", "220", "400", "415", "440", "6600"})
        Me.ComboBox1.Location = New System.Drawing.Point(96, 80)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(96, 20)
        Me.ComboBox1.TabIndex = 15
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(86, 20)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "負荷(KW)"
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(96, 106)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(96, 20)
        Me.ComboBox11.TabIndex = 17
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 132)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 20)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "力率"
        '
        'ComboBox12
        '
        Me.ComboBox12.Items.AddRange(New Object() {"1", "0.95", "0.9", "0.85", "0.8", "0.75", "0.7", "0.6"})
        Me.ComboBox12.Location = New System.Drawing.Point(96, 132)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(96, 20)
        Me.ComboBox12.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 158)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 20)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "全長(m)"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(96, 158)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(96, 20)
        Me.ComboBox3.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 20)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "ケーブル"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(96, 184)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(100, 20)
        Me.ComboBox4.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 210)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 20)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "電流減少係数"
        '
        'ComboBox5
        '
        Me.ComboBox5.Items.AddRange(New Object() {"1", "0.9", "0.8", "0.7", "0.63", "0.56", "0.49", "0.43", "0.39", "0.34"})
        Me.ComboBox5.Location = New System.Drawing.Point(96, 210)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(96, 20)
        Me.ComboBox5.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(192, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(118, 20)
        Me.Label23.TabIndex = 26
        Me.Label23.Text = "炎に曝される長さ(m)"
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(200, 100)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(96, 20)
        Me.ComboBox8.TabIndex = 27
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(200, 126)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 20)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "火災の温度(℃)"
        '
        'ComboBox9
        '
        Me.ComboBox9.Items.AddRange(New Object() {"400", "500", "600", "700", "800", "840", "900", "1000"})
        Me.ComboBox9.Location = New System.Drawing.Point(200, 146)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(96, 20)
        Me.ComboBox9.TabIndex = 29
        '
        'PictureBox4
        '
        Me.PictureBox4.Visible = False
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(200, 170)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox4.TabIndex = 30
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(244, 172)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 36)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "導体抵抗補正係数"
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(200, 214)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(30, 20)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "KF"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(232, 212)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(64, 19)
        Me.TextBox6.TabIndex = 33
        '
        'Panel1
        '
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11, Me.Button12})
        Me.Panel1.Location = New System.Drawing.Point(8, 236)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(294, 54)
        Me.Panel1.TabIndex = 34
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(2, 2)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(56, 24)
        Me.Button3.TabIndex = 35
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(60, 2)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 24)
        Me.Button4.TabIndex = 36
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(118, 2)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(56, 24)
        Me.Button5.TabIndex = 37
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(176, 2)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(56, 24)
        Me.Button6.TabIndex = 38
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(234, 2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(56, 24)
        Me.Button7.TabIndex = 39
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(2, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(56, 24)
        Me.Button8.TabIndex = 40
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(60, 28)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(56, 24)
        Me.Button9.TabIndex = 41
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(118, 28)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(56, 24)
        Me.Button10.TabIndex = 42
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(176, 28)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(56, 24)
        Me.Button11.TabIndex = 43
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(234, 28)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(56, 24)
        Me.Button12.TabIndex = 44
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 296)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 28)
        Me.Button1.TabIndex = 45
        Me.Button1.Text = "計算"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(82, 296)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 28)
        Me.Button2.TabIndex = 46
        Me.Button2.Text = "次の計算"
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(156, 296)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 28)
        Me.Button14.TabIndex = 47
        Me.Button14.Text = "クリアー"
        '
        'Button13
        '
        Me.Button13.Visible = False
        Me.Button13.Location = New System.Drawing.Point(230, 296)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(34, 28)
        Me.Button13.TabIndex = 48
        Me.Button13.Text = "登録"
        '
        'Button16
        '
        Me.Button16.Visible = False
        Me.Button16.Location = New System.Drawing.Point(266, 296)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(34, 28)
        Me.Button16.TabIndex = 49
        Me.Button16.Text = "取消"
        '
        'Label26
        '
        Me.Label26.Visible = False
        Me.Label26.Location = New System.Drawing.Point(8, 332)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 20)
        Me.Label26.TabIndex = 50
        Me.Label26.Text = "設定値"
        '
        'ComboBox13
        '
        Me.ComboBox13.Visible = False
        Me.ComboBox13.Location = New System.Drawing.Point(60, 330)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(60, 20)
        Me.ComboBox13.TabIndex = 51
        '
        'Button15
        '
        Me.Button15.Visible = False
        Me.Button15.Location = New System.Drawing.Point(124, 328)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(40, 24)
        Me.Button15.TabIndex = 52
        Me.Button15.Text = "OK"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(310, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(316, 230)
        Me.PictureBox1.TabIndex = 53
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(310, 284)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 20)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "負荷電流(A)"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(400, 282)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(70, 19)
        Me.TextBox11.TabIndex = 55
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(480, 284)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(78, 20)
        Me.Label28.TabIndex = 56
        Me.Label28.Text = "許容電流(A)"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(560, 282)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(64, 19)
        Me.TextBox10.TabIndex = 57
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(310, 308)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 20)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "R"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(330, 308)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 20)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(400, 308)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(18, 20)
        Me.Label16.TabIndex = 60
        Me.Label16.Text = "X"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(420, 308)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 20)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = ""
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(490, 308)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 20)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "Z"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(510, 308)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(64, 20)
        Me.Label24.TabIndex = 63
        Me.Label24.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(310, 332)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 64
        Me.Label29.Text = "電圧降下(V)"
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(400, 330)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(70, 20)
        Me.ComboBox6.TabIndex = 65
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(476, 330)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(64, 19)
        Me.TextBox13.TabIndex = 66
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(310, 356)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 20)
        Me.Label30.TabIndex = 67
        Me.Label30.Text = "降下率(%)"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(400, 354)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(70, 20)
        Me.ComboBox7.TabIndex = 68
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(476, 354)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(64, 19)
        Me.TextBox14.TabIndex = 69
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(310, 382)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 20)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "遮断器"
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(370, 382)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(60, 20)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = ""
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(434, 382)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(60, 20)
        Me.Label37.TabIndex = 72
        Me.Label37.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(310, 406)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 20)
        Me.Label21.TabIndex = 73
        Me.Label21.Text = "接地線"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(370, 406)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 20)
        Me.Label34.TabIndex = 74
        Me.Label34.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(480, 406)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 20)
        Me.Label11.TabIndex = 75
        Me.Label11.Text = "ボンド線"
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(540, 406)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(84, 20)
        Me.Label35.TabIndex = 76
        Me.Label35.Text = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.Visible = False
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.TabIndex = 77
        '
        'PictureBox3
        '
        Me.PictureBox3.Visible = False
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.TabIndex = 78
        '
        'PictureBox5
        '
        Me.PictureBox5.Visible = False
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.TabIndex = 79
        '
        'PictureBox6
        '
        Me.PictureBox6.Visible = False
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.TabIndex = 80
        '
        'PictureBox7
        '
        Me.PictureBox7.Visible = False
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.TabIndex = 81
        '
        'PictureBox8
        '
        Me.PictureBox8.Visible = False
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.TabIndex = 82
        '
        'PictureBox9
        '
        Me.PictureBox9.Visible = False
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.TabIndex = 83
        '
        'PictureBox10
        '
        Me.PictureBox10.Visible = False
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox10.TabIndex = 84
        '
        'PictureBox11
        '
        Me.PictureBox11.Visible = False
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.TabIndex = 85
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 458)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(632, 22)
        Me.StatusBar1.TabIndex = 86
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Width = 316
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Width = 316
        '
        'Form3
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(632, 480)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.StatusBar1, Me.TextBox2, Me.Label13, Me.TextBox1, Me.GroupBox4, Me.Label2, Me.ComboBox10, Me.Label27, Me.Label4, Me.Label22, Me.Button20, Me.Button19, Me.Label6, Me.ComboBox1, Me.Label9, Me.ComboBox11, Me.Label10, Me.ComboBox12, Me.Label7, Me.ComboBox3, Me.Label8, Me.ComboBox4, Me.Label12, Me.ComboBox5, Me.Label23, Me.ComboBox8, Me.Label25, Me.ComboBox9, Me.PictureBox4, Me.Label32, Me.Label31, Me.TextBox6, Me.Panel1, Me.Button1, Me.Button2, Me.Button14, Me.Button13, Me.Button16, Me.Label26, Me.ComboBox13, Me.Button15, Me.PictureBox1, Me.Label18, Me.TextBox11, Me.Label28, Me.TextBox10, Me.Label15, Me.Label19, Me.Label16, Me.Label20, Me.Label17, Me.Label24, Me.Label29, Me.ComboBox6, Me.TextBox13, Me.Label30, Me.ComboBox7, Me.TextBox14, Me.Label5, Me.Label36, Me.Label37, Me.Label21, Me.Label34, Me.Label11, Me.Label35, Me.PictureBox2, Me.PictureBox3, Me.PictureBox5, Me.PictureBox6, Me.PictureBox7, Me.PictureBox8, Me.PictureBox9, Me.PictureBox10, Me.PictureBox11})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "Form3"
        Me.Text = "電圧降下計算"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
