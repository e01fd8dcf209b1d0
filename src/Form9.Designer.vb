Option Strict Off
Option Explicit On
Partial Public Class Form9
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナ生成コード "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form9))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem69 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem63 = New System.Windows.Forms.MenuItem
        Me.MenuItem62 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem53 = New System.Windows.Forms.MenuItem
        Me.MenuItem42 = New System.Windows.Forms.MenuItem
        Me.MenuItem54 = New System.Windows.Forms.MenuItem
        Me.MenuItem66 = New System.Windows.Forms.MenuItem
        Me.MenuItem82 = New System.Windows.Forms.MenuItem
        Me.MenuItem78 = New System.Windows.Forms.MenuItem
        Me.MenuItem79 = New System.Windows.Forms.MenuItem
        Me.MenuItem80 = New System.Windows.Forms.MenuItem
        Me.MenuItem83 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem47 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem49 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem44 = New System.Windows.Forms.MenuItem
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem77 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.MenuItem68 = New System.Windows.Forms.MenuItem
        Me.MenuItem51 = New System.Windows.Forms.MenuItem
        Me.MenuItem81 = New System.Windows.Forms.MenuItem
        Me.MenuItem84 = New System.Windows.Forms.MenuItem
        Me.MenuItem60 = New System.Windows.Forms.MenuItem
        Me.MenuItem64 = New System.Windows.Forms.MenuItem
        Me.MenuItem65 = New System.Windows.Forms.MenuItem
        Me.MenuItem67 = New System.Windows.Forms.MenuItem
        Me.MenuItem52 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem50 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem73 = New System.Windows.Forms.MenuItem
        Me.MenuItem74 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem55 = New System.Windows.Forms.MenuItem
        Me.MenuItem70 = New System.Windows.Forms.MenuItem
        Me.MenuItem56 = New System.Windows.Forms.MenuItem
        Me.MenuItem76 = New System.Windows.Forms.MenuItem
        Me.MenuItem75 = New System.Windows.Forms.MenuItem
        Me.MenuItem61 = New System.Windows.Forms.MenuItem
        Me.MenuItem71 = New System.Windows.Forms.MenuItem
        Me.MenuItem72 = New System.Windows.Forms.MenuItem
        Me.MenuItem57 = New System.Windows.Forms.MenuItem
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.818182!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(8, 96)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 40)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "DXF読込"
        Me.ToolTip1.SetToolTip(Me.Button1, "DXFファイルを指定して開く")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Coral
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 9.818182!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(344, 96)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 40)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "終 了"
        Me.ToolTip1.SetToolTip(Me.Button3, "エクセルに出力してから終了する。")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.12727!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 72)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, "追加説明表示はクリック")
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem40, Me.MenuItem2, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem69, Me.MenuItem5, Me.MenuItem7, Me.MenuItem63, Me.MenuItem62, Me.MenuItem6})
        Me.MenuItem1.Text = "ファイル"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "DXF読込み"
        '
        'MenuItem69
        '
        Me.MenuItem69.Index = 1
        Me.MenuItem69.Text = "-"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.Text = "編集開始"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 3
        Me.MenuItem7.Text = "-"
        '
        'MenuItem63
        '
        Me.MenuItem63.Index = 4
        Me.MenuItem63.Text = "メモリーを消去する"
        '
        'MenuItem62
        '
        Me.MenuItem62.Index = 5
        Me.MenuItem62.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 6
        Me.MenuItem6.Text = "終　了"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 1
        Me.MenuItem40.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem53, Me.MenuItem42, Me.MenuItem54, Me.MenuItem66, Me.MenuItem82, Me.MenuItem78, Me.MenuItem79, Me.MenuItem80, Me.MenuItem83})
        Me.MenuItem40.Text = "表　示"
        '
        'MenuItem13
        '
        Me.MenuItem13.Checked = True
        Me.MenuItem13.Index = 0
        Me.MenuItem13.Text = "初期設定を表示"
        '
        'MenuItem53
        '
        Me.MenuItem53.Index = 1
        Me.MenuItem53.Text = "-"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 2
        Me.MenuItem42.Text = "取扱説明書"
        '
        'MenuItem54
        '
        Me.MenuItem54.Index = 3
        Me.MenuItem54.Text = "-"
        '
        'MenuItem66
        '
        Me.MenuItem66.Index = 4
        Me.MenuItem66.Text = "注意：文字列のグループ化"
        '
        'MenuItem82
        '
        Me.MenuItem82.Index = 5
        Me.MenuItem82.Text = "-"
        '
        'MenuItem78
        '
        Me.MenuItem78.Index = 6
        Me.MenuItem78.Text = "表形式とは？"
        '
        'MenuItem79
        '
        Me.MenuItem79.Index = 7
        Me.MenuItem79.Text = "図面形式・部屋名称とは？"
        '
        'MenuItem80
        '
        Me.MenuItem80.Index = 8
        Me.MenuItem80.Text = "良くある不具合-1"
        '
        'MenuItem83
        '
        Me.MenuItem83.Index = 9
        Me.MenuItem83.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 2
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem68, Me.MenuItem51, Me.MenuItem8, Me.MenuItem21, Me.MenuItem31, Me.MenuItem17, Me.MenuItem32, Me.MenuItem19, Me.MenuItem20, Me.MenuItem35, Me.MenuItem15, Me.MenuItem9, Me.MenuItem73, Me.MenuItem74, Me.MenuItem10})
        Me.MenuItem2.Text = "設　定"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem46, Me.MenuItem49, Me.MenuItem37, Me.MenuItem34, Me.MenuItem77, Me.MenuItem14, Me.MenuItem16, Me.MenuItem33, Me.MenuItem18, Me.MenuItem23, Me.MenuItem36})
        Me.MenuItem11.Text = "詳細設定(表形式)"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 0
        Me.MenuItem46.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem47, Me.MenuItem48})
        Me.MenuItem46.Text = "大きい円を削除"
        '
        'MenuItem47
        '
        Me.MenuItem47.Checked = True
        Me.MenuItem47.Index = 0
        Me.MenuItem47.Text = "大きい円を削除する"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 1
        Me.MenuItem48.Text = "円の半径指定"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 1
        Me.MenuItem49.Text = "-"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 2
        Me.MenuItem37.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem44, Me.MenuItem45, Me.MenuItem41, Me.MenuItem43})
        Me.MenuItem37.Text = "二重線設定"
        '
        'MenuItem44
        '
        Me.MenuItem44.Checked = True
        Me.MenuItem44.Index = 0
        Me.MenuItem44.Text = "二重線を削除する"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 1
        Me.MenuItem45.Text = "-"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 2
        Me.MenuItem41.Text = "縦線寸法設定"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 3
        Me.MenuItem43.Text = "横線寸法設定"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 3
        Me.MenuItem34.Text = "-"
        '
        'MenuItem77
        '
        Me.MenuItem77.Checked = True
        Me.MenuItem77.Index = 4
        Me.MenuItem77.Text = "重複文字を削除する"
        '
        'MenuItem14
        '
        Me.MenuItem14.Checked = True
        Me.MenuItem14.Index = 5
        Me.MenuItem14.Text = "文字を直接結合する"
        '
        'MenuItem16
        '
        Me.MenuItem16.Checked = True
        Me.MenuItem16.Index = 6
        Me.MenuItem16.Text = "文字を結合しない"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 7
        Me.MenuItem33.Text = "-"
        '
        'MenuItem18
        '
        Me.MenuItem18.Checked = True
        Me.MenuItem18.Index = 8
        Me.MenuItem18.Text = "文字の間に半角スペースを入れて結合する"
        '
        'MenuItem23
        '
        Me.MenuItem23.Checked = True
        Me.MenuItem23.Index = 9
        Me.MenuItem23.Text = "文字の間に任意の文字を入れて結合する"
        '
        'MenuItem36
        '
        Me.MenuItem36.Checked = True
        Me.MenuItem36.Index = 10
        Me.MenuItem36.Text = "同一セル内で結合して改行する"
        '
        'MenuItem68
        '
        Me.MenuItem68.Index = 1
        Me.MenuItem68.Text = "-"
        '
        'MenuItem51
        '
        Me.MenuItem51.Index = 2
        Me.MenuItem51.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem81, Me.MenuItem84, Me.MenuItem60, Me.MenuItem64, Me.MenuItem65, Me.MenuItem67, Me.MenuItem52, Me.MenuItem12, Me.MenuItem50})
        Me.MenuItem51.Text = "詳細設定(図面形式)"
        '
        'MenuItem81
        '
        Me.MenuItem81.Checked = True
        Me.MenuItem81.Index = 0
        Me.MenuItem81.Text = "出力方向　縦１列"
        '
        'MenuItem84
        '
        Me.MenuItem84.Checked = True
        Me.MenuItem84.Index = 1
        Me.MenuItem84.Text = "出力方向　横１列"
        '
        'MenuItem60
        '
        Me.MenuItem60.Index = 2
        Me.MenuItem60.Text = "-"
        '
        'MenuItem64
        '
        Me.MenuItem64.Checked = True
        Me.MenuItem64.Index = 3
        Me.MenuItem64.Text = "出力方向　列数指定"
        '
        'MenuItem65
        '
        Me.MenuItem65.Index = 4
        Me.MenuItem65.Text = "-"
        '
        'MenuItem67
        '
        Me.MenuItem67.Index = 5
        Me.MenuItem67.Text = "１行の最大文字数指定"
        '
        'MenuItem52
        '
        Me.MenuItem52.Index = 6
        Me.MenuItem52.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Checked = True
        Me.MenuItem12.Index = 7
        Me.MenuItem12.Text = "同じ文字を削除する。"
        '
        'MenuItem50
        '
        Me.MenuItem50.Index = 8
        Me.MenuItem50.Text = "スペースを考慮する"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 4
        Me.MenuItem21.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem22, Me.MenuItem24, Me.MenuItem25, Me.MenuItem26, Me.MenuItem27, Me.MenuItem39, Me.MenuItem38})
        Me.MenuItem21.Text = "用紙サイズ指定"
        '
        'MenuItem22
        '
        Me.MenuItem22.Checked = True
        Me.MenuItem22.Index = 0
        Me.MenuItem22.Text = "A０サイズ"
        '
        'MenuItem24
        '
        Me.MenuItem24.Checked = True
        Me.MenuItem24.Index = 1
        Me.MenuItem24.Text = "A1サイズ"
        '
        'MenuItem25
        '
        Me.MenuItem25.Checked = True
        Me.MenuItem25.Index = 2
        Me.MenuItem25.Text = "A2サイズ"
        '
        'MenuItem26
        '
        Me.MenuItem26.Checked = True
        Me.MenuItem26.Index = 3
        Me.MenuItem26.Text = "A3サイズ"
        '
        'MenuItem27
        '
        Me.MenuItem27.Checked = True
        Me.MenuItem27.Index = 4
        Me.MenuItem27.Text = "A4サイズ"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 5
        Me.MenuItem39.Text = "-"
        '
        'MenuItem38
        '
        Me.MenuItem38.Checked = True
        Me.MenuItem38.Index = 6
        Me.MenuItem38.Text = "自動検出"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 5
        Me.MenuItem31.Text = "-"
        '
        'MenuItem17
        '
        Me.MenuItem17.Checked = True
        Me.MenuItem17.Index = 6
        Me.MenuItem17.Text = "線で書かれた○をテキスト化する。"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 7
        Me.MenuItem32.Text = "-"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 8
        Me.MenuItem19.Text = "削除する短い線の長さを指定する"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 9
        Me.MenuItem20.Text = "削除する円の半径を指定する。"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 10
        Me.MenuItem35.Text = "-"
        '
        'MenuItem15
        '
        Me.MenuItem15.Checked = True
        Me.MenuItem15.Index = 11
        Me.MenuItem15.Text = "操作モード自動"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 12
        Me.MenuItem9.Text = "-"
        '
        'MenuItem73
        '
        Me.MenuItem73.Index = 13
        Me.MenuItem73.Text = "初期設定を初期状態に戻す"
        '
        'MenuItem74
        '
        Me.MenuItem74.Index = 14
        Me.MenuItem74.Text = "-"
        '
        'MenuItem10
        '
        Me.MenuItem10.Checked = True
        Me.MenuItem10.Index = 15
        Me.MenuItem10.Text = "メモリー　モニター"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem28, Me.MenuItem29, Me.MenuItem30})
        Me.MenuItem3.Text = "バージョン"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 0
        Me.MenuItem28.Text = "バージョン情報"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 1
        Me.MenuItem29.Text = "サポート"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 2
        Me.MenuItem30.Text = "会社案内"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem55, Me.MenuItem70, Me.MenuItem56, Me.MenuItem76, Me.MenuItem75, Me.MenuItem61, Me.MenuItem71, Me.MenuItem72, Me.MenuItem57})
        '
        'MenuItem55
        '
        Me.MenuItem55.Index = 0
        Me.MenuItem55.Text = "DXF読込"
        '
        'MenuItem70
        '
        Me.MenuItem70.Index = 1
        Me.MenuItem70.Text = "-"
        '
        'MenuItem56
        '
        Me.MenuItem56.Index = 2
        Me.MenuItem56.Text = "編集開始"
        '
        'MenuItem76
        '
        Me.MenuItem76.Index = 3
        Me.MenuItem76.Text = "-"
        '
        'MenuItem75
        '
        Me.MenuItem75.Index = 4
        Me.MenuItem75.Text = "初期設定を表示"
        '
        'MenuItem61
        '
        Me.MenuItem61.Index = 5
        Me.MenuItem61.Text = "-"
        '
        'MenuItem71
        '
        Me.MenuItem71.Index = 6
        Me.MenuItem71.Text = "初期設定を初期状態に戻す"
        '
        'MenuItem72
        '
        Me.MenuItem72.Index = 7
        Me.MenuItem72.Text = "-"
        '
        'MenuItem57
        '
        Me.MenuItem57.Index = 8
        Me.MenuItem57.Text = "3.終　了"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 473)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(416, 22)
        Me.StatusBar1.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.StatusBar1, "進行状況表示")
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Text = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 200
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel2.Text = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 200
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 9.818182!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(8, 144)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(400, 328)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "TextBox1"
        Me.ToolTip1.SetToolTip(Me.TextBox1, "初期設定表示・変更はメニュー「設定」より")
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.818182!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(280, 96)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(56, 40)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "閉じる"
        Me.ToolTip1.SetToolTip(Me.Button4, "初期設定表示窓を閉じる")
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 84)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(400, 8)
        Me.ProgressBar1.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.ProgressBar1, "待ち時間表示")
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(88, 98)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(88, 20)
        Me.RadioButton1.TabIndex = 10
        Me.RadioButton1.Text = "表 形 式"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "表形式の文字をセルの位置を変えずにエクセルへ出力")
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(88, 122)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(88, 20)
        Me.RadioButton2.TabIndex = 11
        Me.RadioButton2.Text = "図面形式"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "平面図の中から文字を取得")
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(176, 122)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(88, 20)
        Me.RadioButton3.TabIndex = 12
        Me.RadioButton3.Text = "部屋名称"
        Me.ToolTip1.SetToolTip(Me.RadioButton3, "平面図の中から部屋名称のみを取得")
        '
        'Form9
        '
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(416, 495)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton3, Me.RadioButton2, Me.RadioButton1, Me.ProgressBar1, Me.Button4, Me.TextBox1, Me.StatusBar1, Me.Label1, Me.Button3, Me.Button1})
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form9"
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region
    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error GoTo L0

        '初期設定
        SHOKI_SETTEI()

        StatusBar1.Panels(0).Text = "「DXF読込」を押す。"
        StatusBar1.Panels(1).Text = "今日も一日頑張ろう！！"
        Label1.Text = "「DXF読込」をクリック後DXFファイルを指定して下さい。" + vbCrLf _
        + "注意:DXFデータはR12Jを推奨,R13J～2004の場合は図形,リッチテキスト等は分解して下さい。" _
        + "(変換できない場合は全て分解する)"

        ' Needed so a successful load does not fall through into the error message below.
        Exit Sub
L0:
        Cursor = Cursors.Default
        ' The form is dimmed only while the modal message box is open.
        Me.Opacity = 0.7
        MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical, "エラーメッセージ")
        Me.Opacity = 1
    End Sub


End Class
