' Counts heat or smoke detectors for a room of several small sections in a row. KEISANKAISHIB
' checks the inputs and turns the ceiling-height choice into a value in TENJOU and the beam choice
' into HARI. It then calls one routine chosen by KANCHIKI and writes the inputs and results into
' one row of EE. The detector routines clear the outputs and set SYORI to "ON" to reject a room.
' Otherwise they set MENSEKI, the floor area one detector covers, and a count routine divides the
' room area by it and rounds up, checking SYORI first.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the per-detector area for analog heat detectors from BOUKA and TENJOU, then hands off
    ''' to HANTEIRANA and KEISANSYORIA. It follows the same reject-or-count pattern as the smoke
    ''' routine below.
    ''' </summary>
    Private Sub ANALOGKEISANA()
        'アナログ感知器の面積計算処理

        On Error GoTo ENN

        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"

        ' Clears the type buttons, so the type read later in KEISANKAISHIB falls back to the
        ' KANCHI value it already held.
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

        ' If neither structure button is checked, BOUKA keeps its value from the previous run.
        If RadioButton5.Checked = True Then '　　　　「’」以降はメモ　省略可能
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If

        If BOUKA = "TAIKA" Then
            ' Each side text is converted to a number for these tests, so text that is not a
            ' number jumps to ENN. For fire-resistant structures, a room under 3 m on one side and
            ' at least 13 m on the other is refused: 2 by 15 is rejected, 2 by 12 passes.
            If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If

            If ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        ' Other structures use a lower limit of 8 m for the long side.
        If BOUKA = "SONOTA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If

            If ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()

                MsgBox(NAGAI, MsgBoxStyle.Information)

                SYORI = "ON"
                Exit Sub
            End If
        End If

        ' Runs before MENSEKI is set, so its checks see this run's inputs.
        HANTEIRANA()

        ' Below 4 m a detector covers 70 m² (fire-resistant) or 40 m² (other), and from 4 to under
        ' 8 m it covers 35 or 25. At 8 m or more neither band matches, so MENSEKI keeps its
        ' previous value.
        If TENJOU >= 4 And TENJOU < 8 Then
            If BOUKA = "TAIKA" Then
                MENSEKI = 35
            End If
            If BOUKA = "SONOTA" Then
                MENSEKI = 25
            End If
        End If

        If TENJOU < 4 Then
            If BOUKA = "TAIKA" Then
                MENSEKI = 70
            End If
            If BOUKA = "SONOTA" Then
                MENSEKI = 40
            End If
        End If

        KEISANSYORIA()

        Exit Sub

ENN:
        ' Dims the form while the error box is open, then restores it.
        Opacity = 0.6
        MsgBox("エラーが発生しました。ANALOG_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1.0

    End Sub
    ''' <summary>
    ''' Entry point for one calculation. It validates the inputs in order and stops at the first
    ''' failure with a message. It clears the outputs, runs the routine for the selected detector,
    ''' then records the run in EE.
    ''' </summary>
    Private Sub KEISANKAISHIB()
        '計算開始

        On Error GoTo ENN
        ' Val turns text that is not a number into 0, so such text is refused here too.
        If Val(TextBox1.Text) < 1 Or Val(TextBox1.Text) > 100 Then
            MsgBox("1以上100以下の数値にして下さい。")
            Exit Sub
        End If

        ' Clears a rejection left over from the previous run.
        If SYORI = "ON" Then SYORI = "OFF" '判定エラーの時は戻る


        If ComboBox9.Text = "" Or ComboBox10.Text = "" Then
            MsgBox("間口又は奥行き寸法を入力して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Both sides must be 50 m or less. Text that is not a number jumps to ENN.
        If ComboBox9.Text > 50 Or ComboBox10.Text > 50 Then
            MsgBox("注意：一辺が５０ｍを超える場合は警戒区域を分ける必要があります。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' When row 8 of DD is marked, rooms over 600 m² need confirmation. Answering Yes
        ' continues; MENSEKI is reset a few lines below anyway.
        If "表示" = DD(8, 2) Then '警戒区域の表示がある時のメッセージ
            MENSEKI = CInt(ComboBox9.Text * ComboBox10.Text)
            If MENSEKI > 600 Then
                QQ = MsgBox("部屋面積が" & CStr(MENSEKI) & "㎡です：600㎡を超える場合は警戒区域を分ける必要があります。" & vbCrLf & "計算を続けますか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If QQ = vbYes Then
                    MENSEKI = 0
                ElseIf QQ = vbNo Then
                    Exit Sub
                End If
            End If
        End If

        ' The same check with a 1000 m² limit when row 10 of DD is marked. Both checks can fire in
        ' one run.
        If "表示" = DD(10, 2) Then '警戒区域の表示がある時のメッセージ
            MENSEKI = CInt(ComboBox9.Text * ComboBox10.Text)
            If MENSEKI > 1000 Then
                QQ = MsgBox("部屋面積が" & CStr(MENSEKI) & "㎡です：1000㎡を超える場合は警戒区域を分ける必要があります。" & vbCrLf & "計算を続けますか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If QQ = vbYes Then
                    MENSEKI = 0
                ElseIf QQ = vbNo Then
                    Exit Sub
                End If
            End If
        End If

        If KANCHIKI = "" Then '感知器の種類を入力していない時、計算をしない
            MsgBox("感知器の種類を入力して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' TENJOU gets a height inside the chosen band, so the range tests in the detector routines
        ' pick that band. For example, "15m-20m未満" becomes 18, which passes TENJOU >= 15 And < 20.
        MENSEKI = 0

        'コンボボックスのテキストのエラー処理
        If ComboBox2.Text = "4m未満" Then
            TENJOU = 1
        ElseIf "4m-8m未満" = ComboBox2.Text Then
            TENJOU = 6
        ElseIf "8m以上" = ComboBox2.Text Then
            TENJOU = 10
        ElseIf "4m-15m未満" = ComboBox2.Text Then
            TENJOU = 6
        ElseIf "8m-15m未満" = ComboBox2.Text Then
            TENJOU = 10
        ElseIf "15m-20m未満" = ComboBox2.Text Then
            TENJOU = 18
        ElseIf "20m以上" = ComboBox2.Text Then
            TENJOU = 25
        Else
            MsgBox("天井の高さを選択して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' The "0.6m未満" choice counts only for smoke detectors. With any other detector it reaches
        ' the Else branch and asks for the beam height again.
        If ComboBox3.Text = "梁なし" Then
            HARI = "GD"
        ElseIf ComboBox3.Text = "0.4m未満" Then
            HARI = "GD"
        ElseIf (Trim(ComboBox3.Text) = "0.6m未満") And (KANCHIKI = "煙感知器") Then
            HARI = "GD"
        ElseIf Trim(ComboBox3.Text) = "0.4m-1m未満" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "0.6m-1m未満" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "1m以上" Then
            HARI = "NG"
        Else
            MsgBox("梁の高さを選択して下さい。K-1", MsgBoxStyle.Information)
            Exit Sub
        End If

        'ラジオボタン
        If RadioButton5.Checked = True Then TAISHOU = "耐火" '　　　　「’」以降はメモ　省略可能
        If RadioButton6.Checked = True Then TAISHOU = "その他"
        ' A routine that stops without a count leaves these empty, so no earlier result is stored.
        Call NYURYOKUCLIAR()

        ' KANCHIKI matches at most one of these names. An unknown name calls no routine and still
        ' saves the empty outputs below.
        If KANCHIKI = "煙感知器" Then KEMURIKEISANB()

        If KANCHIKI = "差動スポット" Then SADOUKEISANB()

        If KANCHIKI = "補償スポット" Then HOSHOUKEISANB()

        If KANCHIKI = "定温スポット" Or KANCHIKI = "定温防水スポット" Then TEIONKEISANB()

        If KANCHIKI = "熱アナログ" Then ANALOGKEISANB() '熱アナログ感知器

        Label16.Text = "設定を変更して再計算出来ます。次の計算は「次の計算」をクリック"

        ' If no type button is checked, KANCHI keeps its earlier value. ANALOGKEISANA clears all
        ' four, so analog runs reuse it.
        If RadioButton1.Checked = True Then
            KANCHI = "特種"
        ElseIf RadioButton2.Checked = True Then
            KANCHI = "1種"
        ElseIf RadioButton3.Checked = True Then
            KANCHI = "2種"
        ElseIf RadioButton4.Checked = True Then
            KANCHI = "3種"
        End If

        If RadioButton5.Checked = True Then
            BOU = "耐火"
        ElseIf RadioButton6.Checked = True Then
            BOU = "その他"
        End If

        ' The row index comes from TextBox1, checked to be 1 to 100 at the start.
        nn = Val(TextBox1.Text)
        ' Columns 10 to 12 hold the room area, the area per detector and the count. A rejected run
        ' stores them empty.
        EE(nn, 1) = "小区画が連続" '自己学習への書込み
        EE(nn, 2) = Trim(ComboBox4.Text)
        EE(nn, 3) = Trim(ComboBox5.Text)
        EE(nn, 4) = ComboBox9.Text
        EE(nn, 5) = ComboBox10.Text
        EE(nn, 6) = Trim(ComboBox2.Text)
        EE(nn, 7) = Trim(ComboBox3.Text)
        EE(nn, 8) = KANCHIKI
        EE(nn, 9) = KANCHI
        EE(nn, 10) = TextBox6.Text
        EE(nn, 11) = TextBox3.Text
        EE(nn, 12) = TextBox7.Text
        EE(nn, 13) = BOU

        Button4.Focus()
        StatusBar1.Panels.Item(0).Text = "設定を変更して再計算出来ます。"
        StatusBar1.Panels.Item(1).Text = "計算結果保存完了"

        Exit Sub

ENN:
        Opacity = 0.6
        MsgBox("小区画が連続計算開始でエラーが発生しました。", MsgBoxStyle.Critical)
        Opacity = 1.0

    End Sub
    ''' <summary>
    ''' Turns MENSEKI into the outputs: room area, count and area per detector.
    ''' </summary>
    Private Sub KEISANSYORIB()
        '小区画連続完了
        On Error GoTo ENN

        ' A rejection set earlier in this run ends it here. The flag is reset, so the next run
        ' starts clear.
        If SYORI = "ON" Then '判定エラーの時は戻る
            SYORI = "OFF"
            Exit Sub
        End If

        ' MENSEKI is 0 when no height band applied, which also avoids dividing by zero.
        If MENSEKI = 0 Then Exit Sub

        TextBox6.Text = ComboBox9.Text * ComboBox10.Text
        ' Ceiling division for the detector count: KARIA is the exact ratio times 100, and KARIB
        ' is the whole part times 100. With 45 m² and MENSEKI 40, KARIA is 112.5 and KARIB is 100,
        ' so the count is 2. With 80 m² both are 200, so the count is 2.
        KARIA = TextBox6.Text / MENSEKI * 100 '%以下を含む
        KARIB = Int(TextBox6.Text / MENSEKI) * 100 '%までを含む

        If KARIA > KARIB Then
            TextBox7.Text = KARIB / 100 + 1 '2強の時の処理
        End If

        If KARIA = KARIB Then '2の時の処理
            TextBox7.Text = KARIB / 100
        End If

        ' Runs only after a count has been produced.
        TextBox3.Text = MENSEKI

        Exit Sub

ENN:
        Opacity = 0.6
        MsgBox("計算処理でエラーが発生しました。", MsgBoxStyle.Critical)
        Opacity = 1.0

    End Sub
    ''' <summary>
    ''' Checks beams and height for the non-analog routines and sets BOUKA. It rejects a room by
    ''' clearing the outputs and setting SYORI.
    ''' </summary>
    Private Sub HANTEIRANB()
        'コンボボックス、ラジオボタンの判定等
        On Error GoTo ENN

        ' A beam text that matches no branch leaves HARI at "OK" and passes.
        HARI = "OK"
        If RadioButton5.Checked = True Then
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If

        If Trim(ComboBox3.Text) = "梁なし" Then
            HARI = "GD"
        ElseIf ComboBox3.Text = "0.4m未満" Then
            HARI = "GD"
        ElseIf (Trim(ComboBox3.Text) = "0.6m未満") And (KANCHIKI = "煙感知器") Then
            HARI = "GD"
        ElseIf Trim(ComboBox3.Text) = "0.4m-1m未満" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "0.6m-1m未満" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "1m以上" Then
            ' The value is "NNG" here, unlike "NG" in KEISANKAISHIB. This routine sets HARI again,
            ' so only its own values reach the tests below.
            HARI = "NNG"
        End If

        ' Beams under the limit send the user to the general-room calculation. Beams of 1 m or
        ' more mean the room must be measured between the beams.
        If HARI = "GD" Then
            TextBox3.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            MsgBox("梁が規定以下です「一般居室」で計算して下さい。", MsgBoxStyle.Information)
            SYORI = "ON"
            Exit Sub
        ElseIf HARI = "NNG" Then
            TextBox3.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            MsgBox("梁が規定以上です,部屋の寸法を梁の所にして計算して下さい。", MsgBoxStyle.Information)
            SYORI = "ON"
            Exit Sub
        End If

        ' Heat detectors are refused at 8 m or higher. TENJOU comes from the mapping in
        ' KEISANKAISHIB.
        If KANCHIKI <> "煙感知器" Then
            If TENJOU >= 8 Then
                TextBox3.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = ""
                MsgBox("この感知器は8ｍ以上では使用できません。煙感知器を選択して下さい。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        Exit Sub

ENN:
        Opacity = 0.6
        MsgBox("判定欄でエラーが発生しました。", MsgBoxStyle.Critical)
        Opacity = 1.0

    End Sub
    ''' <summary>
    ''' Sets the area per smoke detector from the class and the height band, then counts.
    ''' </summary>
    Private Sub KEMURIKEISANB()
        '煙感知器の計算
        On Error GoTo ENN

        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"

        ' Class 1 (RadioButton2) and class 2 allow a long side under 30 m. Class 3 allows under 20
        ' m. With none checked, SYUBETU keeps its earlier value.
        If RadioButton1.Checked = True Then
            MsgBox("煙感知器に特種はありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        ElseIf RadioButton2.Checked = True Then
            SYUBETU = "ICHI"
        ElseIf RadioButton3.Checked = True Then
            SYUBETU = "NI"
        ElseIf RadioButton4.Checked = True Then
            SYUBETU = "SAN"
        End If

        ' A 2 by 30 room with class 1 or 2 is rejected; a 2 by 29 room passes.
        If SYUBETU = "ICHI" Or SYUBETU = "NI" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 30 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
            If ComboBox9.Text >= 30 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        If SYUBETU = "SAN" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 20 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
            If ComboBox9.Text >= 20 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        ' SYORI set here is not checked in this routine. MENSEKI is still set, and KEISANSYORIB
        ' stops on the flag.
        HANTEIRANB()

        ' At 20 m or more, MENSEKI is 0, so no count is made.
        If TENJOU >= 20 Then
            MsgBox("煙感知器は２０ｍ以上では使用できません。他の感知器を選択して下さい。", MsgBoxStyle.Information)
            TextBox3.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            MENSEKI = 0
        End If

        ' From 15 to under 20 m only class 1 gets an area. Classes 2 and 3 get a message, and
        ' MENSEKI stays 0.
        If TENJOU >= 15 And TENJOU < 20 Then
            If SYUBETU = "ICHI" Then
                MENSEKI = 40
            ElseIf SYUBETU = "NI" Or SYUBETU = "SAN" Then
                MsgBox("２種,３種は、１５ｍ以上では使用できません。１種を選択して下さい。", MsgBoxStyle.Information)
            End If
        End If

        If TENJOU >= 8 And TENJOU < 15 Then
            If SYUBETU = "ICHI" Or SYUBETU = "NI" Then
                MENSEKI = 40
            ElseIf SYUBETU = "SAN" Then
                MsgBox("３種は、４ｍ以上では使用できません。１種又は２種を選択して下さい。", MsgBoxStyle.Information)
            End If
        End If

        If TENJOU >= 4 And TENJOU < 8 Then
            If SYUBETU = "ICHI" Or SYUBETU = "NI" Then
                MENSEKI = 60
            ElseIf SYUBETU = "SAN" Then
                MsgBox("３種は、４ｍ以上では使用できません。１種又は２種を選択して下さい。", MsgBoxStyle.Information)
            End If
        End If

        ' Below 4 m, class 1 or 2 covers 60 m² and class 3 covers 20 m². A 5 by 9 room with class
        ' 2 is 45 m², so the count is 1.
        If TENJOU < 4 Then
            If SYUBETU = "ICHI" Then
                MENSEKI = 60
            ElseIf SYUBETU = "NI" Then
                MENSEKI = 60
            ElseIf SYUBETU = "SAN" Then
                MENSEKI = 20
            End If
        End If

        ' These guards stop without a count after the messages above: class 3 at 4 m or more, or
        ' class 2 or 3 at 15 m or more.
        If KANCHIKI = "煙感知器" Then
            If TENJOU >= 4 And RadioButton4.Checked = True Then
                TextBox3.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = ""
                SYORI = "ON"
                Exit Sub
            End If
            If TENJOU >= 15 And RadioButton3.Checked = True Then
                TextBox3.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = ""
                SYORI = "ON"
                Exit Sub
            End If
            If TENJOU >= 15 And RadioButton4.Checked = True Then
                TextBox3.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = ""
                SYORI = "ON"
                Exit Sub
            End If
        End If

        ' Reached only when no guard stopped the routine. KEISANSYORIB still checks SYORI from
        ' HANTEIRANB and MENSEKI for 0.
        KEISANSYORIB()

        Exit Sub

ENN:
        Opacity = 0.6
        MsgBox("煙計算でエラーが発生しました。", MsgBoxStyle.Critical)
        Opacity = 1.0

    End Sub
End Class
