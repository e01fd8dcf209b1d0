Imports System.Data.OleDb

Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Module-level string. SADOUKEISANA and HOSHOUKEISANA set it to "MIMAN" just after their class
    ''' checks pass. TEIONKEISANA never assigns it, so after a fixed-temperature calculation it
    ''' still holds whatever an earlier call left there.
    ''' </summary>
    Dim CH As String

#Region "差動スポット型感知器"
    '差動スポット型感知器
    Private Sub SADOUKEISANA()
        ' The ComboBox text is compared straight against numbers, so a non-numeric entry fails its
        ' conversion at the first comparison and jumps to ERR_SADOU.
        On Error GoTo ERR_SADOU
        '文言設定
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"
        '種別確認
        If RadioButton1.Checked = True Then
            ' There is no Exit Sub here. The check below ends the routine whenever neither
            ' RadioButton2 nor RadioButton3 is checked.
            MsgBox("差動スポット型感知器に特種はありません。", MsgBoxStyle.Exclamation)
        ElseIf RadioButton4.Checked = True Then
            ' A class 3 selection is the only class choice that ends the routine here. Class 1 and
            ' class 2 continue to the next check.
            MsgBox("差動スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Both operands of And are evaluated. The routine continues only when class 1 or class 2
        ' is selected.
        If RadioButton2.Checked = False And RadioButton3.Checked = False Then
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '種別設定
        CH = "MIMAN"
        '防火設定
        If RadioButton5.Checked = True Then
            ' If neither RadioButton5 nor RadioButton6 is checked, BOUKA is not assigned. It keeps
            ' the value from an earlier call, and the length tables and area tables below then use
            ' that stale value.
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If

        If RadioButton1.Checked = True Then
            ' RadioButton1 is tested first, so it takes priority if more than one of these buttons
            ' reports Checked.
            SYUBETU = "TOKU"
        ElseIf RadioButton2.Checked = True Then
            SYUBETU = "ICHI"
        ElseIf RadioButton3.Checked = True Then
            SYUBETU = "NI"
        End If
        'データ取得
        If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
            'メイン処理
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 15 Then
                ' One dimension is under 3 and the other is at or above the limit for this class
                ' and fire-resistance pair. For example, 2.5 and 16 stops here, while 2.5 and 14
                ' passes on to the area calculation. NYURYOKUCLIAR runs before the message box
                ' appears.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                ' SYORI is set to "ON" only on the narrow-room exits. The normal path leaves it
                ' unchanged.
                SYORI = "ON"
                ' Leaving here skips HANTEIRANA and KEISANSYORIA, so MENSEKI is not touched on
                ' this path.
                Exit Sub
            ElseIf ComboBox9.Text >= 15 And ComboBox10.Text < 3 Then
                ' This is the mirror case with the dimensions swapped. For example, 16 and 2.5
                ' stops exactly as 2.5 and 16 does.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
            'SYUBETU=ICHI BOUKA=TAIKA
        End If
        ' The length limit is 15 for class 1 fire-resistant, 10 for class 1 other, 13 for class 2
        ' fire-resistant and 8 for class 2 other. HOSHOUKEISANA repeats these values and must be
        ' changed with this table.
        If SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                ' The comparison uses >= 10, so a length of exactly 10 with a width of 2 already
                ' counts as a narrow room. A length of 9.9 does not.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "TAIKA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                ' The class 2 fire-resistant limit is 13. For example, 2 and 13 stops here, while
                ' 2 and 12 continues.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "SONOTA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                ' The class 2 other limit is 8, the smallest of the four in this routine.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        '判定ロー
        HANTEIRANA()
        '面積設定
        If (TENJOU >= 4 And TENJOU < 8) Then
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                ' The area tables are read only after HANTEIRANA. At TENJOU 5, class 1
                ' fire-resistant gives 45. At exactly 4 the value falls in this band, not the
                ' under-4 band.
                MENSEKI = 45
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 30
            End If
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 35
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 25
            End If
        End If
        If (TENJOU < 4) Then
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                ' Below 4 the areas are roughly double those of the 4 to 8 band: 90/45 and 50/30
                ' for class 1, 70/35 and 40/25 for class 2. When TENJOU is 8 or more, neither band
                ' matches and MENSEKI keeps its previous value going into KEISANSYORIA.
                MENSEKI = 90
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 50
            End If
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 70
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 40
            End If
        End If
        ' MENSEKI, SYUBETU and BOUKA must be set before this call.
        KEISANSYORIA()
        ' This exit keeps the normal path from falling through into the error handler below.
        Exit Sub

        ''エラーリカバリー
ERR_SADOU:
        ' Any runtime error in the routine lands here, including text that will not convert to a
        ' number. The form is dimmed while the message is shown and then restored.
        Opacity = 0.6
        ' The routine tag in the message is the only thing that tells the three error handlers
        ' apart.
        MsgBox("エラーが発生しました。SADOU_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1

    End Sub
#End Region

#Region "定温スポット型感知器"
    '定温スポット型感知器
    Private Sub TEIONKEISANA()
        ' A conversion failure in any of the ComboBox comparisons below jumps to ERR_TEION.
        On Error GoTo ERR_TEION
        '文言設定
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"
        '種別再確認
        If RadioButton4.Checked = True Then
            ' There is no Exit Sub here. The check below ends the routine only when none of
            ' RadioButton1 to RadioButton3 is checked.
            MsgBox("定温スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
        End If

        ' And and AndAlso have equal precedence, so all three buttons must be unchecked to stop
        ' here.
        If RadioButton2.Checked = False And RadioButton3.Checked = False AndAlso RadioButton1.Checked = False Then
            ' A class 3 selection alone reaches this point, because its earlier message does not
            ' exit.
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        '防火設定 
        If RadioButton5.Checked = True Then
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If
        '種別設定
        If RadioButton1.Checked = True Then
            ' Unlike the other two detector routines, the special class is valid here and has its
            ' own length limits and areas.
            SYUBETU = "TOKU"
        ElseIf RadioButton2.Checked = True Then
            SYUBETU = "ICHI"
        ElseIf RadioButton3.Checked = True Then
            SYUBETU = "NI"
        End If
        'データ取得

        If SYUBETU = "TOKU" And BOUKA = "TAIKA" Then
            'メイン処理
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                ' The special class fire-resistant limit is 13. For example, 2 and 13 stops here,
                ' while 2 and 12.5 continues.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        If SYUBETU = "TOKU" And BOUKA = "SONOTA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                ' The special class other limit is 8.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                ' Class 1 fire-resistant and class 2 fire-resistant both use a length limit of 10.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        ' Class 1 and class 2 other both use a length limit of 6, lower than the differential
        ' detector's 10 and 8.
        If SYUBETU = "ICHI" And BOUKA = "SONOTA" Then

            ' For example, a room of 2.5 by 6 stops here under class 1 other, while the same room
            ' would continue under the differential detector's limit of 10.
            If ComboBox9.Text < 3 And ComboBox10.Text >= 6 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 6 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "TAIKA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                ' This shares the limit of 10 with class 1 fire-resistant.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "SONOTA" Then

            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 6 Then
                ' Like class 1 other, this uses a limit of 6.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 6 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        '判定ロー
        HANTEIRANA()
        '面積設定
        If (TENJOU >= 4 And TENJOU < 8) Then
            If SYUBETU = "TOKU" And BOUKA = "TAIKA" Then
                ' At TENJOU 4 up to but not including 8, the areas are: special 35/25 and class 1
                ' 30/15 (fire-resistant/other).
                MENSEKI = 35
            ElseIf SYUBETU = "TOKU" And BOUKA = "SONOTA" Then
                MENSEKI = 25
            End If
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                MENSEKI = 30
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 15
            End If
            ' The message is informational only. MENSEKI is still set and KEISANSYORIA still runs.
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MsgBox("２種は、４ｍ以上では使用できません。１種又は特種を選択して下さい。", MsgBoxStyle.Information)
                ' Class 2 is given the same 35 as the special class fire-resistant entry, so the
                ' calculation goes ahead with the special class figure.
                MENSEKI = 35
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MsgBox("２種は、４ｍ以上では使用できません。１種又は特種を選択して下さい。", MsgBoxStyle.Information)
                ' This matches the special class other value of 25.
                MENSEKI = 25
            End If
        End If
        ' Under 4 m the areas are: special 70/40, class 1 60/30, class 2 20/15 m²
        ' (fire-resistant/other).
        If (TENJOU < 4) Then
            If SYUBETU = "TOKU" And BOUKA = "TAIKA" Then
                ' For example, at TENJOU 3 the special class fire-resistant gives 70, twice its 4
                ' to 8 band value of 35.
                MENSEKI = 70
            ElseIf SYUBETU = "TOKU" And BOUKA = "SONOTA" Then
                MENSEKI = 40
            End If
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                MENSEKI = 60
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 30
            End If
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 20
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 15
            End If
        End If
        ' SYUBETU and BOUKA are both set on this path before the call. MENSEKI is also set unless
        ' TENJOU is 8 or more.
        KEISANSYORIA()
        Exit Sub

        ''エラーリカバリー
ERR_TEION:
        ' The form is dimmed while the error message is shown and then restored.
        Opacity = 0.6
        ' The routine tag in the message identifies the fixed-temperature calculation as the
        ' source.
        MsgBox("エラーが発生しました。TEION_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1
    End Sub
#End Region

#Region "補償式スポット型感知器"
    '補償式スポット型感知器
    Private Sub HOSHOUKEISANA()
        ' This uses the same class checks, length limits and areas as SADOUKEISANA.
        On Error GoTo ERR_HOSYOU
        '文言設定
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"

        '種別確認
        If RadioButton1.Checked = True Then
            ' This message does not end the routine. The check that follows stops it unless class
            ' 1 or class 2 is also checked.
            MsgBox("補償式スポット型感知器に特種はありません。", MsgBoxStyle.Exclamation)
        ElseIf RadioButton4.Checked = True Then
            MsgBox("補償式スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
            ' Class 3 ends the routine immediately, as it does in SADOUKEISANA.
            Exit Sub
        End If
        ' Class 1 or class 2 must be selected to continue.
        If RadioButton2.Checked = False And RadioButton3.Checked = False Then
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '種別設定
        CH = "MIMAN"
        '防火設定
        If RadioButton5.Checked = True Then
            ' As in the other routines, BOUKA is left unchanged when neither fire-resistance
            ' button is checked.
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
        'データ取得
        If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
            'メイン処理
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 15 Then
                ' The class 1 fire-resistant limit of 15 matches SADOUKEISANA. For example, 2 and
                ' 15 stops here, while 2 and 14 continues.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 15 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
            'SYUBETU=ICHI BOUKA=TAIKA
        End If

        If SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                ' The class 1 other limit is 10.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "TAIKA" Then

            ' The class 2 fire-resistant limit is 13. This block has no Japanese heading but
            ' behaves exactly like the others.
            If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "SONOTA" Then
            '間口の制限あり
            If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                ' The class 2 other limit is 8.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        '判定ロー
        HANTEIRANA()
        '面積設定
        If (TENJOU >= 4 And TENJOU < 8) Then
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                ' The figures in the 4 to 8 band are 45/30 for class 1 and 35/25 for class 2,
                ' identical to the differential detector.
                MENSEKI = 45
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 30
            End If
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 35
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 25
            End If
        End If
        If (TENJOU < 4) Then
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                ' Under 4, the figures are 90/50 for class 1 and 70/40 for class 2.
                MENSEKI = 90
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 50
            End If
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 70
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 40
            End If
        End If
        ' KEISANSYORIA receives the same MENSEKI that SADOUKEISANA would produce for identical
        ' inputs.
        KEISANSYORIA()
        Exit Sub

        ''エラーリカバリー
ERR_HOSYOU:
        ' The form is dimmed while the error message is shown and then restored.
        Opacity = 0.6
        ' The routine tag in the message identifies the compensated detector calculation as the
        ' source.
        MsgBox("エラーが発生しました。HOSHOU_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1
    End Sub
#End Region

End Class
