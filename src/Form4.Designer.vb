Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'Form は コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナのために必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu

    'メモ: 以下のプロシージャは Windows フォーム デザイナのために必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem42 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem40 = New System.Windows.Forms.MenuItem
        Me.MenuItem37 = New System.Windows.Forms.MenuItem
        Me.MenuItem38 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem49 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem43 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem48 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.MenuItem44 = New System.Windows.Forms.MenuItem
        Me.MenuItem47 = New System.Windows.Forms.MenuItem
        Me.MenuItem46 = New System.Windows.Forms.MenuItem
        Me.MenuItem45 = New System.Windows.Forms.MenuItem
        Me.MenuItem39 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem41 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.Label16 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem6, Me.MenuItem15, Me.MenuItem32, Me.MenuItem34})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem13, Me.MenuItem12, Me.MenuItem42, Me.MenuItem9, Me.MenuItem10, Me.MenuItem4, Me.MenuItem2})
        Me.MenuItem3.Text = "ファイル"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 0
        Me.MenuItem13.Text = "データベースを開く"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 1
        Me.MenuItem12.Text = "設定表をエクセルから読込み"
        '
        'MenuItem42
        '
        Me.MenuItem42.Index = 2
        Me.MenuItem42.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 3
        Me.MenuItem9.Text = "計算結果をエクセルから読込み"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 4
        Me.MenuItem10.Text = "計算結果をエクセルへ出力"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 5
        Me.MenuItem4.Text = "-"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "終了"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14, Me.MenuItem40, Me.MenuItem37, Me.MenuItem38, Me.MenuItem11, Me.MenuItem8, Me.MenuItem49})
        Me.MenuItem6.Text = "計算"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 0
        Me.MenuItem14.Text = "一般居室"
        '
        'MenuItem40
        '
        Me.MenuItem40.Index = 1
        Me.MenuItem40.Text = "小区画が1つ"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 2
        Me.MenuItem37.Text = "小区画が連続"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 3
        Me.MenuItem38.Text = "細長い部屋"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 4
        Me.MenuItem11.Text = "-"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 5
        Me.MenuItem8.Text = "入力クリアー"
        '
        'MenuItem49
        '
        Me.MenuItem49.Index = 6
        Me.MenuItem49.Text = "計算結果を全てクリアー"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem7, Me.MenuItem16, Me.MenuItem43, Me.MenuItem23, Me.MenuItem26, Me.MenuItem29, Me.MenuItem24})
        Me.MenuItem15.Text = "設定"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "自動計算"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "結果編集"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 2
        Me.MenuItem16.Text = "補償・アナログ表示"
        '
        'MenuItem43
        '
        Me.MenuItem43.Index = 3
        Me.MenuItem43.Text = "-"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 4
        Me.MenuItem23.Text = "600㎡警報表示"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 5
        Me.MenuItem26.Text = "1000㎡警報表示"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 6
        Me.MenuItem29.Text = "-"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 7
        Me.MenuItem24.Text = "データベース編集"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 3
        Me.MenuItem32.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem17, Me.MenuItem25, Me.MenuItem48})
        Me.MenuItem32.Text = "ツール"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 0
        Me.MenuItem17.Text = "受信機・他"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 1
        Me.MenuItem25.Text = "豆辞典"
        '
        'MenuItem48
        '
        Me.MenuItem48.Index = 2
        Me.MenuItem48.Text = "電卓"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 4
        Me.MenuItem34.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem27, Me.MenuItem36, Me.MenuItem19, Me.MenuItem21, Me.MenuItem20})
        Me.MenuItem34.Text = "ヘルプ"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 0
        Me.MenuItem27.Text = "取扱い説明書"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 1
        Me.MenuItem36.Text = "-"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 2
        Me.MenuItem19.Text = "バージョン情報"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 3
        Me.MenuItem21.Text = "会社案内"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 4
        Me.MenuItem20.Text = "問い合わせ"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem44, Me.MenuItem47, Me.MenuItem46, Me.MenuItem45, Me.MenuItem39, Me.MenuItem28, Me.MenuItem35, Me.MenuItem30, Me.MenuItem31, Me.MenuItem41, Me.MenuItem33})
        '
        'MenuItem44
        '
        Me.MenuItem44.Index = 0
        Me.MenuItem44.Text = "一般居室"
        '
        'MenuItem47
        '
        Me.MenuItem47.Index = 1
        Me.MenuItem47.Text = "小区画が1つ"
        '
        'MenuItem46
        '
        Me.MenuItem46.Index = 2
        Me.MenuItem46.Text = "小区画が連続"
        '
        'MenuItem45
        '
        Me.MenuItem45.Index = 3
        Me.MenuItem45.Text = "細長い部屋"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 4
        Me.MenuItem39.Text = "-"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 5
        Me.MenuItem28.Text = "自動計算"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 6
        Me.MenuItem35.Text = "結果編集"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 7
        Me.MenuItem30.Text = "600㎡警報表示"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 8
        Me.MenuItem31.Text = "1000㎡警報表示"
        '
        'MenuItem41
        '
        Me.MenuItem41.Index = 9
        Me.MenuItem41.Text = "-"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 10
        Me.MenuItem33.Text = "入力クリアー"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 20)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "データNO"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(80, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(48, 19)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "1"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(136, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 20)
        Me.Label1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "現場名称"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(80, 36)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(248, 20)
        Me.ComboBox4.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "部屋名称"
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(80, 64)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(248, 20)
        Me.ComboBox5.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 20)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "間口(m)"
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(80, 92)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(80, 20)
        Me.ComboBox9.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(168, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 20)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "奥行(m)"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(248, 92)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(80, 20)
        Me.ComboBox10.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 20)
        Me.Label2.TabIndex = 11
        Me.Label2.Visible = False
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(168, 120)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(72, 20)
        Me.ComboBox12.TabIndex = 12
        Me.ComboBox12.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(248, 118)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 24)
        Me.Button3.TabIndex = 13
        Me.Button3.Text = "検索"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 20)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "天井高さ"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(80, 150)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(248, 20)
        Me.ComboBox2.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 20)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "梁の高さ"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(80, 178)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(248, 20)
        Me.ComboBox3.TabIndex = 17
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 20)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "面積/感知/台数"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(80, 206)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(80, 19)
        Me.TextBox6.TabIndex = 19
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(168, 206)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(72, 19)
        Me.TextBox3.TabIndex = 20
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(248, 206)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(80, 19)
        Me.TextBox7.TabIndex = 21
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10})
        Me.GroupBox1.Location = New System.Drawing.Point(340, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 108)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.Text = "感知器の種類"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(8, 16)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(128, 26)
        Me.Button5.TabIndex = 23
        Me.Button5.Text = "煙感知器"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(144, 16)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(128, 26)
        Me.Button6.TabIndex = 24
        Me.Button6.Text = "差動スポット"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(8, 46)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(128, 26)
        Me.Button7.TabIndex = 25
        Me.Button7.Text = "定温スポット"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(144, 46)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(128, 26)
        Me.Button8.TabIndex = 26
        Me.Button8.Text = "定温防水スポット"
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(8, 76)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(128, 26)
        Me.Button9.TabIndex = 27
        Me.Button9.Text = "補償スポット"
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(144, 76)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(128, 26)
        Me.Button10.TabIndex = 28
        Me.Button10.Text = "熱アナログ"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton1, Me.RadioButton2, Me.RadioButton3, Me.RadioButton4})
        Me.GroupBox3.Location = New System.Drawing.Point(340, 120)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(160, 72)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.Text = "感知器の種別"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(64, 20)
        Me.RadioButton1.TabIndex = 30
        Me.RadioButton1.Text = "特種"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(80, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(64, 20)
        Me.RadioButton2.TabIndex = 31
        Me.RadioButton2.Text = "1種"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 42)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(64, 20)
        Me.RadioButton3.TabIndex = 32
        Me.RadioButton3.Text = "2種"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(80, 42)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(64, 20)
        Me.RadioButton4.TabIndex = 33
        Me.RadioButton4.Text = "3種"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadioButton5, Me.RadioButton6})
        Me.GroupBox2.Location = New System.Drawing.Point(508, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(112, 72)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.Text = "対象物"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 18)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(96, 20)
        Me.RadioButton5.TabIndex = 35
        Me.RadioButton5.Text = "耐火"
        Me.RadioButton5.Checked = True
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(8, 42)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(96, 20)
        Me.RadioButton6.TabIndex = 36
        Me.RadioButton6.Text = "その他"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 236)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(612, 20)
        Me.Label16.TabIndex = 37
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 264)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 28)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "計算"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(96, 264)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 28)
        Me.Button4.TabIndex = 39
        Me.Button4.Text = "次の計算"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(184, 264)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 28)
        Me.Button11.TabIndex = 40
        Me.Button11.Text = "結果クリアー"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(272, 264)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 28)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "呼出し"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(360, 264)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(80, 28)
        Me.Button13.TabIndex = 42
        Me.Button13.Text = "前へ"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(448, 264)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 28)
        Me.Button12.TabIndex = 43
        Me.Button12.Text = "次へ"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label9, Me.TextBox8, Me.Button14, Me.Button15, Me.Button16, Me.Label14, Me.TextBox9, Me.Label17, Me.ComboBox1, Me.Label18, Me.ComboBox6, Me.Label19, Me.ComboBox7, Me.Label21, Me.ComboBox8, Me.Label12, Me.Button17, Me.Button18, Me.Button19})
        Me.GroupBox4.Location = New System.Drawing.Point(648, 8)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(272, 300)
        Me.GroupBox4.TabIndex = 44
        Me.GroupBox4.Text = "データベース編集"
        Me.GroupBox4.Visible = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(256, 20)
        Me.Label9.TabIndex = 45
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(8, 40)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(56, 19)
        Me.TextBox8.TabIndex = 46
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(72, 38)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 24)
        Me.Button14.TabIndex = 47
        Me.Button14.Text = "移動"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(136, 38)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 24)
        Me.Button15.TabIndex = 48
        Me.Button15.Text = "前へ"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(200, 38)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 24)
        Me.Button16.TabIndex = 49
        Me.Button16.Text = "次へ"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 20)
        Me.Label14.TabIndex = 50
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(96, 72)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(168, 20)
        Me.TextBox9.TabIndex = 51
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 100)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 20)
        Me.Label17.TabIndex = 52
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(96, 100)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox1.TabIndex = 53
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(8, 128)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 20)
        Me.Label18.TabIndex = 54
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(96, 128)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox6.TabIndex = 55
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(8, 156)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 20)
        Me.Label19.TabIndex = 56
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(96, 156)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox7.TabIndex = 57
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 184)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 20)
        Me.Label21.TabIndex = 58
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(96, 184)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(168, 20)
        Me.ComboBox8.TabIndex = 59
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 212)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(256, 44)
        Me.Label12.TabIndex = 60
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(8, 264)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(80, 28)
        Me.Button17.TabIndex = 61
        Me.Button17.Text = "書込み"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(96, 264)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(80, 28)
        Me.Button18.TabIndex = 62
        Me.Button18.Text = "クリアー"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(184, 264)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(80, 28)
        Me.Button19.TabIndex = 63
        Me.Button19.Text = "閉じる"
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 302)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1, Me.StatusBarPanel2})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(632, 22)
        Me.StatusBar1.TabIndex = 64
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Width = 316
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Width = 316
        '
        'Form4
        '
        Me.ClientSize = New System.Drawing.Size(632, 324)
        Me.ContextMenu = Me.ContextMenu1
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.StatusBar1, Me.GroupBox4, Me.Button12, Me.Button13, Me.Button1, Me.Button11, Me.Button4, Me.Button2, Me.Label16, Me.GroupBox2, Me.GroupBox3, Me.GroupBox1, Me.TextBox7, Me.TextBox3, Me.TextBox6, Me.Label8, Me.ComboBox3, Me.Label6, Me.ComboBox2, Me.Label5, Me.Button3, Me.ComboBox12, Me.Label2, Me.ComboBox10, Me.Label13, Me.ComboBox9, Me.Label11, Me.ComboBox5, Me.Label3, Me.ComboBox4, Me.Label4, Me.Label1, Me.TextBox1, Me.Label20})
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "Form4"
        Me.Text = "火災報知計算"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
