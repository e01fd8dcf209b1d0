' Handles the menu, label and button events that change calculation settings on this form. Each
' choice is written as text into a DD(row, 2) entry (load unit, frequency, cable class, display
' flags, default cable name, trip multiple) and shown again in check marks, labels and the status
' bar. Grouped menu items stay mutually exclusive because each handler unchecks its partners. The
' cable-class handlers finish in TAIKA or IPPAN, which also recolor Button19 and Button20.
' EXCELOUT copies EE row by row into a new, visible Excel workbook, and the GAKUSHU routines keep
' a most-recent-first history of up to fifteen entries for four combo boxes in rows 81 to 95 of
' DD.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level loop counters: EXCELOUT uses YOKONO and ROWNO, and the GAKUSHU routines use nn.
    ''' Because they live on the form, they keep their last value after a loop ends, and any routine
    ''' that loops with them overwrites that value.
    ''' </summary>
    Dim YOKONO As Integer
    Dim ROWNO As Integer
    Dim nn As Integer

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
        ' The status text is set before the dialog and stays there whichever button is pressed;
        ' Label11 and Label21 repeat this same prompt.
        StatusBar1.Panels(0).Text = "取扱い説明書を開きますか？"
        ret = MsgBox("取扱い説明書を開きますか？", vbYesNo + vbQuestion, "取扱い説明書を開く")
        If ret = vbYes Then
            Call TORISETU()
        End If
    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        StatusBar1.Panels(0).Text = "取扱い説明書を開きますか？"
        ret = MsgBox("取扱い説明書を開きますか？", vbYesNo + vbQuestion, "取扱い説明書を開く")
        If ret = vbYes Then
            Call TORISETU()
        End If
    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        StatusBar1.Panels(0).Text = "取扱い説明書を開きますか？"
        ret = MsgBox("取扱い説明書を開きますか？", vbYesNo + vbQuestion, "取扱い説明書を開く")
        If ret = vbYes Then
            Call TORISETU()
        End If
    End Sub

    Private Sub MenuItem89_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem89.Click
        ' Acts only when this unit is not already checked, so clicking the current unit changes
        ' nothing; the three unit items behave like radio buttons.
        If MenuItem89.Checked = False Then
            MenuItem89.Checked = True
            MenuItem90.Checked = False
            MenuItem38.Checked = False
            Label10.Visible = True
            ComboBox12.Visible = True
            DD(73, 2) = "KW"
            Label9.Text = "負荷(KW)"
            StatusBar1.Panels(0).Text = "負荷単位(KW)"
        End If
    End Sub

    Private Sub MenuItem90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem90.Click
        If MenuItem90.Checked = False Then
            MenuItem90.Checked = True
            MenuItem89.Checked = False
            MenuItem38.Checked = False
            Label10.Visible = False
            ' KVA is the only unit that hides Label10 and ComboBox12; the KW and A branches show
            ' them again.
            ComboBox12.Visible = False
            DD(73, 2) = "KVA"
            Label9.Text = "負荷(KVA)"
            StatusBar1.Panels(0).Text = "負荷単位(KVA)"
        End If
    End Sub

    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        If MenuItem38.Checked = False Then
            MenuItem38.Checked = True
            MenuItem89.Checked = False
            MenuItem90.Checked = False
            Label10.Visible = True
            ComboBox12.Visible = True
            DD(73, 2) = "A"
            Label9.Text = "負荷(A)"
            StatusBar1.Panels(0).Text = "負荷単位(A)"
        End If
    End Sub

    Private Sub MenuItem104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem104.Click
        ' Plain on/off toggle: the check mark, the DD(72, 2) text and the visibility of Label4 and
        ' Label22 always flip together.
        If MenuItem104.Checked = False Then
            MenuItem104.Checked = True
            DD(72, 2) = "表示"
            Label4.Visible = True
            Label22.Visible = True
        ElseIf MenuItem104.Checked = True Then
            MenuItem104.Checked = False
            DD(72, 2) = "非表示"
            Label4.Visible = False
            Label22.Visible = False
        End If
    End Sub

    Private Sub MenuItem91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem91.Click
        ' Clicking this item flips the frequency whatever its current state: when 50Hz is already
        ' checked, the click switches to 60Hz. MenuItem92 mirrors this, so either item acts as a
        ' toggle between the two values.
        If MenuItem91.Checked = True Then
            MenuItem91.Checked = False
            MenuItem92.Checked = True
            DD(51, 2) = "60"
            ' Label22 shows the frequency but is hidden or shown by MenuItem104, so this text may
            ' not be visible.
            Label22.Text = "60Hz"
            StatusBar1.Panels(0).Text = "周波数60Hz"
        ElseIf MenuItem91.Checked = False Then
            MenuItem91.Checked = True
            MenuItem92.Checked = False
            DD(51, 2) = "50"
            Label22.Text = "50Hz"
            StatusBar1.Panels(0).Text = "周波数50Hz"
        End If
    End Sub

    Private Sub MenuItem92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem92.Click
        If MenuItem92.Checked = True Then
            MenuItem92.Checked = False
            MenuItem91.Checked = True
            DD(51, 2) = "50"
            Label22.Text = "50Hz"
            StatusBar1.Panels(0).Text = "周波数50Hz"
        ElseIf MenuItem92.Checked = False Then
            MenuItem92.Checked = True
            MenuItem91.Checked = False
            DD(51, 2) = "60"
            Label22.Text = "60Hz"
            StatusBar1.Panels(0).Text = "周波数60Hz"
        End If
    End Sub

    Private Sub MenuItem93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem93.Click
        ' Like the frequency pair, clicking either class item toggles between general and
        ' fire-resistant. Both branches clear ComboBox4 because a cable type picked for one class
        ' should not carry over to the other.
        If MenuItem93.Checked = False Then
            MenuItem93.Checked = True
            MenuItem94.Checked = False
            DD(52, 2) = "一般"
            ComboBox4.Text = ""
            Label31.Visible = False
            Label32.Visible = False
            TextBox6.Visible = False
            ' IPPAN does not set the menu checks or DD(52, 2), so they are set here before the
            ' call.
            Call IPPAN()
        ElseIf MenuItem93.Checked = True Then
            MenuItem93.Checked = False
            MenuItem94.Checked = True
            DD(52, 2) = "耐火"
            ComboBox4.Text = ""
            Label31.Visible = True
            Label32.Visible = True
            TextBox6.Visible = True
            Call TAIKA()
        End If
    End Sub

    Private Sub MenuItem94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem94.Click
        If MenuItem94.Checked = False Then
            MenuItem94.Checked = True
            MenuItem93.Checked = False
            DD(52, 2) = "耐火"
            ComboBox4.Text = ""
            Label31.Visible = True
            Label32.Visible = True
            TextBox6.Visible = True
            ' TAIKA sets MenuItem94, MenuItem93 and DD(52, 2) again itself, so it also works when
            ' called on its own.
            Call TAIKA()
        ElseIf MenuItem94.Checked = True Then
            MenuItem94.Checked = False
            MenuItem93.Checked = True
            DD(52, 2) = "一般"
            ComboBox4.Text = ""
            Label31.Visible = False
            Label32.Visible = False
            TextBox6.Visible = False
            Call IPPAN()
        End If
    End Sub

    Private Sub TAIKA()
        ' The fire-resistant state is set in full here, the opposite of IPPAN, which relies on its
        ' caller for the menu checks and DD(52, 2).
        MenuItem94.Checked = True
        MenuItem93.Checked = False
        DD(52, 2) = "耐火"
        ComboBox4.Text = ""
        TextBox2.Text = "耐火ケーブルの種類を選択して下さい。"
        StatusBar1.Panels(0).Text = "耐火ケーブルの種類を選択して下さい。"
        ' The selected class's button is highlighted in a reddish color and the other is reset to
        ' light gray; IPPAN swaps the two colors.
        Button19.BackColor = Color.FromArgb(255, 128, 128)
        Button20.BackColor = Color.FromArgb(244, 244, 244)
        KIIRO()
    End Sub

    Private Sub IPPAN()
        ' Raises MenuItem121's handler directly, passing Nothing for both sender and e, but only
        ' when that item is unchecked, so it does not toggle it back.
        If MenuItem121.Checked = False Then MenuItem121_Click(Nothing, Nothing)
        TextBox2.Text = "一般ケーブルの種類を選択して下さい。"
        StatusBar1.Panels(0).Text = "一般ケーブルの種類を選択して下さい。"
        Button20.BackColor = Color.FromArgb(255, 128, 128)
        Button19.BackColor = Color.FromArgb(244, 244, 244)
        MIZUIRO()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Unlike the menu items, the buttons only select: the handler runs only when this class is
        ' not already active, so a second press does nothing.
        If MenuItem94.Checked = False Then MenuItem94_Click(sender, e)
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        If MenuItem93.Checked = False Then MenuItem93_Click(sender, e)
    End Sub

    Private Sub MenuItem103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem103.Click
        ' On/off toggle that changes only the check mark and DD(70, 2); nothing on the form is
        ' shown or hidden here.
        If MenuItem103.Checked = False Then
            MenuItem103.Checked = True
            DD(70, 2) = "表示"
        ElseIf MenuItem103.Checked = True Then
            MenuItem103.Checked = False
            DD(70, 2) = "非表示"
        End If
    End Sub

    Private Sub MenuItem57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem57.Click
        ' On/off toggle storing "する" or "しない" in DD(66, 2), with no visible feedback besides the
        ' check mark.
        If MenuItem57.Checked = False Then
            MenuItem57.Checked = True
            DD(66, 2) = "する"
        ElseIf MenuItem57.Checked = True Then
            MenuItem57.Checked = False
            DD(66, 2) = "しない"
        End If
    End Sub


    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        'エクセル出力
        Me.Opacity = 0.7
        ' vbDefaultButton2 makes "No" the default button, so pressing Enter does not start an
        ' export. The form is dimmed to 0.7 opacity while the dialog is open and is restored on
        ' both the Yes and No paths.
        ret = MsgBox("エクセルへ出力しますか?", vbYesNo + vbInformation + vbDefaultButton2, "エクセルに出力")
        If ret = vbYes Then
            Call EXCELOUT()
            Me.Opacity = 1
            Exit Sub
        End If
        Me.Opacity = 1
    End Sub

    Private Sub EXCELOUT()
        'エクセル出力プロシージャー
        On Error GoTo ERR_EX
        Dim xlApp As Excel.Application
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet
        StatusBar1.Panels(1).Text = "エクセルを開きます。"
        Me.Cursor = Cursors.WaitCursor
        ' Excel is started through late binding by ProgID, so it must be installed on the machine
        ' at run time.
        xlApp = CreateObject("Excel.Application")
        xlBook = xlApp.Workbooks.Add()
        xlSheet = xlBook.Worksheets(1)
        ' Headers go in row 2 and data starts in row 3, which leaves row 1 empty. Columns 34 to 40
        ' get blank headers but still receive data from the loop below.
        xlSheet.Cells(2, 1) = "データNO"
        xlSheet.Cells(2, 2) = "ケーブル名称"
        xlSheet.Cells(2, 3) = "電源方式"
        xlSheet.Cells(2, 4) = "電圧(V)"
        xlSheet.Cells(2, 5) = "周波数(Hz)"
        xlSheet.Cells(2, 6) = "負荷容量(KW)"
        xlSheet.Cells(2, 7) = "力率(cosθ)"
        xlSheet.Cells(2, 8) = "負荷容量(KVA)"
        xlSheet.Cells(2, 9) = "ケーブルサイズ"
        xlSheet.Cells(2, 10) = "許容電流(A)"
        xlSheet.Cells(2, 11) = "電流減少係数"
        xlSheet.Cells(2, 12) = "全長(m)"
        xlSheet.Cells(2, 13) = "負荷電流(A)"
        xlSheet.Cells(2, 14) = "予　備"
        xlSheet.Cells(2, 15) = "配線方法"
        xlSheet.Cells(2, 16) = "配線遮断機AF"
        xlSheet.Cells(2, 17) = "配線遮断機AT"
        xlSheet.Cells(2, 18) = "接地線"
        xlSheet.Cells(2, 19) = "ボンド線"
        xlSheet.Cells(2, 20) = "炎に曝される長さ(M)"
        xlSheet.Cells(2, 21) = "火災の温度(℃)"
        xlSheet.Cells(2, 22) = "導体抵抗補正係数"
        xlSheet.Cells(2, 23) = "近似式電圧降下"
        xlSheet.Cells(2, 24) = "降下率"
        xlSheet.Cells(2, 25) = "簡略式電圧降下"
        xlSheet.Cells(2, 26) = "降下率"
        xlSheet.Cells(2, 27) = "近似式の係数"
        xlSheet.Cells(2, 28) = "簡略式の係数"
        xlSheet.Cells(2, 29) = "R:交流導体抵抗"
        xlSheet.Cells(2, 30) = "X:リアクタンス"
        xlSheet.Cells(2, 31) = "Z:インピーダンス"
        xlSheet.Cells(2, 32) = "一般/耐火"
        xlSheet.Cells(2, 33) = "備　考　欄"
        xlSheet.Cells(2, 34) = ""
        xlSheet.Cells(2, 35) = ""
        xlSheet.Cells(2, 36) = ""
        xlSheet.Cells(2, 37) = ""
        xlSheet.Cells(2, 38) = ""
        xlSheet.Cells(2, 39) = ""
        xlSheet.Cells(2, 40) = ""
        StatusBar1.Panels(1).Text = "  エクセルへデータ出力中"
        ' The row count comes from Val of the text in DD(53, 2). Text that is empty or not numeric
        ' gives 0, so the loop does not run and the sheet holds only headers. With "3", rows 3 to
        ' 5 are filled from EE rows 1 to 3, columns 1 to 40, one cell per COM call.
        For ROWNO = 1 To Val(DD(53, 2))
            For YOKONO = 1 To 40
                xlSheet.Cells(ROWNO + 2, YOKONO) = Trim(EE(ROWNO, YOKONO))
            Next
        Next
        ' The workbook is shown to the user but never saved here; saving is left to the user in
        ' Excel.
        xlSheet.Application.Visible = True
        Me.Cursor = Cursors.Default
        StatusBar1.Panels(1).Text = "  エクセルへデータ出力完了"
        Exit Sub
ERR_EX:
        Me.Cursor = Cursors.Default
        ' Dims the form while the error box is open and restores it afterwards, the same way as
        ' MenuItem27.
        Me.Opacity = 0.7
        MsgBox("ファイル保存でエラーが発生しました。", vbCritical)
        Me.Opacity = 1
        Exit Sub
    End Sub

    Private Sub MenuItem55_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem55.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CV-1C"
        TextBox2.Text = "一般ケーブルの初期種別設定をCV-1Cに設定しました。"
    End Sub

    Private Sub MenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem56.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CV-2C"
        TextBox2.Text = "一般ケーブルの初期種別設定をCV-2Cに設定しました。"
    End Sub

    Private Sub MenuItem69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem69.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CV-3C"
        TextBox2.Text = "一般ケーブルの初期種別設定をCV-3Cに設定しました。"
    End Sub

    Private Sub MenuItem63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem63.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CV-4C"
        TextBox2.Text = "一般ケーブルの初期種別設定をCV-4Cに設定しました。"
    End Sub

    Private Sub MenuItem65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem65.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CVD"
        TextBox2.Text = "一般ケーブルの初期種別設定をCVDに設定しました。"
    End Sub

    Private Sub MenuItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem68.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CVT"
        TextBox2.Text = "一般ケーブルの初期種別設定をCVTに設定しました。"
    End Sub

    Private Sub MenuItem81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem81.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CVQ"
        TextBox2.Text = "一般ケーブルの初期種別設定をCVQに設定しました。"
    End Sub

    Private Sub MenuItem82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem82.Click
        'ケーブル名称初期設定
        DD(63, 2) = "CVF"
        TextBox2.Text = "一般ケーブルの初期種別設定をCVFに設定しました。"
    End Sub

    Private Sub MenuItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem64.Click
        'ケーブル名称初期設定
        DD(63, 2) = "IV"
        TextBox2.Text = "一般ケーブルの初期種別設定をIVに設定しました。"
    End Sub

    Private Sub MenuItem95_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem95.Click
        'ケーブル名称初期設定
        DD(63, 2) = "6KVCVT"
        TextBox2.Text = "一般ケーブルの初期種別設定を6KVCVTに設定しました。"
    End Sub

    Private Sub GAKUSHUA()
        'コンボボックス記憶
        For nn = 81 To 95
            If Trim(DD(nn, 1)) = ComboBox10.Text Or ComboBox10.Text = "" Then
                Exit Sub
            End If
        Next
        ' Moves every entry down one row from the bottom, so the entry in row 95 is dropped. The
        ' step at row 81 copies row 80 into 81, but that value is replaced on the next line. For
        ' example, history "A","B" plus new text "C" becomes "C","A","B".
        For nn = 95 To 81 Step -1
            DD(nn, 1) = DD(nn - 1, 1)
        Next
        DD(81, 1) = ComboBox10.Text
        With ComboBox10
            .Items.Clear()
            ' Text is set after Items.Clear, so the box shows the newest entry; the list is then
            ' rebuilt in order from row 81, newest first, including any empty rows.
            .Text = DD(81, 1)
            For nn = 81 To 95
                .Items.Add(DD(nn, 1))
            Next
        End With
    End Sub

    Private Sub GAKUSHUB()
        'コンボボックス記憶
        For nn = 81 To 95
            ' Same scheme as GAKUSHUA, using DD column 2 for ComboBox3. A blank box still exits
            ' immediately, even while the history is empty.
            If Trim(DD(nn, 2)) = ComboBox3.Text Or ComboBox3.Text = "" Then
                Exit Sub
            End If
        Next
        For nn = 95 To 81 Step -1
            DD(nn, 2) = DD(nn - 1, 2)
        Next
        DD(81, 2) = ComboBox3.Text
        With ComboBox3
            .Items.Clear()
            .Text = DD(81, 2)
            For nn = 81 To 95
                .Items.Add(DD(nn, 2))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same history scheme, for ComboBox11 in column 3.
    ''' </summary>
    Private Sub GAKUSHUC()
        For nn = 81 To 95
            ' Column 3 rows 81 to 95 are used only for this history, alongside the column-2
            ' settings, which are stored in other rows.
            If Trim(DD(nn, 3)) = ComboBox11.Text Or ComboBox11.Text = "" Then
                Exit Sub
            End If
        Next
        For nn = 95 To 81 Step -1
            DD(nn, 3) = DD(nn - 1, 3)
        Next
        DD(81, 3) = ComboBox11.Text
        With ComboBox11
            .Items.Clear()
            .Text = DD(81, 3)
            For nn = 81 To 95
                .Items.Add(DD(nn, 3))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same history scheme, for ComboBox8 in column 4.
    ''' </summary>
    Private Sub GAKUSHUD()
        'コンボボックス記憶
        For nn = 81 To 95
            If Trim(DD(nn, 4)) = ComboBox8.Text Or ComboBox8.Text = "" Then
                Exit Sub
            End If
        Next
        For nn = 95 To 81 Step -1
            DD(nn, 4) = DD(nn - 1, 4)
        Next
        DD(81, 4) = ComboBox8.Text
        With ComboBox8
            .Items.Clear()
            .Text = DD(81, 4)
            For nn = 81 To 95
                .Items.Add(DD(nn, 4))
            Next
        End With
    End Sub

    Private Sub MenuItem108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem108.Click
        'トリップ電流の倍数選定
        DD(56, 2) = "1"
        TextBox2.Text = "トリップ電流の倍数 負荷電流の1倍に設定しました。"
        StatusBar1.Panels(1).Text = "トリップ電流の倍数 負荷電流の1倍に設定しました。"
    End Sub

    Private Sub MenuItem109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem109.Click
        'トリップ電流の倍数選定
        DD(56, 2) = "1.1"
        TextBox2.Text = "トリップ電流の倍数 負荷電流の1.1倍に設定しました。"
        StatusBar1.Panels(1).Text = "トリップ電流の倍数 負荷電流の1.1倍に設定しました。"
    End Sub

    Private Sub MenuItem110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem110.Click
        'トリップ電流の倍数選定
        DD(56, 2) = "1.2"
        TextBox2.Text = "トリップ電流の倍数 負荷電流の1.2倍に設定しました。"
        StatusBar1.Panels(1).Text = "トリップ電流の倍数 負荷電流の1.2倍に設定しました。"
    End Sub

    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        'トリップ電流の倍数選定
        DD(56, 2) = "1.25"
        TextBox2.Text = "トリップ電流の倍数 負荷電流の1.25倍に設定しました。"
        StatusBar1.Panels(1).Text = "トリップ電流の倍数 負荷電流の1.25倍に設定しました。"
    End Sub

    Private Sub MenuItem111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem111.Click
        'トリップ電流の倍数選定
        DD(56, 2) = "1.5"
        TextBox2.Text = "トリップ電流の倍数 負荷電流の1.5倍に設定しました。"
        StatusBar1.Panels(1).Text = "トリップ電流の倍数 負荷電流の1.5倍に設定しました。"
    End Sub

    Private Sub MenuItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem58.Click
        'トリップ電流の倍数選定
        DD(56, 2) = "1.75"
        TextBox2.Text = "トリップ電流の倍数 負荷電流の1.75倍に設定しました。"
        StatusBar1.Panels(1).Text = "トリップ電流の倍数 負荷電流の1.75倍に設定しました。"
    End Sub

    Private Sub MenuItem59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem59.Click
        'トリップ電流の倍数選定
        DD(56, 2) = "2"
        TextBox2.Text = "トリップ電流の倍数 負荷電流の2倍に設定しました。"
        StatusBar1.Panels(1).Text = "トリップ電流の倍数 負荷電流の2倍に設定しました。"
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' ComboBox4 is cleared before SETTEICHEK and KEKKAHYOUJIDA run, so both see an empty value
        ' in that box.
        ComboBox4.Text = "" '引込元(A)
        Call SETTEICHEK()
        Call KEKKAHYOUJIDA()
    End Sub
End Class
