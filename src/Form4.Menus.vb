' Holds Form4's menu, closing and record-editor handlers, which all work on shared state: the DD
' table, the current row nn and the mode strings KEISANMOOD and SOUSAD. Each of three pairs of
' menu items selects one calculation mode, keeps its partner checked and the other items
' unchecked, then calls shokisettei and retitles the form. Closing auto-saves through JIDOUHOZON
' and offers Excel output. MenuItem13 loads records 1 to 110 of a .kaz file into DD. The editor
' buttons move nn through DD, show that row's five columns, and call LABELU to relabel the fields
' by row range; only Button17 writes edits back.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    '*******************************************************
    '共用変数宣言（ユーザー登録データベース用）
    '*******************************************************
    'DD(0, 1),(0, 2),(0, 3),(0, 4),(0, 5)
    'は設定名称・使用しません。１～300で設計してください。
    ''' <summary>
    ''' Record counter for the file loader. It holds 111 after a full load of 110 records.
    ''' </summary>
    Dim pos As Integer
    ''' <summary>
    ''' Buffer for one fixed-length KAHOUDATA record; its length, taken with Len, sets the record
    ''' size when the file is opened in Random mode.
    ''' </summary>
    Dim KAHOU As KAHOUDATA

    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' Sets KEISANMOOD to "B" and keeps MenuItem46 checked with it. The setup inside the If runs
    ''' only when the item was unchecked, so clicking the active mode again skips it.
    ''' </summary>
    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        'Ａタイプ計算方式に変更
        If MenuItem37.Checked = False Then
            ' The two items of a mode move together and every other mode item is cleared, so the
            ' menu never shows two modes checked at once.
            MenuItem37.Checked = True
            MenuItem46.Checked = True
            KEISANMOOD = "B"
            MenuItem14.Checked = False
            MenuItem38.Checked = False
            MenuItem40.Checked = False
            MenuItem44.Checked = False
            MenuItem45.Checked = False
            MenuItem47.Checked = False

            ' Mode B clears, hides and relabels the same controls that mode A shows, so Label2 and
            ' ComboBox12 appear only in mode A.
            Label2.Text = ""
            Label16.Text = "小区画計算を解除しました。"
            'アクティブセルを表示する場合
            Label2.Visible = False
            ComboBox12.Visible = False
            SOUSAD = "計算解除"
            Label11.Text = "間口(m)"
            Label13.Text = "奥行(m)"
        End If

        ' Runs even when the item was already checked, so a repeat click still re-runs the initial
        ' setup and resets the title and status panel.
        shokisettei()
        Me.Text = "小区画が連続計算 by サンプル設計(有)"
        StatusBar1.Panels(0).Text = "小区画が連続計算"
    End Sub

    ''' <summary>
    ''' Mirror of MenuItem37_Click with the roles of 37 and 46 swapped; both set KEISANMOOD to "B".
    ''' </summary>
    Private Sub MenuItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem46.Click
        'Ａタイプ計算方式に変更
        If MenuItem46.Checked = False Then
            MenuItem46.Checked = True
            MenuItem37.Checked = True
            KEISANMOOD = "B"
            MenuItem14.Checked = False
            MenuItem38.Checked = False
            MenuItem40.Checked = False
            MenuItem44.Checked = False
            MenuItem45.Checked = False
            MenuItem47.Checked = False
            Label2.Text = ""
            Label16.Text = "小区画計算を解除しました。"
            'アクティブセルを表示する場合
            Label2.Visible = False
            ComboBox12.Visible = False
            SOUSAD = "計算解除"
            Label11.Text = "間口(m)"
            Label13.Text = "奥行(m)"
        End If

        shokisettei()
        Me.Text = "小区画が連続計算 by サンプル設計(有)"
        StatusBar1.Panels(0).Text = "小区画が連続計算"
    End Sub

    ''' <summary>
    ''' Sets KEISANMOOD to "C" with MenuItem45 as its partner. It also relabels the two size inputs,
    ''' so Label11 and Label13 no longer ask for width and depth in metres.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        'B計算方式3m未満に変更
        If MenuItem38.Checked = False Then
            MenuItem38.Checked = True
            MenuItem45.Checked = True
            KEISANMOOD = "C"
            MenuItem37.Checked = False
            MenuItem14.Checked = False
            MenuItem40.Checked = False
            MenuItem44.Checked = False
            MenuItem46.Checked = False
            MenuItem47.Checked = False
            Label2.Text = ""
            Label16.Text = "小区画計算を解除しました。"
            'アクティブセルを表示する場合
            Label2.Visible = False
            ComboBox12.Visible = False
            SOUSAD = "計算解除"
            ' These captions change what the user is asked to type into the two inputs for this
            ' mode, and shokisettei below then runs with them in place.
            Label11.Text = "間口3m未満"
            Label13.Text = "歩行距離ｍ"
        End If

        shokisettei()

        Me.Text = "細長い部屋計算 by サンプル設計(有)"
        StatusBar1.Panels(0).Text = "細長い部屋計算"
    End Sub

    ''' <summary>
    ''' Mirror of MenuItem38_Click with 38 and 45 swapped; both set KEISANMOOD to "C".
    ''' </summary>
    Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
        'B計算方式3m未満に変更
        If MenuItem45.Checked = False Then
            MenuItem45.Checked = True
            MenuItem38.Checked = True
            KEISANMOOD = "C"
            MenuItem37.Checked = False
            MenuItem14.Checked = False
            MenuItem40.Checked = False
            MenuItem44.Checked = False
            MenuItem46.Checked = False
            MenuItem47.Checked = False
            Label2.Text = ""
            Label16.Text = "小区画計算を解除しました。"
            'アクティブセルを表示する場合
            Label2.Visible = False
            ComboBox12.Visible = False
            SOUSAD = "計算解除"
            Label11.Text = "間口3m未満"
            Label13.Text = "歩行距離ｍ"
        End If

        shokisettei()
        Me.Text = "細長い部屋計算 by サンプル設計(有)"
        StatusBar1.Panels(0).Text = "細長い部屋計算"
    End Sub

    ''' <summary>
    ''' Sets KEISANMOOD to "A" with MenuItem47 as its partner. It is the only mode that makes Label2
    ''' and ComboBox12 visible and sets SOUSAD to the small-compartment value instead of the cleared
    ''' one.
    ''' </summary>
    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        'A計算方式に変更
        If MenuItem40.Checked = False Then
            MenuItem40.Checked = True
            MenuItem47.Checked = True
            KEISANMOOD = "A"
            MenuItem37.Checked = False
            MenuItem14.Checked = False
            MenuItem38.Checked = False
            MenuItem44.Checked = False
            MenuItem45.Checked = False
            MenuItem46.Checked = False
            'アクティブセルを表示する場合
            Label2.Visible = True
            ' Shown only in mode A; modes B and C hide both controls again.
            ComboBox12.Visible = True
            Label2.Text = "小区画面積5/10㎡以下"
            Label16.Text = "小区画面積:熱感知器は5㎡:煙感知器は10㎡以下が基準です。"
            SOUSAD = "小区画計算"
            Label11.Text = "間口(m)"
            Label13.Text = "奥行(m)"
        End If

        shokisettei()
        Me.Text = "小区画が1つ計算 by サンプル設計(有)"
        StatusBar1.Panels(0).Text = "小区画が1つ計算"
    End Sub

    ''' <summary>
    ''' Mirror of MenuItem40_Click with 40 and 47 swapped; both set KEISANMOOD to "A".
    ''' </summary>
    Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click
        'A計算方式に変更
        If MenuItem47.Checked = False Then
            MenuItem47.Checked = True
            MenuItem40.Checked = True
            KEISANMOOD = "A"
            MenuItem37.Checked = False
            MenuItem14.Checked = False
            MenuItem38.Checked = False
            MenuItem44.Checked = False
            MenuItem45.Checked = False
            MenuItem46.Checked = False
            'アクティブセルを表示する場合
            Label2.Visible = True
            ComboBox12.Visible = True
            Label2.Text = "小区画面積5/10㎡以下"
            Label16.Text = "小区画面積:熱感知器は5㎡:煙感知器は10㎡以下が基準です。"
            SOUSAD = "小区画計算"
            Label11.Text = "間口(m)"
            Label13.Text = "奥行(m)"
        End If

        shokisettei()
        Me.Text = "小区画が1つ計算 by サンプル設計(有)"
        StatusBar1.Panels(0).Text = "小区画が1つ計算"
    End Sub

    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        ' Starts the Windows Calculator through Shell with normal focus; the form does not wait
        ' for it to close.
        Call Shell("calc.exe", vbNormalFocus)
    End Sub

    ''' <summary>
    ''' Runs for every close, including Me.Close from MenuItem2. DD(11, 2) is set and the auto-save
    ''' runs before the user is asked anything, so the save happens even when the close is then
    ''' cancelled.
    ''' </summary>
    Private Sub Form4_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim result As Integer

        ' Written before JIDOUHOZON so the saved data holds this value for row 11.
        DD(11, 2) = "しない"
        Call JIDOUHOZON() '自動保存処理
        StatusBar1.Panels(1).Text = "自動保存完了"
        ' Dims the form while the question box is open; each branch below sets Opacity back to 1.
        Me.Opacity = 0.6

        ' vbDefaultButton2 makes No the default, so pressing Enter skips the Excel output and lets
        ' the form close.
        result = MsgBox("計算結果をエクセルに出力しますか？", vbQuestion Or vbYesNoCancel Or vbDefaultButton2, "エクセルに出力")
        If result = MsgBoxResult.Yes Then
            ' Export needs row 7 set to "出力" and TextBox1 at 1 or more. Val reads an empty or
            ' non-numeric box as 0.
            If DD(7, 2) = "出力" And Val(TextBox1.Text) >= 1 Then
                StatusBar1.Panels(1).Text = "エクセルを開きます。"
                Call EXCELOUT()   'エクセル出力処理
                Me.Opacity = 1
            End If
        ElseIf result = MsgBoxResult.Cancel Then
            ' Setting e.Cancel keeps the form open. Execution then goes on to the status text
            ' after the If, like the Yes path.
            e.Cancel = True
            Me.Opacity = 1
        Else
            Me.Opacity = 1
            ' On No the handler ends without the final status message and the form closes.
            Exit Sub
        End If

        ' Reached after Yes, whether or not EXCELOUT ran, and after Cancel.
        StatusBar1.Panels(1).Text = "終了はエクセルで行ってください。"
        Me.Opacity = 1

    End Sub
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        ' Creates a new Form6 on every click and shows it modeless, so repeated clicks open more
        ' than one window.
        Dim newform6 As New Form6
        Label1.Text = "受信機・他を開きます。"
        newform6.Show() 'Form6を表示する
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Dim newform7 As New Form7
        Label1.Text = "豆辞典を開きます。"
        newform7.Show() 'Form7を表示する
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        'DIM-ワード系変数宣言
        Dim WdDoc As Word.Document
        Dim WrdApp As Word.Application

        ' Looks on drive C first and only then on D. If neither file exists nothing opens and no
        ' message is shown.
        If System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = True Then
            StatusBar1.Panels(1).Text = "取扱い説明書を開きます。(C)"
            '新たなインスタンスを作成
            WrdApp = CreateObject("Word.Application")
            'ドキュメントの場所とその名前を指定し開く
            WdDoc = WrdApp.Documents.Open("C:\Denkiya\MANUAL.doc")
            ' Starts a new Word instance through late-bound CreateObject on each click and makes
            ' it visible so the manual can be seen.
            WrdApp.Visible = True
        ElseIf System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = True Then
            StatusBar1.Panels(1).Text = "取扱い説明書を開きます。(D)"
            '新たなインスタンスを作成
            WrdApp = CreateObject("Word.Application")
            'ドキュメントの場所とその名前を指定し開く
            WdDoc = WrdApp.Documents.Open("D:\Denkiya\MANUAL.doc")
            WrdApp.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows a version box and dims the form while it is open. MsgBox blocks until it is dismissed,
    ''' and only then does the loop bring the opacity back up.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Dim i As Double

        Me.Opacity = 0.6
        MsgBox("電気屋のソフトＸＰ" _
        & vbCrLf _
        & vbCrLf _
        & "(自動火災報知設備設計)" _
        & vbCrLf _
        & vbCrLf _
        & "随時バージョンアップしています" _
        & vbCrLf _
        & vbCrLf _
        & "最新版は当社ホームページより" _
        & vbCrLf _
        & vbCrLf _
        & "バージョン　Ver2.0" _
        )
        'タイトルのみ書いてある時、アイコンボタン、ヘルプボタンはでない
        For i = 0.6 To 1 Step 0.01
            ' Steps Opacity from 0.6 up by 0.01 about forty times with no delay between steps, so
            ' the fade lasts only as long as the loop takes to run.
            Me.Opacity = i
        Next

    End Sub

    ''' <summary>
    ''' Same dim, message, fade pattern as MenuItem19_Click, with the company information as the
    ''' text.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Dim i As Double

        Me.Opacity = 0.6
        MsgBox("サンプル設計有限会社" _
        & vbCrLf _
        & vbCrLf _
        & "当社は電気設備工事の設計図" _
        & vbCrLf _
        & vbCrLf _
        & "施工図作成専門の会社です。" _
        & vbCrLf _
        & vbCrLf _
        & "ホームページ http://www.sample-sekkei.example" _
        & vbCrLf _
        & vbCrLf _
        & "担当：山　田 012-345-6789" _
        )
        'タイトルのみ書いてある時、アイコンボタン、ヘルプボタンはでない
        For i = 0.6 To 1 Step 0.01
            ' Same fade-back loop as in MenuItem19_Click.
            Me.Opacity = i
        Next

    End Sub

    ''' <summary>
    ''' Same dim, message, fade pattern, with the contact text for questions.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Dim i As Double

        Me.Opacity = 0.6
        MsgBox("本ソフトについての問い合わせは" _
        & vbCrLf _
        & vbCrLf _
        & "下記までご連絡ください。" _
        & vbCrLf _
        & vbCrLf _
        & "携帯電話 : ０９０－０１２３－４５６７" _
        & vbCrLf _
        & vbCrLf _
        & "メール : ｉｎｆｏ＠ｓａｍｐｌｅ ．ｅｘａｍｐｌｅ" _
        & vbCrLf _
        & vbCrLf _
        & "担当：山　田" _
        )
        'タイトルのみ書いてある時、アイコンボタン、ヘルプボタンはでない
        For i = 0.6 To 1 Step 0.01
            ' Same fade-back loop as in MenuItem19_Click.
            Me.Opacity = i
        Next

    End Sub

    Private Sub MenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Raises Form4_Closing, which may cancel the close.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads a .kaz record file into DD rows 1 to 110, columns 1 to 5, replacing what those rows
    ''' held; row 0 and rows above 110 stay as they were.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        '選択文字列・ディレクトリが無関係・・保存
        With Me.OpenFileDialog1
            .CheckFileExists = True
            .RestoreDirectory = True '元のディレクトリを復元する
            .ReadOnlyChecked = True
            .ShowReadOnly = True

            'Filtプロパティの設定
            .Filter = _
                "すべてのファイル(*.*)|*.*|kazファイル(*.kaz)|*.kaz"
            ' FilterIndex counts from 1, so 2 preselects the .kaz filter.
            .FilterIndex = 2

            ' The wait cursor stays on while the dialog is open and is reset only at the end of
            ' the method. The extension test below is case-sensitive, so a file ending in ".KAZ"
            ' is passed over with no message.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            'OKボタンがクリックされたとき
            If .ShowDialog() = DialogResult.OK Then
                '型を確認してから処理をする
                If System.IO.Path.GetExtension(.FileName) = ".kaz" Then
                    'ファイルを開く
                    FileOpen(1, .FileName, OpenMode.Random, , , Len(KAHOU))
                    ' File number 1 is used in Random mode with records of Len(KAHOU) bytes, so
                    ' FileGet with pos reads the pos-th record.
                    StatusBar1.Text = "  データベースを開いています。データ読込中"

                    ' Random-file record numbers start at 1, which lines record n up with DD row
                    ' n.
                    pos = 1
                    Do
                        ' Reads record pos into KAHOU. Its ROOM field and its four data fields go
                        ' to columns 1 to 5 of the same DD row.
                        FileGet(1, KAHOU, pos)  '台帳ファイルから読み込む　　人レコード/読み込む
                        '２次元配列にした場合
                        DD(pos, 1) = Trim(Replace(KAHOU.ROOM, vbNullChar, "")) '部屋名称
                        ' Trim strips the space padding of the fixed-length record fields, and
                        ' Replace the NUL padding Mono's FilePut writes, before they are stored.
                        DD(pos, 2) = Trim(Replace(KAHOU.DATAA, vbNullChar, "")) '小区画登録状況
                        DD(pos, 3) = Trim(Replace(KAHOU.DATAB, vbNullChar, "")) '小区画面積状況
                        DD(pos, 4) = Trim(Replace(KAHOU.DATAC, vbNullChar, "")) '小区画天井高さ
                        DD(pos, 5) = Trim(Replace(KAHOU.DATAD, vbNullChar, "")) '小区画梁状況
                        pos = pos + 1
                    Loop Until pos > 110
                    ' Releases file number 1 so the next load can open it again.
                    FileClose(1)
                    StatusBar1.Text = "  データベース読込完了"
                End If
            End If
        End With
        ' Runs after a load and also when the dialog was cancelled or the file was not a .kaz
        ' file.
        shokisettei()
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Toggles the wide layout. Checked shows GroupBox4 at 936 wide, unchecked hides it at 640
    ''' wide, and the height stays 384 both ways.
    ''' </summary>
    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        '拡大縮小
        If MenuItem24.Checked = False Then
            MenuItem24.Checked = True
            GroupBox4.Visible = True
            Me.Width = 936
            Me.Height = 384
        ElseIf MenuItem24.Checked = True Then
            MenuItem24.Checked = False
            GroupBox4.Visible = False
            Me.Width = 640
            Me.Height = 384
        End If

    End Sub

    ''' <summary>
    ''' Gives the same result as unchecking MenuItem24, so the menu check mark and the panel stay in
    ''' step.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        'Support閉じる
        GroupBox4.Visible = False
        MenuItem24.Checked = False
        Me.Width = 640
        Me.Height = 384
    End Sub

    '*******************************************************
    'ユーザー登録データベース処理
    '*******************************************************
    Private Sub KURIA()
        'データベースのデータを消去
        TextBox8.Text = ""
        ' Only the on-screen editor fields are blanked. The DD row they came from keeps its
        ' values, because only Button17 writes to DD.
        TextBox9.Text = ""
        ComboBox1.Text = ""
        ComboBox6.Text = ""
        ComboBox7.Text = ""
        ComboBox8.Text = ""
        Label21.Text = ""
    End Sub

    ''' <summary>
    ''' Removes the choice lists but leaves the Text of each box alone. Callers run it before LABELU
    ''' adds items again, so the lists do not pile up duplicates.
    ''' </summary>
    Private Sub COMBOCLIA()

        ComboBox1.Items.Clear()
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()
    End Sub

    ''' <summary>
    ''' Relabels the editor and fills its choice lists according to the row number in TextBox8,
    ''' reading values from DD(nn, ...), so nn must already be set. Comparing TextBox8.Text with
    ''' numbers converts the text to a number, and text that is not numeric throws a cast exception.
    ''' </summary>
    Private Sub LABELU()

        '一般居室項目の場合
        If TextBox8.Text >= 22 And TextBox8.Text <= 105 Then
            ' For rows 22 to 105 the four boxes get the sensor type, class, ceiling height and
            ' beam height choices. Heading rows 61 and 91 fall inside this range, so they get
            ' these lists too, even though their labels are blanked below.
            With ComboBox1

                ' Same value that Button14, Button16 and Button15 already put in the box, so the
                ' shown text does not change.
                .Text = DD(nn, 2)
                '選択項目の追加
                .Items.Add("煙感知器")
                .Items.Add("差動スポット")
                .Items.Add("定温スポット")
                .Items.Add("定温防水スポット")
                .Items.Add("補償スポット")
                .Items.Add("熱アナログ")
            End With

            With ComboBox6

                .Text = DD(nn, 3)
                '選択項目の追加
                .Items.Add("特種")
                .Items.Add("1種")
                .Items.Add("2種")
                .Items.Add("3種")
            End With

            With ComboBox7

                .Text = DD(nn, 4)
                '選択項目の追加
                .Items.Add("4m未満")
                .Items.Add("4m-8m未満")
                .Items.Add("4m-15m未満")
                .Items.Add("8m-15m未満")
                .Items.Add("15m-20m未満")
                .Items.Add("20m以上")
            End With

            With ComboBox8

                .Text = DD(nn, 5)
                '選択項目の追加
                .Items.Add("梁なし")
                .Items.Add("0.4m未満")
                .Items.Add("0.6m未満")
                .Items.Add("0.4m-1m未満")
                .Items.Add("0.6m-1m未満")
                .Items.Add("1m以上")
            End With
        End If

        ' Resets the column captions first, so a row matched by no range below, such as 12 to 20
        ' beyond the settings captions or anything above 105, shows them blank.
        Label14.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        Label19.Text = ""
        Label21.Text = ""

        '共通項目
        If TextBox8.Text = 1 Then
            Label9.Text = "ファイル名称"
        End If

        ' Only row 2 blanks Label8, Label4, Label5 and Label6. Other rows leave whatever those
        ' labels last held.
        If TextBox8.Text = 2 Then
            Label9.Text = "作成年月日"
            Label8.Text = ""
            Label4.Text = ""
            Label5.Text = ""
            Label6.Text = ""
        End If
        '初期設定の項目
        If TextBox8.Text >= 3 And TextBox8.Text <= 20 Then
            ' Rows 3 to 20 are setting rows, captioned as setting item, setting value and
            ' registered site name.
            Label14.Text = "初期設定項目"
            Label17.Text = "設定内容"
            Label18.Text = "登録現場名称"
        End If

        If TextBox8.Text = 21 Then
            ' Row 21 is the heading of the general-room block, rows 22 to 60.
            Label14.Text = "一般居室"
        End If

        If TextBox8.Text >= 22 And TextBox8.Text <= 60 Then
            Label14.Text = "部屋名称"
            Label17.Text = "感知器種類"
            Label18.Text = "感知器種別"
            Label19.Text = "天井高さ"
            Label21.Text = "梁高さ"
        End If

        '小区画項目
        '小区画共通項目
        If TextBox8.Text = 61 Then
            ' Row 61 heads the continuous small-compartment block, rows 62 to 90, and shows no
            ' column captions.
            Label14.Text = "小区画が連続"
            Label17.Text = ""
            Label18.Text = ""
            Label19.Text = ""
            Label21.Text = ""
        End If

        If TextBox8.Text >= 62 And TextBox8.Text <= 90 Then
            Label14.Text = "部屋名称"
            Label17.Text = "感知器種類"
            Label18.Text = "感知器種別"
            Label19.Text = "天井高さ"
            Label21.Text = "梁高さ"
        End If

        '細長い項目
        '小区画共通項目
        If TextBox8.Text = 91 Then
            ' Row 91 heads the narrow-room block, rows 92 to 105.
            Label14.Text = "細長い部屋"
            Label17.Text = ""
            Label18.Text = ""
            Label19.Text = ""
            Label21.Text = ""
        End If
        If TextBox8.Text >= 92 And TextBox8.Text <= 105 Then
            Label14.Text = "部屋名称"
            Label17.Text = "感知器種類"
            Label18.Text = "感知器種別"
            Label19.Text = "天井高さ"
            Label21.Text = "梁高さ"
        End If

        If TextBox8.Text = 4 Then
            ' Rows 4 to 11 each get a two-choice list in ComboBox1 with DD(row, 2) as its text.
            ' For example, row 4 shows DD(4, 2) with the automatic and manual calculation choices,
            ' and row 11 holds the value the closing handler forces before saving.
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(4, 2)
                '選択項目の追加
                .Items.Add("自動計算")
                .Items.Add("手動計算")
            End With
        End If
        '計算結果表示
        If TextBox8.Text = 5 Then
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(5, 2)
                '選択項目の追加
                .Items.Add("非表示")
                .Items.Add("表示")
            End With
        End If
        '計算結果が範囲外での編集
        If TextBox8.Text = 6 Then
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(6, 2)
                '選択項目の追加
                .Items.Add("編集中止")
                .Items.Add("結果編集")
            End With
        End If
        'エクセル出力
        If TextBox8.Text = 7 Then
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(7, 2)
                '選択項目の追加
                .Items.Add("出力")
                .Items.Add("中止")
            End With
        End If
        '配置図リスト表示
        If TextBox8.Text = 8 Then
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(8, 2)
                '選択項目の追加
                .Items.Add("表示")
                .Items.Add("非表示")
            End With
        End If
        '一般居室連続登録
        If TextBox8.Text = 9 Then
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(9, 2)
                '選択項目の追加
                .Items.Add("自動登録")
                .Items.Add("登録解除")
            End With
        End If
        '光電式スポット型分離
        If TextBox8.Text = 10 Then
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(10, 2)
                '選択項目の追加
                .Items.Add("非表示")
                .Items.Add("表示")
            End With
        End If
        '計算された機器数が"１つ"の場合の確認
        If TextBox8.Text = 11 Then
            With ComboBox1
                'コンボボックスのデータを削除
                .Items.Clear()
                '選択項目の変換前データ表示
                .Text = DD(11, 2)
                '選択項目の追加
                .Items.Add("しない")
                .Items.Add("する")
            End With
        End If

    End Sub

    ''' <summary>
    ''' Jumps to the row typed in TextBox8 and shows its five DD columns. Nothing is stored; unsaved
    ''' edits to the row shown before are lost.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        '出力選択肢消去
        ComboBox1.Items.Clear()
        ComboBox6.Items.Clear()
        ComboBox7.Items.Clear()
        ComboBox8.Items.Clear()

        ' Val reads leading digits, so "12a" gives 12 and an empty box gives 0, which shows row 0.
        nn = Val(TextBox8.Text)
        If nn < 0 Or nn > UBound(DD) Then Exit Sub
        TextBox9.Text = DD(nn, 1)
        ComboBox1.Text = DD(nn, 2)
        ComboBox6.Text = DD(nn, 3)
        ComboBox7.Text = DD(nn, 4)
        ComboBox8.Text = DD(nn, 5)
        Label12.Text = "一般居室及び小区画が1つは23～60   小区画が連続は63～90   細長い部屋は93～105 の範囲に設定してください。"

        ' Called after the boxes are filled, so LABELU's own Text assignments and item lists win.
        LABELU()
    End Sub

    ''' <summary>
    ''' Moves to the next row. With an empty TextBox8, Val gives 0, so the editor shows row 1.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        '出力選択肢消去
        COMBOCLIA()

        nn = Val(TextBox8.Text)
        ' Advances only while the row is 0 to 300.
        If nn < 0 Or nn > 300 Then Exit Sub
        ' For example, TextBox8 "21" becomes nn 22, which LABELU then treats as the first
        ' general-room row.
        nn = nn + 1
        TextBox8.Text = nn '前へ
        TextBox9.Text = DD(nn, 1)
        ComboBox1.Text = DD(nn, 2)
        ComboBox6.Text = DD(nn, 3)
        ComboBox7.Text = DD(nn, 4)
        ComboBox8.Text = DD(nn, 5)
        Label12.Text = "一般居室及び小区画が1つは23～60   小区画が連続は63～90   細長い部屋は93～105 の範囲に設定してください。"

        LABELU()
    End Sub
    '連番設定 
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        '出力選択肢消去
        COMBOCLIA()

        ' Stores the editor fields into DD row nn, the only way an edit reaches DD. The row comes
        ' from TextBox8 at the time of the click, not from the row last displayed.
        nn = Val(TextBox8.Text)
        If nn < 0 Or nn > UBound(DD) Then Exit Sub
        '２次元配列にした場合
        DD(nn, 1) = TextBox9.Text
        DD(nn, 2) = ComboBox1.Text
        DD(nn, 3) = ComboBox6.Text
        DD(nn, 4) = ComboBox7.Text
        DD(nn, 5) = ComboBox8.Text
    End Sub

    ''' <summary>
    ''' Moves to the previous row. The lower bound of 1 means the editor can step down to row 0 but
    ''' not below it.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        '出力選択肢消去
        COMBOCLIA()

        nn = Val(TextBox8.Text)
        If nn < 1 Or nn > UBound(DD) Then Exit Sub
        ' For example, TextBox8 "62" becomes 61, the continuous small-compartment heading row.
        nn = nn - 1
        TextBox8.Text = nn  '１戻す

        TextBox9.Text = DD(nn, 1)
        ComboBox1.Text = DD(nn, 2)
        ComboBox6.Text = DD(nn, 3)
        ComboBox7.Text = DD(nn, 4)
        ComboBox8.Text = DD(nn, 5)

        Label12.Text = "一般居室及び小区画が1つは23～60   小区画が連続は63～90   細長い部屋は93～105 の範囲に設定してください。"

        LABELU()
    End Sub

    ''' <summary>
    ''' Clears only the editor fields through KURIA; the DD table is not touched.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        'サポート消去
        KURIA()
    End Sub

End Class
