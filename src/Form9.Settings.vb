' Handles the menus, buttons, radio buttons and label of a form that sets up how DXF drawing text
' is converted for Excel output. Each handler changes shared setting variables, such as the size
' limits, the join mode NINI and the output layout RETSU/RETSUSU, and then usually calls SHOKI,
' which rebuilds the full settings listing in TextBox1 from those variables. Numeric settings are
' read from InputBox prompts through Val, and a result of zero puts the previous value back. Check
' marks are flipped by hand, and groups of menu items are cleared together so that at most one
' join option and at most one output layout stays checked. Every close path goes through
' Form9_Closing, which asks for confirmation and can cancel the close.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    '処理（１）・・部分動作指示=======================

#Region "処理実行"

    ''' <summary>
    ''' Sets NAGASA, the line-length limit shown in the listing. For example, typing 30 stores 30,
    ''' shows "30(mm)" in status panel 1 and refreshes the listing. Cancelling the prompt leaves the
    ''' old value and the status text unchanged.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        '指定部分線除去・・・設定=50（mm単位）
        Dim HNG As Integer = NAGASA
        NAGASA = Val(InputBox("削除する線の長さ(mm単位)を指定して下さい。" + ControlChars.CrLf + "現在設定=" + CStr(NAGASA), "削除する線の長さを指定"))
        ' Val returns 0 for a cancelled prompt, an empty entry or text that does not start with a
        ' number, so zero can never be stored. A negative entry such as -5 is nonzero and is kept.
        If NAGASA = 0 Then
            NAGASA = HNG
            Exit Sub
        End If
        StatusBar1.Panels(1).Text = CStr(NAGASA) + "(mm)に設定しました。"
        SHOKI()
    End Sub

    ''' <summary>
    ''' Same prompt, restore-on-zero and refresh pattern as the line-length handler, applied to the
    ''' circle radius HANKEI.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        '指定部分円除去・・・設定=100（mm単位）
        Dim HNG As Integer = HANKEI
        HANKEI = Val(InputBox("削除する円の半径(mm)を指定して下さい。" + ControlChars.CrLf + "現在設定=" + CStr(HANKEI), "削除する円の半径を指定"))
        If HANKEI = 0 Then
            HANKEI = HNG
            Exit Sub
        End If
        StatusBar1.Panels(1).Text = CStr(HANKEI) + "(mm)に設定しました。"
        SHOKI()
    End Sub

#End Region

    '各種設定===========================================================================================
#Region "全般各種設定"

    Private Sub MenuItem63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem63.Click
        Me.Opacity = 0.7
        ' The form is dimmed only while the modal box is open and is restored on both answers.
        If MsgBox("メモリーを消去しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "消去確認") = MsgBoxResult.Yes Then
            ' Clears MOJI entries 1 through 1000000. Index 0 is not touched.
            For nn = 1 To 1000000
                MOJI(nn) = ""
            Next
            ' The listing is emptied here and is not rebuilt by SHOKI, so the settings disappear
            ' from view until another handler refreshes them.
            TextBox1.Text = ""
            StatusBar1.Panels(0).Text = "メモリーを消去完了"
            Me.Opacity = 1
        Else
            Me.Opacity = 1

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' SHOKI_SETTEI runs first so that SHOKI lists whatever values it leaves behind.
    ''' </summary>
    Private Sub MenuItem71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem71.Click
        SHOKI_SETTEI()
        SHOKI()
    End Sub


    Private Sub MenuItem73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem73.Click
        SHOKI_SETTEI()
        SHOKI()

    End Sub

    ''' <summary>
    ''' The form is widened before the listing is filled, so the text is shown as soon as TextBox1
    ''' becomes visible.
    ''' </summary>
    Private Sub MenuItem13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        HIROGERU()
        SHOKI()

    End Sub

    Private Sub MenuItem75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem75.Click
        HIROGERU()
        SHOKI()

    End Sub
    ''' <summary>
    ''' Collapses the form to 424x210 and hides the listing and this button. HIROGERU reverses this
    ''' at a height of 544.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Width = 424
        Me.Height = 210
        TextBox1.Visible = False
        Button4.Visible = False
    End Sub
    Private Sub HIROGERU()
        Me.Width = 424
        Me.Height = 544
        TextBox1.Visible = True
        Button4.Visible = True
        ' Focus goes to Button4 so that the collapse button is the active control once the listing
        ' is shown.
        Button4.Focus()
    End Sub

    ''' <summary>
    ''' Builds the settings listing as one line per setting, each with a dash-padded label followed
    ''' by its value, and replaces all text in TextBox1. Every setting handler calls this after
    ''' changing a variable.
    ''' </summary>
    Private Sub SHOKI()

        ' This rewrites YOUSHIS itself, not only the displayed text, so after the first refresh
        ' any code reading YOUSHIS sees the display label instead of "AS".
        If YOUSHIS = "AS" Then
            YOUSHIS = "自動検出"
        End If
        ' Numeric settings pass through CStr and string settings are joined directly. Assigning
        ' Text overwrites anything typed into the box.
        TextBox1.Text = "操作モード---------------------- " + SOUSA + ControlChars.CrLf + "用紙サイズ指定------------------ " + YOUSHIS + _
 ControlChars.CrLf + "(半径及び長さは1mm単位)" + ControlChars.CrLf + "指定長さ以下の線を削除する(mm)---- " + CStr(NAGASA) + _
 ControlChars.CrLf + "指定半径以下の円を削除する(mm)---  " + CStr(HANKEI) + ControlChars.CrLf + "大きい円の削除------------------ " + BIGEN + _
            ControlChars.CrLf + "大きい円の削除寸法指定(mm)------- " + CStr(BIGHANKEI) + ControlChars.CrLf + "結合間に挿入する文字------------ " + NINI + _
           ControlChars.CrLf + "線で書かれた円をテキスト化--------- " + SENMARU + ControlChars.CrLf + "二重線の削除------------------- " + KINJI + _
           ControlChars.CrLf + "縦二重線の削除寸法指定(mm)------ " + CStr(KINJIA) + ControlChars.CrLf + "横二重線の削除寸法指定(mm)------ " + CStr(KINJIB) + _
            ControlChars.CrLf + "図面の形式--------------------- " + MOJISHITEI + ControlChars.CrLf + "図面の種類--------------------- " + MOJIHOUHOU + _
 ControlChars.CrLf + "文字の出力方法----------------- " + RETSU + ControlChars.CrLf + "エクセルへの配列------------------ " + CStr(RETSUSUA) + _
 ControlChars.CrLf + "同一座標文字を削除-------------- " + DOJUFUKU + ControlChars.CrLf + "同じ文字を削除------------------ " + JUFUKU + _
 ControlChars.CrLf + "部屋名称の最大文字数------------ " + CStr(ITTEI)

    End Sub

