' Checks a room's inputs on this form, works out how many smoke detectors it needs, and saves the
' inputs and result as one row of a results table. KEISANKAISHIA checks the data number, width,
' depth, ceiling height and beam depth, turns the height choice into a number in TENJOU, then
' hands off by detector type. For smoke detectors, KEMURIKEISANA checks for narrow rooms, calls
' HANTEIRANA for the beam and height rules, picks a coverage per detector into MENSEKI, and calls
' KEISANSYORIA to fill the area, coverage and count boxes. A refusal is marked by SYORI set to
' "ON" or by MENSEKI left at 0, and either one makes KEISANSYORIA return without a count.
' KEISANKAISHIA then copies the boxes into the row of EE named by the data number.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saved results, one row per data number from 1 to 100. Columns 1 to 14 hold the calculation
    ''' kind, the ComboBox4 and ComboBox5 texts, width, depth, height and beam choices, detector
    ''' type and class, room area, coverage per detector, detector count, construction and
    ''' small-section area.
    ''' </summary>
    Private EE(,) As String
    ''' <summary>
    ''' A representative height in metres for the chosen range, so later code can use range tests
    ''' such as TENJOU &gt;= 4 And TENJOU &lt; 15.
    ''' </summary>
    Private TENJOU As Integer
    Private SOUSAD As String
    Private SYUBETU As String
    ''' <summary>
    ''' Beam verdict: "OK", "NG", or "NNG" for a beam of 1 m or more.
    ''' </summary>
    Private HARI As String
    Private KANCHI As String
    Private BOU As String
    Private BOUKA As String
    ''' <summary>
    ''' "ON" means a rule refused the room. KEISANSYORIA then resets it and skips the count.
    ''' </summary>
    Private SYORI As String
    Private nn As Integer
    Private KARIA As Double
    Private KARIB As Integer
    ''' <summary>
    ''' During the zone-size warnings this holds the room area, rounded because it is an Integer.
    ''' After that it is the floor area one detector covers, and 0 means no coverage was chosen.
    ''' </summary>
    Private MENSEKI As Integer
    Private NAGAI As String
    Private QQ As String

    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label

    Private Sub KEISANKAISHIA()
        ' Val reads leading digits, so "12abc" passes this test as 12, but the CLng below rejects
        ' it. The range also keeps the EE row index within 1 to 100.
        If Val(TextBox1.Text) < 1 Or Val(TextBox1.Text) > 100 Then
            MsgBox("1以上100以下の数値にして下さい。")
            Exit Sub
        End If
        ' Clearing the flag here keeps a refusal from the previous run from blocking this one.
        If SYORI = "ON" Then
            SYORI = "OFF"
        End If
        Try
            ' ABC is only a conversion test here, and the dimension check below replaces its
            ' value.
            ABC = CLng(TextBox1.Text)
        Catch ex As Exception
            MsgBox("データNOは数字を入力して下さい。")
            With TextBox1
                .Text = ""
                .Focus()
            End With
            Exit Sub
        End Try
        If SOUSAD = "小区画計算" And Val(ComboBox12.Text) = 0 Then
            MsgBox("小区画の面積を入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If SOUSAD = "小区画計算" And KANCHIKI <> "煙感知器" Then
            If ComboBox12.Text <= 5 And TextBox3.Text = "0.4m-1m未満" Then
                HARI = "OK"
            End If
        End If
        If SOUSAD = "小区画計算" And KANCHIKI = "煙感知器" Then
            If ComboBox12.Text <= 10 And TextBox3.Text = "0.6m-1m未満" Then
                HARI = "OK"
            End If
        End If
        If ComboBox9.Text = "" Or ComboBox10.Text = "" Then
            MsgBox("間口又は奥行き寸法を入力して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            ABC = CLng(ComboBox9.Text) + CLng(ComboBox10.Text)
        Catch ex As Exception
            MsgBox("間口又は奥行き寸法は数字を入力して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

        ' Comparing the text with a number converts the text, so "60" > 50 is true and the run
        ' stops.
        If ComboBox9.Text > 50 Or ComboBox10.Text > 50 Then
            MsgBox("注意：一辺が５０ｍを超える場合は警戒区域を分ける必要があります。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' When DD(8, 2) or DD(10, 2) is "表示", rooms over 600 ㎡ or 1000 ㎡ get a warning. Answering
        ' Yes continues the run and No stops it.
        If DD(8, 2) = "表示" Then
            MENSEKI = CDbl(ComboBox9.Text) * CDbl(ComboBox10.Text)
            If MENSEKI > 600 Then
                QQ = MsgBox("部屋面積が" & MENSEKI & "㎡です：600㎡を超える場合は警戒区域を分ける必要があります。" & vbCrLf & "計算を続けますか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If QQ = vbYes Then
                    MENSEKI = 0
                Else
                    If QQ = vbNo Then Exit Sub
                End If
            End If
        End If
        If DD(10, 2) = "表示" Then
            MENSEKI = CDbl(ComboBox9.Text) * CDbl(ComboBox10.Text)
            If MENSEKI > 1000 Then
                QQ = MsgBox("部屋面積が" & MENSEKI & "㎡です：1000㎡を超える場合は警戒区域を分ける必要があります。" & vbCrLf & "計算を続けますか?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
                If QQ = vbYes Then
                    MENSEKI = 0
                Else
                    If QQ = vbNo Then Exit Sub
                End If
            End If
        End If
        If KANCHIKI = "" Then
            MsgBox("感知器の種類を入力して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' From here on, MENSEKI is the coverage per detector. Starting at 0 means a detector
        ' routine that picks no coverage produces no count.
        MENSEKI = 0
        ' Each range maps to a value inside the ranges tested later. Below 4 m becomes 1, 4–8 m
        ' becomes 6, the 8 m and 15 m choices become 10, 15–20 m becomes 18, and 20 m and up
        ' becomes 25.
        If ComboBox2.Text = "4m未満" Then
            TENJOU = 1
        ElseIf ComboBox2.Text = "4m-8m未満" Then
            TENJOU = 6
        ElseIf ComboBox2.Text = "8m以上" Then
            TENJOU = 10
        ElseIf ComboBox2.Text = "4m-15m未満" Then
            TENJOU = 10
        ElseIf ComboBox2.Text = "8m-15m未満" Then
            TENJOU = 10
        ElseIf ComboBox2.Text = "15m-20m未満" Then
            TENJOU = 18
        ElseIf ComboBox2.Text = "20m以上" Then
            TENJOU = 25
        Else
            MsgBox("天井の高さを入力して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' HARI is set afresh from the beam choice. "0.6m未満" passes only for smoke detectors; for
        ' any other type it matches no case, and the run stops with a message.
        If ComboBox3.Text = "梁なし" Then
            HARI = "OK"
        ElseIf ComboBox3.Text = "0.4m未満" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "0.6m未満" And KANCHIKI = "煙感知器" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "0.4m-1m未満" Then
            HARI = "NG"
        ElseIf Trim(ComboBox3.Text) = "0.6m-1m未満" Then
            HARI = "NG"
        ElseIf Trim(ComboBox3.Text) = "1m以上" Then
            HARI = "NG"
        Else
            MsgBox("梁の高さを入力して下さい。", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' In small-section mode, a non-smoke detector passes with a section area up to 5 and a
        ' 0.4–1 m beam, and an area above 5 stops the run. For smoke detectors the limits are 10
        ' and 0.6–1 m.
        If SOUSAD = "小区画計算" And KANCHIKI <> "煙感知器" Then
            If ComboBox12.Text <= 5 And ComboBox3.Text = "0.4m-1m未満" Then
                HARI = "OK"
            ElseIf ComboBox12.Text > 5 Then
                MsgBox("面積が規定以上です、警戒区域を変更して下さい。")
                Exit Sub
            End If
        End If
        If SOUSAD = "小区画計算" And KANCHIKI = "煙感知器" Then
            If ComboBox12.Text <= 10 And ComboBox3.Text = "0.6m-1m未満" Then
                HARI = "OK"
            ElseIf ComboBox12.Text > 10 Then
                MsgBox("面積が規定以上です、警戒区域を変更して下さい。")
                Exit Sub
            End If
        End If
        If RadioButton5.Checked = True Then TAISHOU = "耐火"
        If RadioButton6.Checked = True Then TAISHOU = "その他"
        ' A routine that stops without a count leaves these empty, so no earlier result is stored.
        Call NYURYOKUCLIAR()

        ' A recognised KANCHIKI runs exactly one routine. Any other value runs none, and the boxes
        ' are saved empty.
        If KANCHIKI = "煙感知器" Then
            Call KEMURIKEISANA()
        End If
        If KANCHIKI = "差動スポット" Then
            Call SADOUKEISANA()
        End If
        If KANCHIKI = "補償スポット" Then
            Call HOSHOUKEISANA()
        End If
        If KANCHIKI = "定温スポット" Or KANCHIKI = "定温防水スポット" Then
            Call TEIONKEISANA()
        End If
        If KANCHIKI = "熱アナログ" Then
            Call ANALOGKEISANA()
        End If
        Label16.Text = "設定を変更して再計算出来ます。次の計算は「次の計算」をクリック"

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

        ' Saving under a data number that is already used overwrites that row of EE.
        nn = Val(TextBox1.Text)
        If SOUSAD = "小区画計算" Then
            EE(nn, 1) = "小区画計算"
        Else
            EE(nn, 1) = "一般居室"
        End If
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
        EE(nn, 14) = ComboBox12.Text
        Button4.Focus()
        StatusBar1.Panels(0).Text = "設定を変更して再計算出来ます。"
        StatusBar1.Panels(1).Text = "計算結果保存完了"

    End Sub
    Private Sub KEISANSYORIA()
        On Error GoTo ERR1
        ' A refusal earlier in the run ends here and resets the flag.
        If SYORI = "ON" Then
            SYORI = "OFF"
            Exit Sub
        End If
        ' A zero coverage means no count, and this exit also avoids dividing by zero.
        If MENSEKI = 0 Then Exit Sub
        TextBox6.Text = CDbl(ComboBox9.Text) * CDbl(ComboBox10.Text)
        ' This rounds up the detector count. For a 200 ㎡ room at 75 ㎡ each, KARIA is 266.7 and
        ' KARIB is 200, so the count is 3. For 150 ㎡, both are 200 and the count is 2.
        KARIA = CDbl(TextBox6.Text) / MENSEKI * 100
        KARIB = Int(CDbl(TextBox6.Text) / MENSEKI) * 100
        If KARIA > KARIB Then
            TextBox7.Text = KARIB / 100 + 1
        End If
        If KARIA = KARIB Then TextBox7.Text = KARIB / 100
        ' KEISANKAISHIA saves TextBox3 (coverage), TextBox6 (area) and TextBox7 (count).
        TextBox3.Text = MENSEKI
        Exit Sub
ERR1:
        ' Any error, such as a non-numeric dimension, dims the form while the message shows, and
        ' the boxes keep their current values.
        Me.Opacity = 0.6
        MsgBox("計算処理でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub
    Private Sub HANTEIRANA()
        On Error GoTo ERR1
        ' Starting at "OK" means a beam choice that matches no case still passes.
        HARI = "OK"
        If RadioButton5.Checked = True Then
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If
        If Trim(ComboBox3.Text) = "梁なし" Then
            HARI = "OK"
        ElseIf ComboBox3.Text = "0.4m未満" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "0.6m未満" And KANCHIKI = "煙感知器" Then
            HARI = "OK"
        ElseIf Trim(ComboBox3.Text) = "0.4m-1m未満" Then
            HARI = "NG"
        ElseIf Trim(ComboBox3.Text) = "0.6m-1m未満" Then
            HARI = "NG"
        ElseIf Trim(ComboBox3.Text) = "1m以上" Then
            HARI = "NNG"
        End If
        If SOUSAD = "小区画計算" And KANCHIKI <> "煙感知器" Then
            If ComboBox12.Text <= 5 And ComboBox3.Text = "0.4m-1m未満" Then
                HARI = "OK"
            End If
        End If
        If SOUSAD = "小区画計算" And KANCHIKI = "煙感知器" Then
            If ComboBox12.Text <= 10 And ComboBox3.Text = "0.6m-1m未満" Then
                HARI = "OK"
            End If
        End If
        ' Clearing the boxes and setting SYORI makes the caller's later KEISANSYORIA call exit
        ' without a count, even if the caller goes on to pick a coverage.
        If HARI = "NG" Then
            TextBox3.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            MsgBox("梁が規定以上です「小区画が連続」で計算して下さい。", MsgBoxStyle.Information)
            SYORI = "ON"
            Exit Sub
        End If
        If HARI = "NNG" Then
            TextBox3.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            MsgBox("梁が規定以上です,部屋の寸法を梁の所にして計算して下さい。", MsgBoxStyle.Information)
            SYORI = "ON"
            Exit Sub
        End If

        ' "8m以上", "4m-15m未満" and every higher choice map to 10 or more, so these choices all stop
        ' here. This exit does not set SYORI.
        If Not (KANCHIKI = "煙感知器") And TENJOU >= 8 Then
            TextBox3.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            MsgBox("この感知器は8ｍ以上では使用できません。煙感知器を選択して下さい。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Exit Sub
ERR1:
        Me.Opacity = 0.6
        MsgBox("判定欄でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub
    Private Sub KEMURIKEISANA()
        On Error GoTo ERR1
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"
        ' Class special stops here with MENSEKI still at 0 from KEISANKAISHIA, so no count is
        ' made.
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
        ' A room under 3 m one way and at least 30 m (class 1 or 2) or 20 m (class 3) the other
        ' way is refused in either orientation. For example, 2.5 × 25 is refused only for class 3.
        If (SYUBETU = "ICHI") Or (SYUBETU = "NI") Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 30 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
            If ComboBox9.Text >= 30 And ComboBox10.Text < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "SAN" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 20 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
            If ComboBox9.Text >= 20 And ComboBox10.Text < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        ' A refusal inside HANTEIRANA does not stop this routine. It takes effect through SYORI
        ' when KEISANSYORIA runs.
        Call HANTEIRANA()
        ' With TENJOU 25 there is no coverage. With 18, class 1 covers 75; with 6 or 10, classes 1
        ' and 2 cover 75; with 1, classes 1 and 2 cover 150 and class 3 covers 50. A class that
        ' only gets a message keeps MENSEKI at 0.
        If TENJOU >= 20 Then
            MsgBox("煙感知器は２０ｍ以上では使用できません。他の感知器を選択して下さい。", MsgBoxStyle.Information)

            TextBox3.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            MENSEKI = 0
        End If
        If TENJOU >= 15 And TENJOU < 20 Then
            If SYUBETU = "ICHI" Then
                MENSEKI = 75
            ElseIf SYUBETU = "NI" Or SYUBETU = "SAN" Then
                MsgBox("２種,３種は、１５ｍ以上では使用できません。１種を選択して下さい。", MsgBoxStyle.Information)
            End If
        End If
        If TENJOU >= 4 And TENJOU < 15 Then
            If SYUBETU = "ICHI" Or SYUBETU = "NI" Then
                MENSEKI = 75
            ElseIf SYUBETU = "SAN" Then
                MsgBox("３種は、４ｍ以上では使用できません。１種又は２種を選択して下さい。", MsgBoxStyle.Information)

            End If
        End If
        If TENJOU < 4 Then
            If SYUBETU = "ICHI" Then
                MENSEKI = 150
            ElseIf SYUBETU = "NI" Then
                MENSEKI = 150
            ElseIf SYUBETU = "SAN" Then
                MENSEKI = 50
            End If
        End If
        If KANCHIKI = "煙感知器" Then
            ' These classes were only shown a message above. Clearing the boxes and setting SYORI
            ' here makes sure no count is left for them.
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
        Call KEISANSYORIA()
        Exit Sub
ERR1:
        Me.Opacity = 0.6
        MsgBox("煙計算でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub
End Class
