Option Explicit On 

Imports Microsoft.Office.Interop
Imports word = Microsoft.Office.Interop.Word
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loop counter over a tier's entries in the multi-tier 強電 width calculation. It is held at
    ''' form level rather than declared locally, so after KEISANLR it keeps the last index used.
    ''' </summary>
    Private ii As Integer
    ''' <summary>
    ''' Largest registered size across tiers 1 to DAN. KEISANST finds it and uses it there to scale
    ''' the depth.
    ''' </summary>
    Private OKIIYO As Integer

#Region " Windows フォーム デザイナで生成されたコード "
#End Region
#Region " 現在の登録状況表示 "
    ''' <summary>
    ''' Builds a one-line summary per tier from PAIPE into GEN and shows tiers 1 to DAN in TextBox2,
    ''' one line each. It only reads PAIPE and changes no calculation state, so every size button
    ''' calls it after storing an entry to refresh the view.
    ''' </summary>
    Private Sub GENJO()
        TextBox2.Text = ""
        '表示作成
        nn = 1
        ' GEN is rebuilt on every call so that tiers which are now empty lose their old text.
        Do
            GEN(nn) = ""
            nn = nn + 1
        Loop Until nn > 10
        nn = 1
        Do
            ' A tier shows only if its first entry is set. Later zero slots are skipped, so sizes
            ' 19 and 25 read "19+25".
            If PAIPE(1, nn) > 0 Then
                GEN(nn) = PAIPE(1, nn)
                n = 2
                Do
                    If PAIPE(n, nn) > 0 Then
                        GEN(nn) = GEN(nn) & "+" & PAIPE(n, nn)
                    End If
                    n = n + 1
                Loop Until n > 20
            End If
            nn = nn + 1
        Loop Until nn > 10
        ' Only tiers 1 to DAN are listed. Any other DAN leaves the box empty.
        If DAN = 1 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1)
        ElseIf DAN = 2 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2)
        ElseIf DAN = 3 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3)
        ElseIf DAN = 4 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3) & vbCrLf & "4段目=" & GEN(4)
        ElseIf DAN = 5 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3) & vbCrLf & "4段目=" & GEN(4) & vbCrLf & "5段目=" & GEN(5)
        ElseIf DAN = 6 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3) & vbCrLf & "4段目=" & GEN(4) & vbCrLf & "5段目=" & GEN(5) & vbCrLf & "6段目=" & GEN(6)
        ElseIf DAN = 7 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3) & vbCrLf & "4段目=" & GEN(4) & vbCrLf & "5段目=" & GEN(5) & vbCrLf & "6段目=" & GEN(6) & vbCrLf & "7段目=" & GEN(7)
        ElseIf DAN = 8 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3) & vbCrLf & "4段目=" & GEN(4) & vbCrLf & "5段目=" & GEN(5) & vbCrLf & "6段目=" & GEN(6) & vbCrLf & "7段目=" & GEN(7) & vbCrLf & "8段目=" & GEN(8)
        ElseIf DAN = 9 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3) & vbCrLf & "4段目=" & GEN(4) & vbCrLf & "5段目=" & GEN(5) & vbCrLf & "6段目=" & GEN(6) & vbCrLf & "7段目=" & GEN(7) & vbCrLf & "8段目=" & GEN(8) & vbCrLf & "9段目=" & GEN(9)
        ElseIf DAN = 10 Then
            TextBox2.Text = "現在の登録状況" & vbCrLf & "1段目=" & GEN(1) & vbCrLf & "2段目=" & GEN(2) & vbCrLf & "3段目=" & GEN(3) & vbCrLf & "4段目=" & GEN(4) & vbCrLf & "5段目=" & GEN(5) & vbCrLf & "6段目=" & GEN(6) & vbCrLf & "7段目=" & GEN(7) & vbCrLf & "8段目=" & GEN(8) & vbCrLf & "9段目=" & GEN(9) & vbCrLf & "10段目=" & GEN(10)
        End If
    End Sub
#End Region
#Region " 検索用配管データ変換ボタン "
    ''' <summary>
    ''' Buttons 6 to 12 record 19, 25, 31, 39, 51, 63 and 75. None of these is in Button1_Click's
    ''' mapping table, so each reaches the calculation as entered. DAN must already name the tier
    ''' being filled, since it picks both the counter and the PAIPE column.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The size is appended to the current tier. HON(DAN) counts that tier's entries and gives
        ' the slot for the new one.
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 19
        ' Both refresh calls come after the store, so TOUROKUHYOUJI and GENJO see the new entry.
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 25
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 31
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 39
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 51
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 63
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 75
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    ''' <summary>
    ''' Buttons 13 to 22 record 16, 22, 28, 36, 42, 54, 70, 82, 92 and 104. Button1_Click replaces
    ''' each of these with a larger value in KEISANYOU before calculating, so the registered size
    ''' and the calculated size differ. For example, a 16 registered here is calculated as 21.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 16
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 22
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 28
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 36
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 42
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 54
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 70
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 82
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 92
        TOUROKUHYOUJI()
        GENJO()
    End Sub
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        HON(DAN) = HON(DAN) + 1
        PAIPE(HON(DAN), DAN) = 104
        TOUROKUHYOUJI()
        GENJO()
    End Sub
#End Region
#Region " 計算ボタン "
    ''' <summary>
    ''' Runs one full calculation in a fixed order: check the data number, derive DAN from PAIPE,
    ''' build KEISANYOU, pick the DBASE column, call the routine for the bend type in GAZOUWA, add
    ''' the wall thickness, then adjust, record, show and save the result. The order matters because
    ''' every routine reads MOOD and KEISANYOU, which are set earlier.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Full-width digits are turned into half-width so that they parse.
        TextBox1.Text = StrConv(TextBox1.Text, vbNarrow)
        Try
            Dim datano As Long
            ' The implicit conversion throws on text that is not a number, including an empty box,
            ' and that lands in the Catch.
            datano = TextBox1.Text
        Catch ex As Exception
            MsgBox("データNOは数字を入力して下さい。")
            With TextBox1
                .Clear()
                .Focus()
            End With
            Exit Sub
        End Try

        ' These are reset because each calculation routine assigns them only in the branch it
        ' matches, and the wall thickness below is added on top.
        SKELW = 0
        SKELD = 0
        SKELH = 0
        ' An empty first entry in tier 1 means nothing is registered.
        If PAIPE(1, 1) = 0 Then
            MsgBox("配管を登録してから「計算」をクリックして下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        '現在の段数確認
        DANCHECK = 0
        n = 1
        Do
            If PAIPE(1, n) > 0 Then
                DANCHECK = DANCHECK + 1
            End If
            DAN = DANCHECK
            n = n + 1
        Loop Until n > 10
        '計算用にデータを移す
        n = 1
        Do
            nn = 1
            Do
                KEISANYOU(nn, n) = PAIPE(nn, n)
                nn = nn + 1
            Loop Until nn > 20
            n = n + 1
        Loop Until n > 10
        n = 1
        Do
            nn = 1
            Do
                ' The tests read PAIPE, not KEISANYOU, so each value is mapped only once. A 36
                ' becomes 42 and is not carried on to 48. Sizes not listed, such as 19 or 25, pass
                ' through unchanged.
                If PAIPE(nn, n) = 16 Then
                    KEISANYOU(nn, n) = 21
                ElseIf PAIPE(nn, n) = 22 Then
                    KEISANYOU(nn, n) = 27
                ElseIf PAIPE(nn, n) = 28 Then
                    KEISANYOU(nn, n) = 33
                ElseIf PAIPE(nn, n) = 36 Then
                    KEISANYOU(nn, n) = 42
                ElseIf PAIPE(nn, n) = 42 Then
                    KEISANYOU(nn, n) = 48
                ElseIf PAIPE(nn, n) = 54 Then
                    KEISANYOU(nn, n) = 60
                ElseIf PAIPE(nn, n) = 70 Then
                    KEISANYOU(nn, n) = 75
                ElseIf PAIPE(nn, n) = 82 Then
                    KEISANYOU(nn, n) = 88
                ElseIf PAIPE(nn, n) = 92 Then
                    KEISANYOU(nn, n) = 101
                ElseIf PAIPE(nn, n) = 104 Then
                    KEISANYOU(nn, n) = 113
                End If
                nn = nn + 1
            Loop Until nn > 20
            n = n + 1
        Loop Until n > 10
        '設定
        If SETTEI = "標準" Then
            MOOD = 1
        ElseIf SETTEI = "節約" Then
            MOOD = 2
        ElseIf SETTEI = "ユーザー" Then
            MOOD = 3
        End If
        '各曲り毎に計算を行う
        If (GAZOUWA = "水平左曲り") Or (GAZOUWA = "水平右曲り") Then
            KEISANLR()
        ElseIf (GAZOUWA = "直進") Then
            KEISANST()
        ElseIf (GAZOUWA = "立上げ") Or (GAZOUWA = "立下げ") Then
            KEISANUD()
        ElseIf (GAZOUWA = "ねじり左曲り") Or (GAZOUWA = "ねじり右曲り") Then
            KEISANNELR()
        End If

        ' SKELE runs after the bend routine has set the inner dimensions and before the wall
        ' thickness below is added.
        SKELE()

        ' HABA is added once per side, so each dimension grows by twice HABA. With HABA 2, an
        ' inner width of 94 becomes 98.
        SKELW = SKELW + (HABA * 2)
        SKELD = SKELD + (HABA * 2)
        SKELH = SKELH + (HABA * 2)

        'ソフトPVC 調整
        sunpouchosei()
        '計算結果を保存
        GAKUSHU()
        '結果
        HYOUJI()
        '計算結果をデータベースへ保存
        KEKKAHOZON()

        ' Panels is zero-based, so index 1 is the status bar's second panel. The message is set
        ' after KEKKAHOZON returns.
        StatusBar1.Panels(1).Text = "計算結果を保存完了"

    End Sub
#End Region
#Region " 曲りLR計算 "
    ''' <summary>
    ''' Handles the left and right horizontal bends. DENGEN and DAN pick one of four branches. If
    ''' DENGEN is neither string, SKELW and SKELH stay as the caller left them. Depth is not
    ''' calculated on its own; it is copied from the width at the end.
    ''' </summary>
    Private Sub KEISANLR()
        '計算【弱電】1段
        If (DENGEN = "弱電") And (DAN = 1) Then
            ' Width is every size plus one DBASE row 9 gap each, then one row 10 margin on each
            ' side, less the surplus gap after the last entry. With sizes 19 and 25, gap 10 and
            ' margin 20, the width is 64+40-10=94.
            WAIDO(1) = 0
            For n = 1 To HON(1)
                WAIDO(1) = WAIDO(1) + KEISANYOU(n, 1) + Val(DBASE(9, MOOD))
            Next
            '内の横幅計算
            SKELW = WAIDO(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD))
            '最大値を取り出す
            HENSU = 1
            For n = 1 To HON(1)
                ' Because of >=, a tie moves HENSU to the later entry. The value kept is still the
                ' largest.
                If KEISANYOU(n, 1) >= KEISANYOU(HENSU, 1) Then
                    OKII(1) = KEISANYOU(n, 1)
                    HENSU = n
                End If
            Next
            '内の高さ計算
            SKELH = OKII(1) * Val(DBASE(13, MOOD))
        End If
        '計算【弱電】２段以上
        If (DENGEN = "弱電") And (DAN >= 2) Then
            '横幅の計算
            For nn = 1 To DAN
                ' Each tier's width is measured as in the single-tier case into WAIDOT(nn), and
                ' SKELW becomes the widest of them.
                WAIDO(nn) = 0
                For n = 1 To HON(nn)
                    WAIDO(nn) = WAIDO(nn) + KEISANYOU(n, nn) + Val(DBASE(9, MOOD))
                Next
                WAIDOT(nn) = WAIDO(nn) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD))
            Next
            '最大値を取り出す
            HENSU = 1
            For nn = 1 To DAN
                If WAIDOT(nn) >= WAIDOT(HENSU) Then
                    SKELW = WAIDOT(nn)
                    HENSU = nn
                End If
            Next
            '高さの計算
            '各段の最大取り出し
            For nn = 1 To DAN
                HENSU = 1
                For n = 1 To HON(nn)
                    If KEISANYOU(n, nn) >= KEISANYOU(HENSU, nn) Then
                        OKII(nn) = KEISANYOU(n, nn)
                        HENSU = n
                    End If
                Next
            Next
            '足し算
            WAIDOT(1) = 0
            ' WAIDOT(1) is reused as a running total, since SKELW already holds the widest width.
            ' Height stacks each tier's largest size with a DBASE row 11 gap between tiers and a
            ' row 10 margin at top and bottom. With tier maxima 25 and 19, gap 5 and margin 20,
            ' the height is 25+5+19+5+40-5=89.
            For n = 1 To DAN
                WAIDOT(1) = WAIDOT(1) + OKII(n) + Val(DBASE(11, MOOD))
            Next
            '内の高さ計算
            SKELH = WAIDOT(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(11, MOOD))
        End If
        '計算【強電】１段
        If (DENGEN = "強電") And (DAN = 1) Then
            For nn = 1 To HON(1)
                WAIDO(1) = 0
                For n = nn To HON(1)
                    WAIDO(1) = WAIDO(1) + KEISANYOU(n, 1) + Val(DBASE(9, MOOD))
                Next
                ' For each starting entry nn, add the entries from nn to the end, each with a row
                ' 9 gap. Then add entry nn scaled by DBASE row 3, add one margin and take back one
                ' gap. Example with sizes 19 and 25, gap 10, factor 6, margin 20: start 1 gives
                ' 64+114+20-10=188 and start 2 gives 35+150+20-10=195, so SKELW becomes 195.
                WAIDOT(nn) = WAIDO(1) + KEISANYOU(nn, 1) * Val(DBASE(3, MOOD)) + Val(DBASE(10, MOOD)) - Val(DBASE(9, MOOD))
            Next
            'WAIDOの最大値を取り出す（内の横値大となる）
            '次にＷＡＩＤＯの地点に一致するデータＨを取り出す
            HENSU = 1
            ' SKELW takes the largest WAIDOT over all starting entries. The row 10 margin is added
            ' once here, not twice as in the 弱電 branches.
            For n = 1 To HON(1)
                If WAIDOT(n) >= WAIDOT(HENSU) Then
                    SKELW = WAIDOT(n)
                    HENSU = n
                End If
            Next
            '内の高さ
            HENSU = 1
            For n = 1 To HON(1)
                If KEISANYOU(n, 1) >= KEISANYOU(HENSU, 1) Then
                    OKII(1) = KEISANYOU(n, 1)
                    HENSU = n
                End If
            Next
            ' Height follows the same largest-size rule as the 弱電 single-tier branch.
            SKELH = (OKII(1) * Val(DBASE(13, MOOD)))
        End If
        '計算【強電】２段以上
        If (DENGEN = "強電") And (DAN >= 2) Then
            ' Each tier repeats the single-tier 強電 width rule, with ii as the starting entry. Here
            ' WAIDOT is indexed by entry, not by tier as in the other branches.
            For nn = 1 To DAN
                For ii = 1 To HON(nn)
                    'ＷＡＩＤＯの計算
                    WAIDO(nn) = 0
                    For n = ii To HON(nn)
                        WAIDO(nn) = WAIDO(nn) + KEISANYOU(n, nn) + Val(DBASE(9, MOOD))
                    Next
                    WAIDOT(ii) = WAIDO(nn) + KEISANYOU(ii, nn) * Val(DBASE(3, MOOD)) + Val(DBASE(10, MOOD)) - Val(DBASE(9, MOOD))
                Next
                'WAIDOTの最大地点のHを見つける
                HENSU = 1
                For n = 1 To HON(nn)
                    If WAIDOT(n) >= WAIDOT(HENSU) Then
                        ' WAIDOT is overwritten for each tier, so only that tier's maximum
                        ' survives, in WAIDOTT(nn).
                        WAIDOTT(nn) = WAIDOT(n)
                        HENSU = n
                    End If
                Next
            Next
            ' SKELW becomes the best width of the widest tier.
            HENSU = 1
            For nn = 1 To DAN
                If WAIDOTT(nn) >= WAIDOTT(HENSU) Then
                    SKELW = WAIDOTT(nn)
                    HENSU = nn
                End If
            Next
            '内高さ
            For nn = 1 To 10
                HENSU = 1
                ' A slot holding 0 never wins over a registered size.
                For n = 1 To 20
                    If KEISANYOU(n, nn) >= KEISANYOU(HENSU, nn) Then
                        OKII(nn) = KEISANYOU(n, nn)
                        HENSU = n
                    End If
                Next
            Next
            'OKII(n)を計算
            WAIDOT(1) = 0
            ' Height stacks the tier maxima exactly as in the 弱電 multi-tier branch.
            For n = 1 To DAN
                WAIDOT(1) = WAIDOT(1) + OKII(n) + Val(DBASE(11, MOOD))
            Next
            SKELH = WAIDOT(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(11, MOOD))
        End If
        'WからDを求める・・・ここでは直進扱いとする
        SKELD = SKELW
    End Sub
#End Region
#Region " 直進計算 "
    ''' <summary>
    ''' Handles the straight run. Width and height follow the 弱電 rules of KEISANLR, but depth is
    ''' calculated on its own: the largest size scaled by DBASE row 15 for 弱電 or row 14 for 強電. If
    ''' DENGEN is neither, SKELD keeps the zero set by Button1_Click.
    ''' </summary>
    Private Sub KEISANST()
        '計算１段
        If (DAN = 1) Then
            '内の横幅計算
            WAIDO(1) = 0
            For n = 1 To HON(1)
                WAIDO(1) = WAIDO(1) + KEISANYOU(n, 1) + Val(DBASE(9, MOOD))
            Next
            SKELW = WAIDO(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD))
            '内の高さ計算
            '最大値を取り出す
            OKII(1) = 0
            ' OKII(1) is cleared first, so if HON(1) is 0 the loop never runs and height and depth
            ' come out 0 rather than a value left from an earlier run.
            HENSU = 1
            For n = 1 To HON(1)
                If KEISANYOU(n, 1) >= KEISANYOU(HENSU, 1) Then
                    OKII(1) = KEISANYOU(n, 1)
                    HENSU = n
                End If
            Next
            SKELH = OKII(1) * Val(DBASE(13, MOOD))
            '外の深さ計算
            If DENGEN = "弱電" Then
                ' For example, a largest size of 25 and a row 15 factor of 3 give a depth of 75.
                SKELD = OKII(1) * Val(DBASE(15, MOOD))
            ElseIf DENGEN = "強電" Then
                SKELD = OKII(1) * Val(DBASE(14, MOOD))
            End If
        End If
        '計算２段以上
        If (DAN >= 2) Then
            '横幅の計算
            For nn = 1 To DAN
                ' The per-tier width and the choice of the widest tier match the 弱電 multi-tier
                ' branch of KEISANLR.
                WAIDO(nn) = 0
                For n = 1 To HON(nn)
                    WAIDO(nn) = WAIDO(nn) + (KEISANYOU(n, nn)) + Val(DBASE(9, MOOD))
                Next
                WAIDOT(nn) = WAIDO(nn) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD))
            Next
            '最大値を取り出す
            HENSU = 1
            For nn = 1 To DAN
                If WAIDOT(nn) >= WAIDOT(HENSU) Then
                    SKELW = WAIDOT(nn)
                    HENSU = nn
                End If
            Next
            '高さの計算
            '各段の最大取り出し
            OKIIYO = 0
            For nn = 1 To DAN
                HENSU = 1
                For n = 1 To HON(nn)
                    If KEISANYOU(n, nn) >= KEISANYOU(HENSU, nn) Then
                        OKII(nn) = KEISANYOU(n, nn)
                        HENSU = n
                    End If
                Next
            Next
            '最大値を取り出す
            HENSU = 1
            ' OKIIYO ends as the largest size in any tier. The depth uses that single size, while
            ' the height sums every tier.
            For nn = 1 To DAN
                If OKII(nn) >= OKII(HENSU) Then
                    OKIIYO = OKII(nn)
                    HENSU = nn
                End If
            Next
            'OKIIをそれぞれ足し算
            '内の高さ計算
            WAIDOT(1) = 0
            ' Height is stacked as in KEISANLR, with the row 11 gap between tiers and the row 10
            ' margin at both ends.
            For nn = 1 To DAN
                WAIDOT(1) = WAIDOT(1) + OKII(nn) + Val(DBASE(11, MOOD))
            Next
            SKELH = WAIDOT(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(11, MOOD))
            '外の深さ計算
            If DENGEN = "弱電" Then
                ' Depth uses one size only. With tier maxima 25 and 19 and a factor of 3, SKELD is
                ' 75 whatever the tier count.
                SKELD = OKIIYO * Val(DBASE(15, MOOD))
            ElseIf DENGEN = "強電" Then
                SKELD = OKIIYO * Val(DBASE(14, MOOD))
            End If
        End If
    End Sub
#End Region
End Class