#End Region

#Region "操作関連"
    ''' <summary>
    ''' Only the Enter key starts DXF_OPEN. Every other key press on Button1 is ignored.
    ''' </summary>
    Private Sub Button1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button1.KeyPress
        If e.KeyChar = ControlChars.Cr Then

            DXF_OPEN()
        End If
    End Sub


    Private Sub Button3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button3.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Focus moves to Button1 before Close, so if the closing prompt is answered No,
            ' Button1 is the active control again.
            Button1.Focus()
            Me.Close()
        End If
    End Sub

#End Region

    '説明========================================================================================================
#Region "説明"
    ''' <summary>
    ''' A static help box that the user closes to return to the form.
    ''' </summary>
    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        MsgBox("操作説明" + ControlChars.CrLf + ControlChars.CrLf + "1.「DXF読込」をクリック後CADのDXFファイルを指定して開く" + ControlChars.CrLf + ControlChars.CrLf + _
            "2.「終了」をクリックしてエクセルを保存する。" + ControlChars.CrLf + ControlChars.CrLf + _
            "実験用に表形式「サンプル DXF-1.dxf」S=1/100  A0 サイズ" + ControlChars.CrLf + ControlChars.CrLf + "表形式「サンプル DXF-2.dxf」S=1/100  A3 サイズ" + ControlChars.CrLf + ControlChars.CrLf + "図面形式「サンプル DXF-3.dxf」S=1/100  A1 サイズ" + ControlChars.CrLf + ControlChars.CrLf + "表形式「サンプル DXF-4.dxf」S=1/100  A1 サイズを同封してあります。", MsgBoxStyle.Information, "取扱い説明書")

    End Sub

    ''' <summary>
    ''' MsgBox blocks until it is dismissed, so the form stays dimmed to 0.7 exactly while the box
    ''' is open.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        Me.Opacity = 0.7

        MsgBox("DXF to EXCEL" + ControlChars.CrLf + ControlChars.CrLf + "DXFの表形式データをエクセルに変換します。" + ControlChars.CrLf + ControlChars.CrLf + "又は図面内の文字データをエクセルに変換します。" + ControlChars.CrLf + ControlChars.CrLf + "部屋名称だけを選択してエクセルに変換します。" + ControlChars.CrLf + ControlChars.CrLf + _
               "随時バージョンアップしています" + ControlChars.CrLf + ControlChars.CrLf + "最新版は当社ホームページより" + ControlChars.CrLf + ControlChars.CrLf + "バージョン　Ver-4.0", MsgBoxStyle.Information, "バージョン")
                Me.Opacity = 1

    End Sub

    ''' <summary>
    ''' Same dim, show and restore pattern as the version box, for the support details.
    ''' </summary>
    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Me.Opacity = 0.7

        MsgBox("本ソフトについての問い合わせは" + ControlChars.CrLf + ControlChars.CrLf + "下記までご連絡ください。" + ControlChars.CrLf + ControlChars.CrLf + "携帯電話 : ０９０－００００－００００" + ControlChars.CrLf + ControlChars.CrLf + "メール : ｓｕｐｐｏｒｔ＠ｍａｋｅｒ．ｅｘａｍｐｌｅ" + ControlChars.CrLf + ControlChars.CrLf + "担当：山　田", MsgBoxStyle.Information, "サポート")
        Me.Opacity = 1


    End Sub

    ''' <summary>
    ''' Same dim, show and restore pattern, for the information box.
    ''' </summary>
    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        Me.Opacity = 0.7

        MsgBox("見本設計株式会社" + ControlChars.CrLf + ControlChars.CrLf + "当社は電気設備工事の設計図" + ControlChars.CrLf + ControlChars.CrLf + "施工図作成専門の会社です。" + ControlChars.CrLf + ControlChars.CrLf + _
                "図面１枚から作成致します。" + ControlChars.CrLf + ControlChars.CrLf + "ホームページ http://www.maker.example" + ControlChars.CrLf + ControlChars.CrLf + _
                "担当：山　田 03-0000-0000", MsgBoxStyle.Information, "会社案内")
        Me.Opacity = 1

    End Sub
#End Region
    '=====================================================================================


    Private Sub MenuItem57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem57.Click
        '終了

        Me.Close()
    End Sub

    ''' <summary>
    ''' Close raises Form9_Closing, so this button, MenuItem6 and MenuItem57 all get the same
    ''' confirmation.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Answering Yes lets the close go ahead, and No sets e.Cancel so the form stays open. Opacity
    ''' is restored in both branches before the event returns.
    ''' </summary>
    Private Sub Form9_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Opacity = 0.7
        If MsgBox("お疲れ様でした、終了しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "終了確認") = MsgBoxResult.Yes Then
            Me.Opacity = 1

        Else
            Me.Opacity = 1

            e.Cancel = True
        End If
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        ' Only the check mark flips; no setting is stored and the listing is not refreshed.
        '全範囲設定

        If MenuItem10.Checked = True Then
            MenuItem10.Checked = False
            ' Exit Sub is needed: without it the second If would see the freshly cleared check and
            ' set it again, undoing the toggle.
            Exit Sub
        End If
        If MenuItem10.Checked = False Then
            MenuItem10.Checked = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' A checked item means automatic mode and an unchecked one means manual. SOUSA appears as the
    ''' first line of the listing.
    ''' </summary>
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        If MenuItem15.Checked = True Then
            SOUSA = "手動"
            MenuItem15.Checked = False
        Else
            If MenuItem15.Checked = False Then
                SOUSA = "自動"
                MenuItem15.Checked = True
            End If
        End If
        SHOKI()
    End Sub


    ''' <summary>
    ''' Toggles JUFUKU between deleting and keeping duplicate text. The Exit Sub in each branch
    ''' keeps the second test from reversing the first.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        '同じ文字の削除
        If MenuItem12.Checked = True Then
            MenuItem12.Checked = False
            JUFUKU = "しない"
            SHOKI()
            Exit Sub
        End If
        If MenuItem12.Checked = False Then
            MenuItem12.Checked = True
            JUFUKU = "削除する"
            SHOKI()
            Exit Sub
        End If

    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        '非結合
        ' The join options are exclusive. Unchecking this one falls back to direct joining, and
        ' unchecking direct joining or line break falls back to not joining. Unchecking the space
        ' or inserted-text option leaves NINI empty with no option checked.
        If MenuItem16.Checked = True Then
            ' Checking MenuItem14 here keeps one join option selected, so NINI never stays empty
            ' after this item is cleared.
            MenuItem16.Checked = False
            MenuItem14.Checked = True


            NINI = "直接結合"
        Else
            If MenuItem16.Checked = False Then
                MenuItem16.Checked = True

                NINI = "結合しない"
                MenuItem14.Checked = False
                MenuItem18.Checked = False
                MenuItem23.Checked = False
                MenuItem36.Checked = False


            End If
        End If
        SHOKI()

    End Sub

    ''' <summary>
    ''' Direct joining. Checking it clears the other four join items, and unchecking it selects the
    ''' no-join item and sets NINI to match.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        '結合
        If MenuItem14.Checked = True Then
            MenuItem14.Checked = False
            MenuItem16.Checked = True
            NINI = "結合しない"
        Else
            If MenuItem14.Checked = False Then
                MenuItem14.Checked = True
                '直接
                NINI = "直接結合"
                MenuItem16.Checked = False
                MenuItem18.Checked = False
                MenuItem23.Checked = False
                MenuItem36.Checked = False

            End If
        End If
        SHOKI()
    End Sub

    ''' <summary>
    ''' Half-width space separator. Checking it clears the other four join items and stores its
    ''' label in NINI.
    ''' </summary>
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        '半角スペース
        If MenuItem18.Checked = True Then
            MenuItem18.Checked = False
            NINI = ""
        Else
            If MenuItem18.Checked = False Then
                MenuItem18.Checked = True
                NINI = "半角スペースを入る"
                MenuItem23.Checked = False
                MenuItem16.Checked = False
                MenuItem14.Checked = False
                MenuItem36.Checked = False


            End If
        End If
        SHOKI()
    End Sub

    ''' <summary>
    ''' Inserted-text separator. The other join items are cleared before the prompt, so they stay
    ''' cleared even if the prompt is cancelled.
    ''' </summary>
    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        '文字挿入
        If MenuItem23.Checked = True Then
            MenuItem23.Checked = False
            NINI = ""
        Else
            If MenuItem23.Checked = False Then
                MenuItem23.Checked = True
                MenuItem14.Checked = False
                MenuItem18.Checked = False
                MenuItem16.Checked = False
                MenuItem36.Checked = False
                ' The prompt shows NINI as it was before this click, which may be another option's
                ' label rather than earlier inserted text.
                NINI = InputBox("結合する部分に挿入する文字を入力して下さい。" + ControlChars.CrLf + "現在設定=" + NINI, "文字を任意の文字を入れて結合する")
                ' NINI holds the typed text itself as the separator. On cancel or empty input this
                ' refreshes the listing and returns, leaving this item checked, the others cleared
                ' and NINI empty.
                If NINI = "" Then
                    SHOKI()
                    Exit Sub
                End If
            End If
        End If
        SHOKI()

    End Sub

    ''' <summary>
    ''' In-cell line break. Unchecking it falls back to the no-join item and NINI value, the same as
    ''' unchecking direct joining.
    ''' </summary>
    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        '改行する
        If MenuItem36.Checked = True Then
            MenuItem36.Checked = False
            MenuItem16.Checked = True


            NINI = "結合しない"
        Else
            If MenuItem36.Checked = False Then
                MenuItem36.Checked = True
                NINI = "同一セル内で改行する"
                MenuItem23.Checked = False
                MenuItem16.Checked = False
                MenuItem14.Checked = False
                MenuItem18.Checked = False

            End If
        End If
        SHOKI()
    End Sub

    ''' <summary>
    ''' Toggles KINJI for double-line removal. The unchecking branch calls SHOKI and the call after
    ''' the If runs again, so the listing is rebuilt twice on that path.
    ''' </summary>
    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
        '二重線削除機能
        If MenuItem44.Checked = True Then
            MenuItem44.Checked = False
            KINJI = "削除しない"
            SHOKI()
        Else
            If MenuItem44.Checked = False Then
                MenuItem44.Checked = True
                KINJI = "削除する"
            End If
        End If
        SHOKI()
    End Sub

    ''' <summary>
    ''' Sets KINJIA, the vertical double-line spacing, with the same restore-on-zero rule used for
    ''' the other size settings.
    ''' </summary>
    Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
        '指定部分線除去・・・設定=50（mm単位）
        Dim HNG As Integer = KINJIA
        KINJIA = Val(InputBox("削除する縦線の間隔(mm)を指定して下さい。" + ControlChars.CrLf + "現在設定=" + CStr(KINJIA), "二重線削除縦寸法指定"))
        If KINJIA = 0 Then
            KINJIA = HNG
            Exit Sub
        End If
        StatusBar1.Panels(1).Text = CStr(KINJIA) + "(mm)に設定しました。"
        SHOKI()


    End Sub

    ''' <summary>
    ''' Sets KINJIB, the horizontal double-line spacing, in the same way.
    ''' </summary>
    Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click
        '指定部分線除去・・・設定=50（mm単位）
        Dim HNG As Integer = KINJIB
        KINJIB = Val(InputBox("削除する横線の間隔(mm)を指定して下さい。" + ControlChars.CrLf + "現在設定=" + CStr(KINJIB), "二重線削除横寸法指定"))
        If KINJIB = 0 Then
            KINJIB = HNG
            Exit Sub
        End If
        StatusBar1.Panels(1).Text = CStr(KINJIB) + "(mm)に設定しました。"
        SHOKI()
    End Sub

    ''' <summary>
    ''' Toggles BIGEN, which is paired with the radius set by MenuItem48. Each branch refreshes the
    ''' listing itself.
    ''' </summary>
    Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click
        '円削除機能
        If MenuItem47.Checked = True Then
            MenuItem47.Checked = False
            BIGEN = "しない"
            SHOKI()
        Else

            If MenuItem47.Checked = False Then
                MenuItem47.Checked = True
                BIGEN = "削除する"
                SHOKI()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets BIGHANKEI, the radius used for large-circle removal. A zero result, including a
    ''' cancelled prompt, keeps the old radius.
    ''' </summary>
    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        '指定大きい円除去・・・設定=100（mm単位）
        Dim HNG As Integer = BIGHANKEI
        BIGHANKEI = Val(InputBox("削除する円の半径(mm)を指定して下さい。" + ControlChars.CrLf + "現在設定=" + CStr(BIGHANKEI), "大きい円の削除寸法指定"))
        If BIGHANKEI = 0 Then
            BIGHANKEI = HNG
            Exit Sub
        End If
        StatusBar1.Panels(1).Text = CStr(BIGHANKEI) + "(mm)に設定しました。"

        SHOKI()

    End Sub
    ''' <summary>
    ''' Clears all three output-layout items (vertical one column, horizontal, column count). Each
    ''' caller then checks the one it wants, which keeps them exclusive.
    ''' </summary>
    Private Sub MOJI_CHECK()

        MenuItem81.Checked = False
        MenuItem84.Checked = False

        MenuItem64.Checked = False

    End Sub
    ''' <summary>
    ''' Table mode. After MOJI_CHECK none of the three layout items is checked, and RETSU gets a
    ''' value that none of the layout menu handlers sets.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            MOJI_CHECK()
            MOJIHOUHOU = "表内の文字"
            MenuItem81.Checked = False
            RETSU = "表形式"
            MOJISHITEI = "表形式文字"
            SHOKI()
            ' The hint text is replaced only when MITENE is 1. The other two mode buttons set
            ' MITENE on every change, so the hint is updated when switching back from those modes.
            If MITENE = 1 Then
                Label1.Text = "表形式の文字をエクセルのセルに合わせて出力します。罫線は過不足なく且つ、貴方の様に美しい線であること。罫線、文字、円以外は余分なものを削除してください。"
            End If

        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both for the button losing its check and for the one gaining it. The If
    ''' limits the settings change to the newly checked button, while MITENE is set in either case.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        MITENE = 1
        If RadioButton2.Checked = True Then
            MOJIHOUHOU = "全ての文字"
            MOJI_CHECK()
            ' This checks the vertical-column item to match RETSU, and sets RETSUSU as the menu
            ' handler does.
            MenuItem81.Checked = True
            RETSU = "縦１列"
            RETSUSU = 1

            MOJISHITEI = "図面形式"
            SHOKI()

            Label1.Text = "図面内(表形式ではない)の全ての文字をエクセルに出力します。(同じ文字は削除することも出来ます。)"

        End If
    End Sub

    ''' <summary>
    ''' Room-name mode. It uses the same vertical one-column layout and drawing format as the
    ''' all-text mode, and only MOJIHOUHOU and the hint text differ.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged

        MITENE = 1

        If RadioButton3.Checked = True Then
            MOJIHOUHOU = "部屋名称"
            MOJI_CHECK()
            MenuItem81.Checked = True

            RETSU = "縦１列"
            RETSUSU = 1

            MOJISHITEI = "図面形式"

            SHOKI()
            Label1.Text = "図面内(表形式ではない)の部屋名称のみをエクセルに出力します。(精度は完璧ではニャーですが)"

        End If
    End Sub

    ''' <summary>
    ''' Clicking an already checked layout item returns at once, so a layout can only be changed by
    ''' choosing another one, never by clearing it. This layout sets RETSUSU to 1.
    ''' </summary>
    Private Sub MenuItem81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem81.Click


        If MenuItem81.Checked = True Then
            Exit Sub
        End If
        If MenuItem81.Checked = False Then
            MOJI_CHECK()
            MenuItem81.Checked = True

            RETSU = "縦１列"
            RETSUSU = 1


            SHOKI()
        End If

    End Sub

    ''' <summary>
    ''' Horizontal layout. It sets RETSUSU to 0, unlike the value 1 used by the vertical layouts.
    ''' </summary>
    Private Sub MenuItem84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem84.Click

        If MenuItem84.Checked = True Then
            Exit Sub
        End If
        If MenuItem84.Checked = False Then
            MOJI_CHECK()

            MenuItem84.Checked = True
            RETSU = "横方向"
            RETSUSU = 0
            SHOKI()
        End If

    End Sub

    ''' <summary>
    ''' Because of the early return, the column-count prompt appears only when switching to this
    ''' layout from another one. RETSU and the listing are updated before the prompt, so cancelling
    ''' it still leaves this layout selected with the old RETSUSUA.
    ''' </summary>
    Private Sub MenuItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem64.Click
        If MenuItem64.Checked = True Then
            Exit Sub
        End If
        If MenuItem64.Checked = False Then
            MOJI_CHECK()
            MenuItem64.Checked = True

            RETSU = "列数指定"


            SHOKI()
        End If
        ' This handler writes RETSUSUA, not RETSUSU, so RETSUSU keeps the value set by the
        ' previous layout. For example, typing 4 stores 4 and shows "4列" in status panel 1.
        Dim RTU As Integer = RETSUSUA
        RETSUSUA = Val(InputBox("出力する列数を指定して下さい。" + ControlChars.CrLf + "現在設定=" + CStr(RETSUSUA), "エクセルへの出力列数指定"))
        If RETSUSUA = 0 Then
            RETSUSUA = RTU
            Exit Sub
        End If
        StatusBar1.Panels(1).Text = CStr(RETSUSUA) + "列に設定しました。"

        SHOKI()
    End Sub
    ''' <summary>
    ''' Static warning shown as a critical message box. No setting is changed.
    ''' </summary>
    Private Sub MenuItem66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem66.Click
        MsgBox("例えば、文字列が３行あって、この３行をグループ化" + ControlChars.CrLf + ControlChars.CrLf + "してある場合は、１行ずつに分解してください。", MsgBoxStyle.Critical, "グループ化の分解")
    End Sub

    ''' <summary>
    ''' Sets ITTEI, the room-name length limit, with the same restore-on-zero rule. The prompt notes
    ''' that it applies only in room-name mode.
    ''' </summary>
    Private Sub MenuItem67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem67.Click
        Dim rty As Integer = ITTEI
        ITTEI = Val(InputBox("部屋名称の最大文字数を指定して下さい。" + ControlChars.CrLf + "現在設定=" + CStr(ITTEI) + ControlChars.CrLf + "注意：この機能は「部屋名称」取得時のみ機能します。", "文字数指定"))
        If ITTEI = 0 Then
            ITTEI = rty
            Exit Sub
        End If
        StatusBar1.Panels(1).Text = CStr(ITTEI) + "文字に設定しました。"

        SHOKI()

    End Sub

    ''' <summary>
    ''' Flips the check mark only. No variable is changed and the listing is not refreshed.
    ''' </summary>
    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem50.Click
        If MenuItem50.Checked = True Then
            MenuItem50.Checked = False

        Else
            If MenuItem50.Checked = False Then
                MenuItem50.Checked = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles DOJUFUKU for removing text at identical coordinates. It uses the same two-test,
    ''' early-exit pattern as MenuItem12.
    ''' </summary>
    Private Sub MenuItem77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem77.Click
        '同一座標に文字があった場合は削除する。
        If MenuItem77.Checked = True Then
            MenuItem77.Checked = False
            DOJUFUKU = "しない"
            SHOKI()
            Exit Sub
        End If
        If MenuItem77.Checked = False Then
            MenuItem77.Checked = True
            DOJUFUKU = "削除する"
            SHOKI()
            Exit Sub
        End If

    End Sub

    Private Sub MenuItem78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem78.Click
        ' A new form instance is created and shown modelessly on each click, so repeated clicks
        ' open separate windows.
        Dim HNG As New Form12
        HNG.Show()
        ' StatusBar1.Text is set here instead of a panel's text, unlike the setting handlers.
        StatusBar1.Text = " 表形式説明画像オープン"
    End Sub

    ''' <summary>
    ''' Opens a new modeless help window for the drawing format and room names.
    ''' </summary>
    Private Sub MenuItem79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem79.Click
        Dim HNG As New Form13
        HNG.Show()
        StatusBar1.Text = " 図面形式・部屋名説明画像オープン"
    End Sub

    ''' <summary>
    ''' Opens a new modeless help window for tables with broken rule lines.
    ''' </summary>
    Private Sub MenuItem80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem80.Click
        Dim HNG As New Form14
        HNG.Show()
        StatusBar1.Text = " 表形式・寸断された罫線説明画像オープン"
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Each click switches between two hints and flips CHENGA between 0 and 1. Any other CHENGA
        ' value leaves the label as it is.
        If CHENGA = 0 Then
            Label1.Text = "本ソフトで読込めるDXFデータはR12J～2004までの中のライン(線分),ポリライン(四角形のみ),ライトウェイトポリライン(四角形のみ),サークル(図形の円),テキスト(文字),マルチテキスト(文字)です。これ以外は分解して下さい。"
            CHENGA = 1
        ElseIf CHENGA = 1 Then
            Label1.Text = "「DXF読込」をクリック後DXFファイルを指定して下さい。" + ControlChars.CrLf + "注意:DXFデータはR12Jを推奨,R13J～2004の場合は図形,リッチテキスト等は分解して下さい。(変換できない場合は全て分解する)"
            CHENGA = 0

        End If


    End Sub
End Class
