' Loads stored cable calculation records into the form and reads them in from an Excel worksheet.
' EXHIRAKU copies up to 40 columns of each data row of the chosen sheet into the shared EE table,
' using the row count kept in DD(53,2), and the sheet menu items set SHEETNAME before calling it.
' KEKKAHYOUJIDA then shows the record whose number is in TextBox1, writing its fields into the
' controls and into DD slots such as the load unit DD(73,2), the laying method DD(65,2) and the
' protection kind DD(52,2). Button21 and Button22 step that number and redisplay. The remaining
' handlers toggle display options stored in DD, show reference pictures, or offer to open the
' manual.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Series count of the shown record, taken from column 27 of its EE row.
    ''' </summary>
    Dim KK As Single  '最終確認用の直列用
    ''' <summary>
    ''' Parallel count of the shown record, taken from column 28 of its EE row.
    ''' </summary>
    Dim KKKAN As Single '最終確認用の並列用
    ''' <summary>
    ''' Holds Val of TextBox2 in Button13_Click so that a zero or non-numeric entry can be refused.
    ''' </summary>
    Dim KARIC As Single  'データを正しくする為使用
    ''' <summary>
    ''' Worksheet name read by EXHIRAKU; each sheet menu handler sets it before the call.
    ''' </summary>
    Dim SHEETNAME As String
    ''' <summary>
    ''' These three hold the last three, first two and first three characters of ComboBox4 as it
    ''' stood before KEKKAHYOUJIDA replaces it with the record's cable type.
    ''' </summary>
    Dim NURYOKUR As String
    Dim NURYOKUT As String
    Dim NURYOKUL As String

    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button

    ''' <summary>
    ''' Shows record number TextBox1 from EE on the form. Order matters: the subcategory blocks run
    ''' first, then the record's own size, load and cable fields overwrite what they set, and the
    ''' RACK/PIPE block overwrites ComboBox5 once more, so the last writer of each control wins.
    ''' </summary>
    Private Sub KEKKAHYOUJIDA()

        Me.Width = 640   '幅
        Me.Height = 528  '高さ
        GroupBox4.Visible = True

        ' CInt raises an error if TextBox1 holds non-numeric text.
        DATANO = CInt(TextBox1.Text)

        ComboBox10.Text = EE(DATANO, 2) ' 大分類
        Label27.Text = EE(DATANO, 3) ' 小分類

        ' DD columns 2, 3, 4, 6 and 5 each describe one subcategory. The one whose row 3 name
        ' equals the record's subcategory copies its input size (row 4), length (row 5) and direct
        ' size (row 8) into the controls, records itself in DD(2,2), and checks its menu item
        ' after MOODOFF.
        If Label27.Text = DD(3, 2) Then
            ComboBox12.Text = ""
            ComboBox12.Visible = True
            DD(2, 2) = DD(3, 2)
            Label27.Text = DD(3, 2)
            ComboBox1.Text = DD(4, 2)   '入力サイズ
            ComboBox12.Text = DD(5, 2)  '長さ

            ComboBox5.Text = DD(8, 2)           'サイズ直接選定

            MOODOFF()
            MenuItem18.Checked = True
        End If

        If Label27.Text = DD(3, 3) Then
            ComboBox12.Text = ""
            ComboBox12.Visible = True
            DD(2, 2) = DD(3, 3)
            Label27.Text = DD(3, 3)
            ComboBox1.Text = DD(4, 3)   '入力サイズ
            ComboBox12.Text = DD(5, 3)  '長さ

            ComboBox5.Text = DD(8, 3)           'サイズ直接選定

            MOODOFF()
            MenuItem19.Checked = True
        End If

        If Label27.Text = DD(3, 4) Then
            ComboBox12.Text = ""
            ComboBox12.Visible = True
            DD(2, 2) = DD(3, 4)
            Label27.Text = DD(3, 4)
            ComboBox1.Text = DD(4, 4)   '入力サイズ
            ComboBox12.Text = DD(5, 4)  '長さ

            ComboBox5.Text = DD(8, 4)           'サイズ直接選定

            MOODOFF()
            MenuItem20.Checked = True
        End If

        ' Column 6 also shows Label10, which the column 5 block below hides.
        If Label27.Text = DD(3, 6) Then
            Label10.Visible = True
            ComboBox12.Text = ""
            ComboBox12.Visible = True
            DD(2, 2) = DD(3, 6)
            Label27.Text = DD(3, 6)
            ComboBox1.Text = DD(4, 6)   '入力サイズ
            ComboBox12.Text = DD(5, 6)  '長さ

            ComboBox5.Text = DD(8, 6)           'サイズ直接選定

            MOODOFF()
            MenuItem21.Checked = True
        End If

        ' Column 5 has no length field. A KW load unit is switched to KVA, the length controls are
        ' hidden, and its length row is fixed at "1".
        If Label27.Text = DD(3, 5) Then
            If DD(73, 2) = "KW" Then
                DD(73, 2) = "KVA"
                Label9.Text = "負荷(KVA)"
            End If
            Label10.Visible = False
            ComboBox12.Text = ""
            ComboBox12.Visible = False
            DD(2, 2) = DD(3, 5)
            Label27.Text = DD(3, 5)
            ComboBox1.Text = DD(4, 5)   '入力サイズ
            ComboBox5.Text = DD(8, 5)           'サイズ直接選定
            MOODOFF()
            MenuItem22.Checked = True
            DD(5, 5) = "1"
        End If

        ' Overrides the input size just taken from DD with the record's own size.
        ComboBox1.Text = EE(DATANO, 4) 'サイズ
        DD(51, 2) = EE(DATANO, 5)


        Label22.Text = EE(DATANO, 5) 'ｃｏｓθ'

        ' The load unit follows which column is filled. Column 6 gives KW, with the length taken
        ' from column 7. Otherwise column 8 gives KVA. Otherwise the load is taken in amperes from
        ' column 13, the same column that fills TextBox11 below. Example: with columns 6 and 8
        ' both empty and column 13 = 30, the unit is A and the load is 30.
        If EE(DATANO, 6) <> "" Then
            DD(73, 2) = "KW" '負荷記録
            Label9.Text = "負荷(KW)"
            ComboBox11.Text = EE(DATANO, 6) '負荷記録

            Label10.Visible = True
            ComboBox12.Visible = True

            ComboBox12.Text = EE(DATANO, 7) 'EEの負荷内容をコピー

        ElseIf EE(DATANO, 8) <> "" Then
            DD(73, 2) = "KVA" '負荷記録
            Label9.Text = "負荷(KVA)"
            ComboBox11.Text = EE(DATANO, 8) '負荷記録
            Label10.Visible = False
            ComboBox12.Visible = False

        ElseIf EE(DATANO, 6) = "" And EE(DATANO, 8) = "" Then
            DD(73, 2) = "A" '負荷記録
            Label9.Text = "負荷(A)"
            ComboBox11.Text = EE(DATANO, 13) '負荷記録
            Label10.Visible = False
            ComboBox12.Visible = False

        End If

        ' These run before ComboBox4 is replaced from column 9. When reached from Button21 or
        ' Button22, ComboBox4 was just cleared, so all three are empty strings.
        NURYOKUR = Microsoft.VisualBasic.Right(ComboBox4.Text, 3)
        NURYOKUT = Microsoft.VisualBasic.Left(ComboBox4.Text, 2)
        NURYOKUL = Microsoft.VisualBasic.Left(ComboBox4.Text, 3)

        ' An empty column 9 leaves ComboBox4 as it was and only asks the user to choose a cable
        ' type.
        If EE(DATANO, 9) <> "" Then
            ComboBox4.Text = EE(DATANO, 9) 'ケーブルの種類


        ElseIf EE(DATANO, 9) = "" Then
            MsgBox("ケーブルの種類を選択して下さい。")

        End If

        TextBox10.Text = EE(DATANO, 10) '許容電流
        ComboBox5.Text = EE(DATANO, 11) '選定サイズ
        ComboBox3.Text = EE(DATANO, 12) '施工方法
        TextBox11.Text = EE(DATANO, 13) '敷設補正係数
        DD(65, 2) = EE(DATANO, 15) '内容
        ' RACK and PIPE switch the paired menu checks, the picture and the title. They also
        ' replace the selected size from column 11 with Val of DD(67,2) or DD(68,2). Val keeps
        ' only a leading number, so "38sq" becomes 38 and non-numeric text becomes 0. Any other
        ' value keeps column 11's size.
        If DD(65, 2) = "RACK" Then

            MenuItem2.Checked = True '初期読込みをチェックする
            MenuItem51.Checked = True
            MenuItem1.Checked = False '初期読込みをチェックする
            MenuItem52.Checked = False
            ComboBox5.Text = Val(DD(67, 2))           'サイズ直接選定

            PictureBox1.Image = Nothing
            PictureBox1.Image = PictureBox3.Image
            Me.Text = "電圧降下計算・ケーブルラック by jaldavex(有)"
        ElseIf DD(65, 2) = "PIPE" Then
            MenuItem1.Checked = True '初期読込みをチェックする
            MenuItem52.Checked = True
            MenuItem2.Checked = False '初期読込みをチェックする
            MenuItem51.Checked = False
            ComboBox5.Text = Val(DD(68, 2))           'サイズ直接選定

            PictureBox1.Image = Nothing
            PictureBox1.Image = PictureBox2.Image
            Me.Text = "電圧降下計算・配管 by jaldavex(有)"
        End If

        Label36.Text = EE(DATANO, 16) '本数
        Label37.Text = EE(DATANO, 17) 'cosθ
        Label34.Text = EE(DATANO, 18) '補正係数Ｋ
        Label35.Text = EE(DATANO, 19) '電圧降下係数e
        ComboBox8.Text = EE(DATANO, 20) '使用ケーブル１本最大溶接断面サイズ
        ComboBox9.Text = EE(DATANO, 21) '予備接地線サイズ
        TextBox6.Text = EE(DATANO, 22) '許容電流　予備接地線サイズ時
        ComboBox6.Text = Trim(EE(DATANO, 23)) 'アウトレットボックスのサイズ
        ComboBox7.Text = Trim(EE(DATANO, 24)) '１４㎜使用や予備
        TextBox13.Text = EE(DATANO, 25) '祝の取り方
        TextBox14.Text = EE(DATANO, 26) '祝の取り方
        KK = EE(DATANO, 27) '直列数
        KKKAN = EE(DATANO, 28) '並列数
        Label19.Text = EE(DATANO, 29) '直列数計算式
        Label20.Text = EE(DATANO, 30) '並列数計算式
        Label24.Text = EE(DATANO, 31) '経由地
        ' Re-records the subcategory as the stored location, because a matching block above may
        ' have set DD(2,2) from the DD table instead.
        DD(2, 2) = Label27.Text    '記録の場所

        DD(52, 2) = EE(DATANO, 32)  '保護方法を記録する

        TextBox2.Text = EE(DATANO, 33)

        ' The protection kind decides which of Button19 and Button20 gets the 255,128,128 color
        ' and which colour routine runs. Any value other than 耐火 or 一般, including an empty one, is
        ' stored back as 一般.
        If DD(52, 2) = "耐火" Then

            ComboBox10.Focus()
            TextBox2.Text = "耐火ケーブルの種類を選択して下さい。"
            StatusBar1.Panels(0).Text = "耐火ケーブルの種類を選択して下さい。"
            Button19.BackColor = Color.FromArgb(255, 128, 128)
            Button20.BackColor = Color.FromArgb(244, 244, 244)
            KIIRO()

        ElseIf DD(52, 2) = "一般" Then

            ComboBox10.Focus()
            TextBox2.Text = "一般ケーブルの種類を選択して下さい。"
            StatusBar1.Panels(0).Text = "一般ケーブルの種類を選択して下さい。"
            Button20.BackColor = Color.FromArgb(255, 128, 128)
            Button19.BackColor = Color.FromArgb(244, 244, 244)
            MIZUIRO()
        Else

            DD(52, 2) = "一般"
            ComboBox10.Focus()
            TextBox2.Text = "一般ケーブルの種類を選択して下さい。"
            StatusBar1.Panels(0).Text = "一般ケーブルの種類を選択して下さい。"
            Button20.BackColor = Color.FromArgb(255, 128, 128)
            Button19.BackColor = Color.FromArgb(244, 244, 244)
            MIZUIRO()

        End If
    End Sub




    ''' <summary>
    ''' Next record. ComboBox4 is cleared first, so KEKKAHYOUJIDA starts from an empty cable type.
    ''' TextBox1.Text + 1 converts the text to a number, so "3" becomes 4.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ComboBox4.Text = "" '電線サイズの正しさを判断してる
        TextBox1.Text = TextBox1.Text + 1
        SETTEICHEK()

        KEKKAHYOUJIDA()
    End Sub


    ''' <summary>
    ''' Previous record. At record 1 nothing happens, so this button never moves below 1. The
    ''' comparison is numeric, so "01" also counts as 1.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        If TextBox1.Text = 1 Then

        Else
            ComboBox4.Text = "" '電線サイズの正しさを判断してる
            TextBox1.Text = TextBox1.Text - 1
            SETTEICHEK()

            KEKKAHYOUJIDA()
        End If

    End Sub

    ''' <summary>
    ''' Shows the database name kept in DD(1,2).
    ''' </summary>
    Private Sub MenuItem60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem60.Click

        TextBox2.Text = "このデータベースは" + DD(1, 2)

    End Sub

    ''' <summary>
    ''' Starts editing the row count used by EXHIRAKU: shows the register and cancel buttons and
    ''' puts the current value of DD(53,2) into TextBox2.
    ''' </summary>
    Private Sub MenuItem112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem112.Click

        Button13.Visible = True
        Button16.Visible = True
        TextBox2.Text = ""
        TextBox2.Text = "現在" + Trim(DD(53, 2)) + "行の設定です、この文字を消して行数を入力後「登録」をクリック"

    End Sub

    ''' <summary>
    ''' Val reads only the leading number, so an entry of "25" or "25行" gives 25, while prompt text
    ''' left unchanged gives 0 and is refused. The trimmed text itself, not the number, goes into
    ''' DD(53,2), and EXHIRAKU applies Val to it again.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        KARIC = Val(TextBox2.Text)
        If KARIC = 0 Then
            TextBox2.Text = "ここには数値のみを入力して下さい。"
        Else
            DD(53, 2) = Trim(TextBox2.Text)
            TextBox2.Text = ""
            Button13.Visible = False
            Button16.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Cancels the row count edit and leaves DD(53,2) unchanged.
    ''' </summary>
    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        TextBox2.Text = ""
        Button13.Visible = False
        Button16.Visible = False
    End Sub

    ''' <summary>
    ''' Each reference view sets MEMOG and calls KULIA before swapping the title and picture; the
    ''' MenuItem130, MenuItem131 and MenuItem125 handlers follow the same order.
    ''' </summary>
    Private Sub MenuItem113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem113.Click
        MEMOG = "計算式"
        KULIA()
        Me.Text = "降下率表を表示 by jaldavex(有)"
        PictureBox1.Image = PictureBox7.Image
        MsgBox("６０ｍ以下で電気事業者より供給を受ける場合は２％以下" + vbCrLf + vbCrLf + "６０ｍ以下で自家用電気設備より供給を受ける場合は３％以下", MsgBoxStyle.Information, )
    End Sub


    Private Sub MenuItem130_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem130.Click
        MEMOG = "計算式"
        KULIA()
        Me.Text = "Ｃ，Ｄ種接地線サイズ表 by jaldavex(有)"
        PictureBox1.Image = PictureBox10.Image
    End Sub

    Private Sub MenuItem131_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem131.Click
        MEMOG = "計算式"
        KULIA()
        Me.Text = "ボンド線サイズ表 by jaldavex(有)"
        PictureBox1.Image = PictureBox11.Image

    End Sub

    ''' <summary>
    ''' MenuItem121 and MenuItem122 are kept as a pair with opposite checks. A checked 121 means
    ''' 露出保護 in DD(57,2), with ComboBox8, ComboBox9, TextBox6 and their labels hidden. A checked 122
    ''' means 保護なし, with those controls shown and the two combo boxes emptied. Clicking either item
    ''' flips to the other state.
    ''' </summary>
    Private Sub MenuItem121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem121.Click
        If MenuItem121.Checked = True Then
            MenuItem121.Checked = False
            MenuItem122.Checked = True
            PictureBox4.Visible = True
            ComboBox8.Visible = True
            ComboBox9.Visible = True
            ComboBox8.Text = ""
            ComboBox9.Text = ""
            Label23.Visible = True
            Label25.Visible = True
            Label31.Visible = True
            Label32.Visible = True
            TextBox6.Visible = True

            DD(57, 2) = "保護なし"
            StatusBar1.Panels(0).Text = "保護なし"

        ElseIf MenuItem121.Checked = False Then
            MenuItem121.Checked = True
            MenuItem122.Checked = False
            PictureBox4.Visible = False
            ComboBox8.Visible = False
            ComboBox9.Visible = False
            Label23.Visible = False
            Label25.Visible = False
            Label31.Visible = False
            Label32.Visible = False
            TextBox6.Visible = False

            DD(57, 2) = "露出保護"
            StatusBar1.Panels(0).Text = "露出保護"


        End If

    End Sub

    Private Sub MenuItem122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem122.Click
        ' TAIKA runs before the toggle, whichever way the toggle goes.
        TAIKA()
        If MenuItem122.Checked = True Then
            MenuItem122.Checked = False
            MenuItem121.Checked = True
            PictureBox4.Visible = False
            ComboBox8.Visible = False
            ComboBox9.Visible = False
            Label23.Visible = False
            Label25.Visible = False
            Label31.Visible = False
            Label32.Visible = False
            TextBox6.Visible = False
            DD(57, 2) = "露出保護"
            StatusBar1.Panels(0).Text = "露出保護"

        ElseIf MenuItem122.Checked = False Then
            MenuItem122.Checked = True
            MenuItem121.Checked = False
            PictureBox4.Visible = True
            ComboBox8.Visible = True
            ComboBox9.Visible = True
            ComboBox8.Text = ""
            ComboBox9.Text = ""
            Label23.Visible = True
            Label25.Visible = True
            Label31.Visible = True
            Label32.Visible = True
            TextBox6.Visible = True

            DD(57, 2) = "保護なし"
            StatusBar1.Panels(0).Text = "保護なし"


        End If

    End Sub

    ''' <summary>
    ''' Shows the ComboBox13 chooser holding the current value of DD(59,2). Items is cleared first,
    ''' so opening it again does not duplicate the fixed list of 1 to 100.
    ''' </summary>
    Private Sub MenuItem124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem124.Click

        Button15.Visible = True
        Label26.Visible = True
        ComboBox13.Visible = True

        ComboBox13.Items.Clear()
        ComboBox13.Text = DD(59, 2)
        With ComboBox13
            .Items.Add(1)
            .Items.Add(2)
            .Items.Add(3)
            .Items.Add(5)
            .Items.Add(7)
            .Items.Add(10)
            .Items.Add(20)
            .Items.Add(30)
            .Items.Add(40)
            .Items.Add(50)
            .Items.Add(60)
            .Items.Add(70)
            .Items.Add(80)
            .Items.Add(90)
            .Items.Add(100)
        End With

    End Sub

    Private Sub MenuItem125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem125.Click
        MEMOG = "計算式"
        KULIA()
        Me.Text = "ケーブルラックの耐火遮へいを表示 by jaldavex(有)"
        PictureBox1.Image = PictureBox9.Image

        MsgBox("ケーブルラックの耐火遮へい参考画像です。" + vbCrLf + vbCrLf + "Ⅰ又はⅡの方法で施工します。" + vbCrLf + vbCrLf + _
        "25mmの珪酸カルシュウム板で保護します。" + vbCrLf + vbCrLf + "施工性とスペースが関係します。", MsgBoxStyle.Information, )


    End Sub

    ''' <summary>
    ''' Toggles the check and stores 表示 or 非表示 in DD(71,2); MenuItem128 does the same for DD(69,2).
    ''' </summary>
    Private Sub MenuItem127_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem127.Click
        If MenuItem127.Checked = False Then

            MenuItem127.Checked = True
            DD(71, 2) = "表示"

        ElseIf MenuItem127.Checked = True Then
            MenuItem127.Checked = False
            DD(71, 2) = "非表示"


        End If


    End Sub

    Private Sub MenuItem128_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem128.Click
        If MenuItem128.Checked = False Then

            MenuItem128.Checked = True
            DD(69, 2) = "表示"

        ElseIf MenuItem128.Checked = True Then
            MenuItem128.Checked = False
            DD(69, 2) = "非表示"

        End If

    End Sub

    ''' <summary>
    ''' Label25, Label23, PictureBox4, Label6, Label8 and Label26 all ask with a Yes/No box whose
    ''' answer is kept in ret, and they call TORISETU only on Yes.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        ret = MsgBox("取扱い説明書を開きますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "取扱い説明書を開く")
        If ret = vbYes Then
            ' はいを選択した時の処理
            TORISETU()
        End If
    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        ret = MsgBox("取扱い説明書を開きますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "取扱い説明書を開く")
        If ret = vbYes Then
            ' はいを選択した時の処理
            TORISETU()
        End If

    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ret = MsgBox("取扱い説明書を開きますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "取扱い説明書を開く")
        If ret = vbYes Then
            TORISETU()
        End If
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        ret = MsgBox("取扱い説明書を開きますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "取扱い説明書を開く")
        If ret = vbYes Then
            ' はいを選択した時の処理
            TORISETU()
        End If

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click
        ret = MsgBox("取扱い説明書を開きますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "取扱い説明書を開く")
        If ret = vbYes Then
            ' はいを選択した時の処理
            TORISETU()
        End If
    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        ret = MsgBox("取扱い説明書を開きますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "取扱い説明書を開く")
        If ret = vbYes Then
            ' はいを選択した時の処理
            TORISETU()
        End If
    End Sub

    ''' <summary>
    ''' Reads the chosen worksheet into EE. On Error sends any runtime failure, such as no sheet
    ''' named SHEETNAME or a file Excel cannot open, to EXERA. EXERA clears the references, restores
    ''' the cursor and shows the error while the form is dimmed to 0.7 opacity.
    ''' </summary>
    Private Sub EXHIRAKU()
        On Error GoTo EXERA
        Me.Width = 640   '幅
        Me.Height = 528  '高さ
        StatusBar1.Panels(1).Text = "エクセルを開く準備中"
        i = 2

        Dim objXL As Excel.Application
        Dim objWorkBook1 As Object

        With OpenFileDialog1
            .CheckFileExists = True
            'ダイアログを閉じる前に現在のディレクトリを復元する
            .RestoreDirectory = True
            '［読み取り専用ファイルとして開く］チェックボックスをオンにする
            .ReadOnlyChecked = True
            'ダイアログボックスに［読み取り専用ファイルとして開く］チェックボックスを表示する
            .ShowReadOnly = True

            .Filter = "すべてのファイル(*.*)|*.*|xlsファイル(*.xls)|*.xls"
            ' Index 2 preselects the xls filter; the first entry lists all files.
            .FilterIndex = 2

            Me.Cursor = Cursors.WaitCursor

            'ダイアログを表示する
            If .ShowDialog() = DialogResult.OK Then

                ' The extension match ignores case, so a file ending in ".XLS" is read as well.
                If LCase(System.IO.Path.GetExtension(.FileName)) = ".xls" Then

                    Dim filePath As String

                    filePath = .FileName

                    'Excelオブジェクトを生成する
                    objXL = CreateObject("Excel.Application")
                    objWorkBook1 = objXL.Workbooks.Open(filePath)

                    Dim cell As Excel.Range

                    StatusBar1.Panels(1).Text = "エクセル計算結果データ読込み中"
                    '行
                    For ny = 1 To Val(DD(53, 2))

                        '列
                        For nx = 1 To 40 '列
                            ' Sheet row ny+2 goes to EE row ny, so data starts at sheet row 3 for
                            ' ny = 1 and the two rows above it are skipped; columns 1 to 40 map
                            ' one to one. The row count is Val(DD(53,2)), so a count of 0 or
                            ' non-numeric text reads no rows.
                            cell = objWorkBook1.Worksheets(SHEETNAME).Cells(ny + 2, nx)

                            EE(ny, nx) = cell.Value
                        Next nx


                    Next ny

                    StatusBar1.Panels(1).Text = "エクセルの読込みを完了しました。"
                    MsgBox("エクセル計算結果データ読込み完了しました。", MsgBoxStyle.Information, )

                End If

            End If

        End With

        ' These lines also run when the dialog is cancelled or the file is not .xls, so
        ' KEISANKEKKAON is then called with EE unchanged.
        MenuItem79.Checked = True
        MenuItem80.Checked = True

        KEISANKEKKAON()

