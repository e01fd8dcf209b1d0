' Checks a room's entered dimensions against limits that depend on the selected options and, if
' they pass, hands off to the shared calculation; the rest of the class holds menu toggles,
' input-clearing helpers and Excel import and export. TEIONKEISANC, HOSHOUKEISANC and
' ANALOGKEISANC all follow one path: read option buttons into BOUKA and SYUBETU, reject
' ComboBox9/ComboBox10 pairs that cross a limit, then call HANTEIRANC, set MENSEKI when TENJOU is
' below 8, and call KEISANSYORIC. A rejected entry clears TextBox3, 6 and 7 through NYURYOKUCLIAR,
' shows the NAGAI message and sets SYORI to ON. MenuItem9 fills EE from a workbook and then calls
' BOTAN, which flips the edit buttons.
Imports System.IO
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column index for the Excel read loop in MenuItem9; because it is a form field, it still
    ''' holds 21 after the loop finishes.
    ''' </summary>
    Dim n As Integer
    ''' <summary>
    ''' Edit-mode text that BOTAN writes each time it toggles.
    ''' </summary>
    Dim SOUSAB As String
    ''' <summary>
    ''' Holds the MsgBox answer in MenuItem10, which is compared with vbYes.
    ''' </summary>
    Dim ret As Integer
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Limits depend on the SYUBETU/BOUKA pair: TOKU uses 13 or 8, ICHI and NI use 10 or 6, with
    ''' the larger value for TAIKA.
    ''' </summary>
    Private Sub TEIONKEISANC()
        On Error GoTo LABEL1
        NAGAI = "間口が3m以上の部屋は一般居室にて計算して下さい。"
        If RadioButton4.Checked = True Then
            MsgBox("定温スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
        End If

        ' If none of RadioButton1 to 3 is checked, the routine stops before any conversion or
        ' calculation.
        If RadioButton2.Checked = False And RadioButton3.Checked = False And RadioButton1.Checked = False Then
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' If neither RadioButton5 nor RadioButton6 is checked, BOUKA keeps the value from an
        ' earlier call, and SYUBETU below behaves the same way.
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

        ' VB's And does not short-circuit, so both CDbl calls always run; empty or non-numeric
        ' combo text raises an error and jumps to LABEL1.
        If SYUBETU = "TOKU" And BOUKA = "TAIKA" Then
            ' Rejects a pair when ComboBox9 is at least 3 and ComboBox10 reaches the limit; for
            ' TOKU with TAIKA, 4 and 20 is rejected, while 2 and 20 passes because ComboBox9 is
            ' under 3.
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 13 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 13 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "TOKU" And BOUKA = "SONOTA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 8 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 8 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 10 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 10 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 6 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 6 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "TAIKA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 10 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 10 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "SONOTA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 6 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 6 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        ' Reached only when no limit rejected the entry; TENJOU is read right after this call.
        Call HANTEIRANC()
        ' At TENJOU 8 or above, MENSEKI keeps its previous value; below 8 it takes the same number
        ' used as the ComboBox10 limit, e.g. ICHI with SONOTA gives 6. NI pairs get no assignment
        ' here.
        If TENJOU < 8 Then
            If SYUBETU = "TOKU" And BOUKA = "TAIKA" Then
                MENSEKI = 13
            ElseIf SYUBETU = "TOKU" And BOUKA = "SONOTA" Then
                MENSEKI = 8
            End If

            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                MENSEKI = 10
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 6
            End If
        End If
        Call KEISANSYORIC()
        Exit Sub
' Any runtime error lands here, such as CDbl on blank combo text; the form is dimmed to 60%
' opacity while the message is shown, then restored.
LABEL1:
        Me.Opacity = 0.6
        MsgBox("エラーが発生しました。TEION_KEISAN", MsgBoxStyle.Critical)
        Me.Opacity = 1.0
    End Sub
    ''' <summary>
    ''' Same path as TEIONKEISANC, but only ICHI and NI get limits, with larger values: 15 or 10 for
    ''' ICHI and 13 or 8 for NI.
    ''' </summary>
    Private Sub HOSHOUKEISANC()
        On Error GoTo LABEL1
        NAGAI = "間口が3m以上の部屋は一般居室にてにて計算して下さい。"
        ' RadioButton1 only warns and falls through, while RadioButton4 warns and stops; the
        ' RadioButton2/3 check below decides whether to continue.
        If RadioButton1.Checked = True Then
            MsgBox("補償式スポット型感知器に特種はありません。", MsgBoxStyle.Exclamation)
        ElseIf RadioButton4.Checked = True Then
            MsgBox("補償式スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If RadioButton2.Checked = False And RadioButton3.Checked = False Then
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' CH is set as soon as the type check passes, so it holds MIMAN even when the size check
        ' later rejects the entry.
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

        If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
            ' Example for ICHI with TAIKA: 4 and 16 is rejected, while 4 and 14 passes both tests
            ' and goes on to HANTEIRANC.
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 15 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 15 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 10 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 10 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "TAIKA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 13 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 13 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If SYUBETU = "NI" And BOUKA = "SONOTA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 8 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 8 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        Call HANTEIRANC()
        ' Below TENJOU 8, MENSEKI again equals the pair's ComboBox10 limit, e.g. 13 for NI with
        ' TAIKA.
        If TENJOU < 8 Then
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
        Call KEISANSYORIC()
        Exit Sub
LABEL1:
        Me.Opacity = 0.6
        MsgBox("エラーが発生しました。HOSHOU_KEISANC", MsgBoxStyle.Critical)
        Me.Opacity = 1.0
    End Sub
    ''' <summary>
    ''' Unchecks all four type buttons first and never sets SYUBETU, so only BOUKA decides the
    ''' limits, which are 13 and 8 as for TOKU in TEIONKEISANC.
    ''' </summary>
    Private Sub ANALOGKEISANC()
        On Error GoTo LABEL1
        NAGAI = "間口が3m以上の部屋は一般居室にて計算して下さい。"
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

        If RadioButton5.Checked = True Then
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If

        ' If BOUKA holds neither TAIKA nor SONOTA, neither block runs and the entry goes straight
        ' to HANTEIRANC without a size check.
        If BOUKA = "TAIKA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 13 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 13 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        If BOUKA = "SONOTA" Then
            If CDbl(ComboBox9.Text) >= 3 And CDbl(ComboBox10.Text) >= 8 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf CDbl(ComboBox9.Text) < 8 And CDbl(ComboBox10.Text) < 3 Then
                Call NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If

        Call HANTEIRANC()
        ' MENSEKI becomes 13 or 8 only when TENJOU is below 8; otherwise it keeps its earlier
        ' value.
        If TENJOU < 8 Then
            If BOUKA = "TAIKA" Then
                MENSEKI = 13
            End If
            If BOUKA = "SONOTA" Then
                MENSEKI = 8
            End If
        End If
        Call KEISANSYORIC()
        Exit Sub
LABEL1:
        Me.Opacity = 0.6
        MsgBox("エラーが発生しました。ANALOG_KEISANC", MsgBoxStyle.Critical)
        Me.Opacity = 1.0
    End Sub

    ''' <summary>
    ''' MenuItem5 and MenuItem28 are always set together, so both show the same check state; SOUSA
    ''' and Label16 get the matching one of two mode texts.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        If MenuItem5.Checked = False Then
            MenuItem5.Checked = True
            MenuItem28.Checked = True
            SOUSA = "自動計算"
            Label16.Text = "自動計算に設定しました。"
        ElseIf MenuItem5.Checked = True Then
            MenuItem5.Checked = False
            MenuItem28.Checked = False
            SOUSA = "手動計算"
            Label16.Text = "手動計算に設定しました。"
        End If
    End Sub

    ''' <summary>
    ''' Mirror of MenuItem5_Click keyed on MenuItem28, so both items end in the same state whichever
    ''' one is clicked.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        If MenuItem28.Checked = False Then
            MenuItem5.Checked = True
            MenuItem28.Checked = True
            SOUSA = "自動計算"
            Label16.Text = "自動計算に設定しました。"
        ElseIf MenuItem28.Checked = True Then
            MenuItem5.Checked = False
            MenuItem28.Checked = False
            SOUSA = "手動計算"
            Label16.Text = "手動計算に設定しました。"
        End If

    End Sub

    ''' <summary>
    ''' Moves to the next entry by incrementing the counter in TextBox1 and blanking the per-room
    ''' inputs, results and labels.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ComboBox5.Text = ""
        ' TextBox1 must hold a number, e.g. "3" becomes "4"; CDbl throws on blank or other text,
        ' and this handler has no On Error trap.
        TextBox1.Text = CDbl(TextBox1.Text) + 1
        ComboBox12.Text = ""
        TextBox3.Text = ""
        ComboBox9.Text = ""
        ComboBox10.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        Label1.Text = ""
        Label16.Text = ""
        StatusBar1.Panels(0).Text = "部屋名称,間口を入力後「検索」をクリック"
    End Sub
    ''' <summary>
    ''' Broader reset than Button4: the counter goes back to "1" and ComboBox2 to 5 are also
    ''' blanked.
    ''' </summary>
    Private Sub AllKUCLIAR()
        StatusBar1.Text = ""
        TextBox1.Text = "1"
        TextBox3.Text = ""
        ComboBox9.Text = ""
        ComboBox10.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        ComboBox5.Text = ""
        Label1.Text = ""
        Label16.Text = ""
    End Sub
    ''' <summary>
    ''' Clears only TextBox3, 6 and 7 and leaves ComboBox9 and ComboBox10, so the user can correct
    ''' the dimensions after a rejection.
    ''' </summary>
    Private Sub NYURYOKUCLIAR()
        TextBox3.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
    End Sub

    ''' <summary>
    ''' Same clearing as NYURYOKUCLIAR, plus blanking the status bar text.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        StatusBar1.Text = ""
        TextBox3.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
    End Sub
    ''' <summary>
    ''' Shows or hides Button9 and Button10 along with the MenuItem16 check mark.
    ''' </summary>
    Private Sub MenuItem16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        If MenuItem16.Checked = False Then
            MenuItem16.Checked = True
            Button9.Visible = True
            Button10.Visible = True
        Else
            ' Net effect of these two lines is that the item is unchecked.
            MenuItem16.Checked = True
            MenuItem16.Checked = False
            Button9.Visible = False
            Button10.Visible = False
        End If
    End Sub
    Private Sub BOTAN()
        ' Because of Or, if either item is unchecked, both become checked and the edit buttons
        ' appear; only when both are checked does everything switch off.
        If MenuItem7.Checked = False Or MenuItem35.Checked = False Then
            MenuItem7.Checked = True
            MenuItem35.Checked = True
            SOUSAB = "結果編集"
            Button1.Visible = True
            Button12.Visible = True
            Button13.Visible = True
        Else
            MenuItem7.Checked = False
            MenuItem35.Checked = False
            SOUSAB = "編集中止"
            Button1.Visible = False
            Button12.Visible = False
            Button13.Visible = False
        End If
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Call BOTAN()
    End Sub

    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        Call BOTAN()
    End Sub

    ''' <summary>
    ''' Loads a 200-row by 20-column block from the sheet named Sheet1 of a chosen .xls file into EE
    ''' through late-bound Excel automation, then toggles edit mode through BOTAN.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click

        ' ファイルを開くダイアログを表示するコード

        On Error GoTo LABEL1
        i = 2
        Dim blnマクロ実行中エラーなし As Boolean
        Dim excelファイル
        Dim excelアプリケーション As Excel.Application
        Dim excelRange As Excel.Range
        With OpenFileDialog1
            'ファイルが実在確認
            .CheckFileExists = True
            'カレントディレクトリを記憶
            .RestoreDirectory = True
            '「読み取り専用ファイルを開く」チェックボックスをON
            .ReadOnlyChecked = True
            '「読み取り専用ファイルを開く」チェックボックスを表示
            .ShowReadOnly = True
            '[ファイルの種類]に「すべてのファイル」と「xls」のメニューを表示する
            .Filter = "すべてのファイル(*.*)|*.*|xlsファイル(*.xls)|*.xls"
            '初期表示は「xls」にする
            .FilterIndex = 2
            ' The wait cursor is set before the dialog opens and is reset on both the normal exit
            ' and the error exit.
            Me.Cursor = Cursors.WaitCursor


            If .ShowDialog() = DialogResult.OK Then
                '拡張子を取得（空かもしれません）
                Dim strEx As String = System.IO.Path.GetExtension(.FileName)
                ' The comparison ignores case, so ".xlsx" and other files are skipped without a
                ' message. BOTAN still runs afterwards, as it does after Cancel.
                If LCase(strEx) = ".xls" Then
                    'まずExcelアプリケーション起動
                    excelアプリケーション = CreateObject("Excel.Application") 'Excelを起動
                    'Excelでファイルを開く
                    excelファイル = excelアプリケーション.Workbooks.Open(.FileName)
                    StatusBar1.Text = "  エクセルを開いています。データ読込み中"
                    'データ読込みスタート
                    For nn = 1 To 200
                        For n = 1 To 20
                            excelRange = excelファイル.Worksheets("Sheet1").Cells(nn + 2, n)
                            ' Each cell is fetched separately with a cross-process call, so a full
                            ' load makes 4000 round trips.
                            EE(nn, n) = CType(excelRange.Value(), String)
                        Next
                    Next
                    ' Closing with False discards any changes to the workbook before Excel is shut
                    ' down.
                    excelファイル.Close(False)
                    excelアプリケーション.Quit()
                    Label1.Text = "読込み完了"
                    StatusBar1.Text = "  読込みを完了しました。"

                End If
            End If '「開く（OK）」ボタンがクリックされた時処理開始
        End With
        blnマクロ実行中エラーなし = True
        excelアプリケーション = Nothing
        excelファイル = Nothing
        Me.Cursor = Cursors.Default

        ' Runs after a load and also after Cancel or a skipped extension, so any non-error exit
        ' flips the edit buttons.
        Call BOTAN()
        Exit Sub

LABEL1: 'エラー処理
        blnマクロ実行中エラーなし = True
        ' Guards against errors raised before Excel or the workbook was opened, in which case the
        ' variable is still Nothing.
        If Not excelファイル Is Nothing Then excelファイル.Close(False)
        If Not excelアプリケーション Is Nothing Then excelアプリケーション.Quit()
        excelアプリケーション = Nothing
        excelファイル = Nothing
        Me.Cursor = Cursors.Default
        Me.Opacity = 0.6
        MsgBox("エクセルファイル読込みでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1.0
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Me.Opacity = 0.7
        ' No is the default button, so pressing Enter skips the export; EXCELOUT runs only on Yes,
        ' and opacity is restored on both paths.
        ret = MsgBox("エクセルへ出力しますか?", vbYesNo + vbInformation + vbDefaultButton2, "エクセルに出力")
        If ret = vbYes Then
            Call EXCELOUT()
            Me.Opacity = 1.0
            Exit Sub
        Else
            Me.Opacity = 1.0
            Exit Sub
        End If
    End Sub

End Class
