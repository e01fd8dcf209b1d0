' Works out how many spot detectors a narrow room needs along its length (width in ComboBox9,
' length or walking distance in ComboBox10) and stores the result in a row of EE. KEISANKAISHIC
' validates the form, turns the ceiling-height choice into a number in TENJOU and dispatches on
' KANCHIKI to one routine per detector type. KEMURIKEISANC and SADOUKEISANC check the room shape,
' call HANTEIRANC for the beam and height checks, choose a spacing in MENSEKI and hand over to
' KEISANSYORIC. The routines share form-level fields: MENSEKI is zeroed before dispatch, and SYORI
' set to "ON" by any check makes KEISANSYORIC skip the count and clear the flag. Every routine
' dims the form while its own error message is shown.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

#End Region

    Private Sub KEISANKAISHIC()

        ' Any runtime error here jumps to the handler below. One example is combo text that cannot
        ' be converted for the numeric comparisons.
        On Error GoTo keisan_kaishi_err
        If Val(TextBox1.Text) < 1 Or Val(TextBox1.Text) > 100 Then
            MsgBox("1以上100以下の数値にして下さい。")
            Exit Sub
        End If
        ' A smoke run that stops before KEISANSYORIC leaves SYORI at "ON". Clearing it here stops
        ' that old flag from making this run's KEISANSYORIC skip its count.
        If SYORI = "ON" Then
            SYORI = "OFF"
        End If

        If ComboBox9.Text = "" Or ComboBox10.Text = "" Then '4-9追加
            MsgBox("間口又は奥行き寸法を入力して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' The text is converted to a number for the comparison, so "2.5" passes and "3" stops the
        ' run; only widths under 3 go on.
        If ComboBox9.Text >= 3 Then '4-9追加
            MsgBox("間口は3m未満が対象です。3m以上は一般居室にて計算して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If ComboBox9.Text >= 3 And ComboBox10.Text < 3 Then '3-20
            MsgBox("間口と歩行距離が逆に入力されています。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If KANCHIKI = "" Then '3-20
            MsgBox("感知器の種類を入力して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If

        'バグ対策
        MENSEKI = 0
        ' MENSEKI was zeroed just above so that a routine which picks no spacing leaves 0, and
        ' KEISANSYORIC then stores no count. TENJOU gets one number per height range, and later
        ' tests compare it with 4, 8, 15 and 20. For example, "15m-20m未満" gives 18, which falls in
        ' the 15-to-20 band of KEMURIKEISANC.
        If ComboBox2.Text = "4m未満" Then
            TENJOU = 1
        ElseIf "4m-8m未満" = ComboBox2.Text Then
            TENJOU = 6
        ElseIf "8m以上" = ComboBox2.Text Then
            TENJOU = 10
        ElseIf "4m-15m未満" = ComboBox2.Text Then
            TENJOU = 10
        ElseIf "8m-15m未満" = ComboBox2.Text Then
            TENJOU = 10
        ElseIf "15m-20m未満" = ComboBox2.Text Then
            TENJOU = 18
        ElseIf "20m以上" = ComboBox2.Text Then
            TENJOU = 25
        Else
            MsgBox("天井の高さを入力して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If

        '梁判定 

        If ComboBox3.Text = "梁なし" Then
            ' A choice that matches no branch stops the run. For instance, "0.6m未満" with any
            ' detector other than the smoke type falls to the Else. KEMURIKEISANC and SADOUKEISANC
            ' work out HARI again through HANTEIRANC.
            HARI = "OK"
        ElseIf ComboBox3.Text = "0.4m未満" Then '3-12追加
            HARI = "OK"
        ElseIf "0.6m未満" = Trim(ComboBox3.Text) And KANCHIKI = "煙感知器" Then

            HARI = "OK"
        ElseIf "0.4m-1m未満" = Trim(ComboBox3.Text) Then
            HARI = "NG"
        ElseIf "0.6m-1m未満" = Trim(ComboBox3.Text) Then
            HARI = "NG"
        ElseIf "1m以上" = Trim(ComboBox3.Text) Then
            HARI = "NG"

        Else
            MsgBox("梁の高さを入力して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If

        If RadioButton5.Checked = True Then
            TAISHOU = "耐火"
        End If

        If RadioButton6.Checked = True Then
            TAISHOU = "その他"
        End If
        ' A routine that stops without a count leaves these empty, so no earlier result is stored.
        TextBox3.Text = ""
        TextBox7.Text = ""


        ' The routine chosen by KANCHIKI fills TextBox3 and TextBox7 through KEISANSYORIC when it
        ' reaches a count. A KANCHIKI value that matches none of these leaves both empty.
        If KANCHIKI = "煙感知器" Then
            KEMURIKEISANC()
        End If


        If KANCHIKI = "差動スポット" Then '補正差動5-17
            SADOUKEISANC()
        End If
        If KANCHIKI = "補償スポット" Then
            HOSHOUKEISANC()
        End If
        If KANCHIKI = "定温スポット" Or KANCHIKI = "定温防水スポット" Then
            TEIONKEISANC()
        End If
        If KANCHIKI = "熱アナログ" Then
            ANALOGKEISANC()
        End If

        Label16.Text = "設定を変更して再計算出来ます。次の計算は「次の計算」をクリック"

        'データ抜き出し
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

        ' Row nn is written even when the routine stopped without a count, so columns 11 and 12
        ' then hold empty strings. Running again with the same TextBox1 value overwrites the row.
        EE(nn, 1) = "細長い部屋"
        EE(nn, 2) = Trim(ComboBox4.Text)
        EE(nn, 3) = Trim(ComboBox5.Text)
        EE(nn, 4) = ComboBox9.Text
        EE(nn, 5) = ComboBox10.Text
        EE(nn, 6) = Trim(ComboBox2.Text)
        EE(nn, 7) = Trim(ComboBox3.Text)
        EE(nn, 8) = KANCHIKI
        EE(nn, 9) = KANCHI
        EE(nn, 11) = TextBox3.Text
        EE(nn, 12) = TextBox7.Text

        EE(nn, 13) = BOU


        Button4.Focus() '3-20
        StatusBar1.Panels(0).Text = "設定を変更して再計算出来ます。"
        StatusBar1.Panels(1).Text = "計算結果保存完了"
        Exit Sub

keisan_kaishi_err:
        ' The form is dimmed only while the modal message is open and goes back to full opacity
        ' once it closes.
        Me.Opacity = 0.6
        MsgBox("細長い部屋計算開始でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Divides the length in ComboBox10 by the spacing in MENSEKI, writes the rounded-up count to
    ''' TextBox7 and writes the spacing to TextBox3.
    ''' </summary>
    Private Sub KEISANSYORIC()
        On Error GoTo SYORI_ERR

        ' "ON" means a check earlier in this run has already cleared the outputs. The flag is used
        ' up here so it cannot block the next run.
        If SYORI = "ON" Then
            SYORI = "OFF"
            Exit Sub
        End If
        ' MENSEKI stays 0 when no spacing applies, for example a SADOUKEISANC run with TENJOU of 8
        ' or more. Returning here leaves the outputs empty instead of computing with a zero
        ' spacing.
        If MENSEKI = 0 Then Exit Sub

        '計算処理

        KARIA = ComboBox10.Text / MENSEKI * 100
        KARIB = Int(ComboBox10.Text / MENSEKI) * 100

        ' Any leftover part of a spacing adds one detector, so 25 / 15 gives 1 + 1 = 2, and an
        ' exact fit adds none: 30 / 15 gives 2.
        If KARIA > KARIB Then
            TextBox7.Text = KARIB / 100 + 1
        End If
        If KARIA = KARIB Then
            TextBox7.Text = KARIB / 100
        End If


        TextBox3.Text = MENSEKI
        Exit Sub

SYORI_ERR:
        Me.Opacity = 0.6
        MsgBox("計算処理でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub
    ''' <summary>
    ''' Checks the beam depth and the ceiling height. Because it returns to its caller either way,
    ''' it signals a stop by clearing the outputs and, for beams, by setting SYORI to "ON".
    ''' </summary>
    Private Sub HANTEIRANC()

        On Error GoTo On_Error
        ' HARI starts at "OK", so a ComboBox3 value that matches no branch below passes the beam
        ' check.
        HARI = "OK"

        If RadioButton5.Checked = True Then
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If

        '梁判定 後処理するので最初から処理

        If Trim(ComboBox3.Text) = "梁なし" Then
            HARI = "OK"

        ElseIf ComboBox3.Text = "0.4m未満" Then
            HARI = "OK"
        ElseIf "0.6m未満" = Trim(ComboBox3.Text) And KANCHIKI = "煙感知器" Then

            HARI = "OK"
        ElseIf "0.4m-1m未満" = Trim(ComboBox3.Text) Then
            HARI = "NG"
        ElseIf "0.6m-1m未満" = Trim(ComboBox3.Text) Then
            HARI = "NG"
        ElseIf "1m以上" = Trim(ComboBox3.Text) Then
            ' The deepest range gets its own code so that it can show a different message from the
            ' "NG" ranges.
            HARI = "NNG"
        End If

        If HARI = "NG" Then
            TextBox3.Text = ""
            TextBox7.Text = ""
            MsgBox("梁が規定以上です「小区画が連続」で計算して下さい。", MsgBoxStyle.Information)
            SYORI = "ON"
            Exit Sub
        End If
        If HARI = "NNG" Then
            TextBox3.Text = ""
            TextBox7.Text = ""
            MsgBox("梁が規定以上です,部屋の寸法を梁の所にして計算して下さい。", MsgBoxStyle.Information)
            SYORI = "ON"
            Exit Sub
        End If

        ' This stop does not set SYORI. For SADOUKEISANC the count is still prevented, because its
        ' spacing table covers only TENJOU below 8 and so leaves MENSEKI at 0.
        If KANCHIKI <> "煙感知器" And TENJOU >= 8 Then

            TextBox3.Text = ""
            TextBox7.Text = ""
            MsgBox("この感知器は8ｍ以上では使用できません。煙感知器を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '表示は無し
        Exit Sub
On_Error:
        Me.Opacity = 0.6
        MsgBox("判定欄でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Rejects the RadioButton1 class, takes SYUBETU from the class buttons, checks shape and
    ''' height, picks a spacing of 30 or 20 and calls KEISANSYORIC.
    ''' </summary>
    Private Sub KEMURIKEISANC()
        On Error GoTo KEMURI_KEISAN_ERR
        NAGAI = "間口が3m以上の部屋は一般居室にて計算して下さい。"

        If RadioButton1.Checked = True Then
            MsgBox("煙感知器に特種はありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If RadioButton2.Checked = True Then
            SYUBETU = "ICHI"
        ElseIf RadioButton3.Checked = True Then
            SYUBETU = "NI"

        ElseIf RadioButton4.Checked = True Then
            SYUBETU = "SAN"
        End If


        ' KEISANKAISHIC already required a width under 3, so the second test rejects any length
        ' under 3. For example, width 2 with length 2.5 shows NAGAI and stops.
        If SYUBETU = "ICHI" Or SYUBETU = "NI" Then
            If ComboBox9.Text >= 3 And ComboBox10.Text >= 30 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text < 30 And ComboBox10.Text < 3 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        If SYUBETU = "SAN" Then
            If ComboBox9.Text >= 3 And ComboBox10.Text >= 20 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text < 20 And ComboBox10.Text < 3 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If


        ' HANTEIRANC may set SYORI to "ON". A spacing is still chosen below, but KEISANSYORIC then
        ' returns without a count.
        HANTEIRANC()

        ' "20m以上" maps to TENJOU 25, so the outputs are cleared and MENSEKI is forced to 0, which
        ' KEISANSYORIC treats as no count.
        If TENJOU >= 20 Then
            MsgBox("煙感知器は２０ｍ以上では使用できません。他の感知器を選択して下さい。", MsgBoxStyle.Information)
            TextBox3.Text = ""
            TextBox7.Text = ""
            MENSEKI = 0
        End If

        ' In the 15-to-20 band only class 1 gets a spacing. Other classes keep MENSEKI at 0 and
        ' are also stopped by the checks further down.
        If TENJOU >= 15 And TENJOU < 20 Then 'バグ対策3-20又
            If SYUBETU = "ICHI" Then
                MENSEKI = 30
            Else
                MsgBox("２種,３種は、１５ｍ以上では使用できません。１種を選択して下さい。", MsgBoxStyle.Information)
            End If
        End If

        ' Example: class 2, ceiling "4m-8m未満" (TENJOU 6) and length 25 give spacing 30. KARIA 83.3
        ' is greater than KARIB 0, so one detector.
        If TENJOU < 15 Then '4-9無理な念のため
            If SYUBETU = "ICHI" Or SYUBETU = "NI" Then
                MENSEKI = 30
            ElseIf SYUBETU = "SAN" Then
                MENSEKI = 20
            End If
        End If

        If KANCHIKI = "煙感知器" Then
            ' These exits skip KEISANSYORIC, so SYORI stays "ON" until KEISANKAISHIC clears it at
            ' the start of the next run. Class 3 with TENJOU 6 ends here with empty outputs.
            If TENJOU >= 4 And RadioButton4.Checked = True Then
                TextBox3.Text = ""
                TextBox7.Text = ""
                SYORI = "ON"
                Exit Sub
            End If
            If TENJOU >= 15 And RadioButton3.Checked = True Then
                TextBox3.Text = ""
                TextBox7.Text = ""
                SYORI = "ON"
                Exit Sub
            End If
            If TENJOU >= 15 And RadioButton4.Checked = True Then
                TextBox3.Text = ""
                TextBox7.Text = ""
                SYORI = "ON"
                Exit Sub
            End If

        End If


        KEISANSYORIC()


        Exit Sub

KEMURI_KEISAN_ERR:
        Me.Opacity = 0.6
        MsgBox("煙計算でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1

    End Sub

    ''' <summary>
    ''' Handles only classes 1 and 2, taking BOUKA from the fire-resistance buttons. It picks a
    ''' spacing of 15, 10, 13 or 8 from the class and BOUKA pair, and only when TENJOU is below 8.
    ''' </summary>
    Private Sub SADOUKEISANC()

        On Error GoTo On_Error
        NAGAI = "間口が3m以上の部屋は一般居室にて計算して下さい。"

        ' This message alone does not stop the routine. The class check below then finds neither
        ' RadioButton2 nor RadioButton3 checked and stops it.
        If RadioButton1.Checked = True Then
            MsgBox("差動スポット型感知器に特種はありません。", MsgBoxStyle.Exclamation)
        ElseIf RadioButton4.Checked = True Then
            MsgBox("差動スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If RadioButton2.Checked = False And RadioButton3.Checked = False Then

            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        CH = "MIMAN"

        If RadioButton5.Checked = True Then
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If

        If RadioButton1.Checked = True Then
            SYUBETU = "TOKU"
        ElseIf RadioButton2.Checked = True Then
            SYUBETU = "ICHI"
        ElseIf RadioButton3.Checked = True Then
            SYUBETU = "NI"
        End If

        ' As in KEMURIKEISANC, the second test in each block rejects any length under 3, since the
        ' width is already below 3.
        If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
            If ComboBox9.Text >= 3 And ComboBox10.Text >= 15 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text < 15 And ComboBox10.Text < 3 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If

        End If

        If SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
            If ComboBox9.Text >= 3 And ComboBox10.Text >= 10 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)

                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text < 10 And ComboBox10.Text < 3 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If

        End If

        If SYUBETU = "NI" And BOUKA = "TAIKA" Then
            If ComboBox9.Text >= 3 And ComboBox10.Text >= 13 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text < 13 And ComboBox10.Text < 3 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        If SYUBETU = "NI" And BOUKA = "SONOTA" Then
            If ComboBox9.Text >= 3 And ComboBox10.Text >= 8 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text < 8 And ComboBox10.Text < 3 Then '4-9追加
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If


        HANTEIRANC()

        ' Example: class 1, RadioButton5, TENJOU 1 and length 40 give spacing 15. 40 / 15 = 2.67
        ' leaves a remainder, so TextBox7 shows 3.
        If TENJOU < 8 Then '3-26

            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                MENSEKI = 15
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 10
            End If


            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 13
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 8
            End If
        End If

        KEISANSYORIC()

        Exit Sub
On_Error:
        Me.Opacity = 0.6
        MsgBox("エラーが発生しました。SADOU_KEISAN", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub
End Class