' Normal exit: drops the Excel references and restores the cursor. Exit Sub keeps control from
' falling into EXERA.
EXUPA:
        objXL = Nothing
        objWorkBook1 = Nothing
        Me.Cursor = Cursors.Default
        Exit Sub

EXERA:
        objXL = Nothing
        objWorkBook1 = Nothing
        Me.Cursor = Cursors.Default
        Me.Opacity = 0.7  '透明度
        MsgBox("エクセルファイル(計算結果)読込みでエラーが発生しました。", MsgBoxStyle.Critical, )
        Me.Opacity = 1  '透明度

    End Sub

    ''' <summary>
    ''' Each sheet item sets SHEETNAME first, because EXHIRAKU reads it while copying cells.
    ''' </summary>
    Private Sub MenuItem133_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem133.Click
        SHEETNAME = "Sheet1"

        EXHIRAKU()

    End Sub

    Private Sub MenuItem134_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem134.Click
        SHEETNAME = "Sheet2"

        EXHIRAKU()

    End Sub

    Private Sub MenuItem135_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem135.Click
        SHEETNAME = "Sheet3"

        EXHIRAKU()
    End Sub

    Private Sub MenuItem136_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem136.Click

        ' InputBox returns an empty string on cancel, so both cancel and a blank name stop before
        ' any file dialog.
        SHEETNAME = Trim(InputBox("シート名称を入力してください。"))

        If SHEETNAME = "" Then
            Exit Sub
        End If

        EXHIRAKU()

    End Sub


End Class
