' Partial Form5 code that exports registered records to a new Excel workbook, keeps a 20-entry
' recent-names list, switches the form between a compact and an expanded settings layout, and lets
' the user register pipes tier by tier with a one-step undo. The pipe entry state is shared across
' these handlers: DAN is the current tier, HON(tier) is the pipe count in that tier, and
' PAIPE(slot, tier) holds the values. Button2 starts a new record and clears the tier arrays,
' Button3 advances DAN, and MODOSU removes the last pipe and recomputes DAN. EXCELOUT reads only
' the EXC table and writes one spreadsheet column per record.
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Core

Partial Public Class Form5
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Count of tiers whose first pipe slot is non-zero; MODOSU rebuilds it and copies it into DAN.
    ''' </summary>
    Private DANCHECK As Integer
    ''' <summary>
    ''' Column index in EXC that holds the largest row-23 value, found by EXCELOUT's scan.
    ''' </summary>
    Private HENSU As Integer
    ''' <summary>
    ''' Largest tier count in row 23 of EXC across all 100 records; it decides how many tier label
    ''' blocks EXCELOUT writes.
    ''' </summary>
    Private MAXDAN As Integer
    ''' <summary>
    ''' Form-level loop counter shared by EXCELOUT and GAKUSHU, so its value is overwritten by
    ''' whichever of them ran last.
    ''' </summary>
    Private nn As Integer
    ''' <summary>
    ''' Number of records to export, read from TextBox1 at export time.
    ''' </summary>
    Private TXN As Integer
    ''' <summary>
    ''' Excel automation objects from the latest export; they stay referenced after the sheet is
    ''' shown so the error handler can close a half-built workbook.
    ''' </summary>
    Private xlApp As Excel.Application
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet

#Region " Windows フォーム デザイナで生成されたコード "

    
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
#End Region


    ''' <summary>
    ''' Builds a new workbook: labels in column A, then record nx in column nx+1 with header rows
    ''' 1–23 and 20-row tier blocks below them. Any failure jumps to ERRH.
    ''' </summary>
    Private Sub EXCELOUT()

        On Error GoTo ERRH
        ' An Excel shown by an earlier export is the user's now, so the fields let go of it first.
        xlApp = Nothing : xlBook = Nothing

        ' The scan uses >=, so a tie goes to the later column. For example, row-23 values 2, 5, 5
        ' give MAXDAN = 5 and HENSU = 3. Column 1 always passes against itself, so MAXDAN is
        ' always assigned.
        HENSU = 1

        For n = 1 To 100

            If Val(EXC(23, n)) >= Val(EXC(23, HENSU)) Then

                MAXDAN = EXC(23, n)
                HENSU = n

            End If

        Next

        StatusBar1.Panels(1).Text = " エクセルを開いています。(終了はエクセルで行ってください。)"

        Cursor = Cursors.WaitCursor

        ' Late-bound start of a new Excel instance. It stays hidden until Visible is set at the
        ' end, so the user never sees a partly filled sheet.
        xlApp = CType(CreateObject("Excel.Application"), Excel.Application)

        xlBook = xlApp.Workbooks.Add()

        xlSheet = CType(xlBook.Worksheets(1), Excel.Worksheet)

        ' Header labels for rows 1–23, one per EXC row of the same number, because the data loop
        ' below copies EXC(r, nx) into row r.
        xlSheet.Cells(1, 1) = "データNO:"
        xlSheet.Cells(2, 1) = "名  称"
        xlSheet.Cells(3, 1) = "配管ルート"
        xlSheet.Cells(4, 1) = "Ｗ寸法"
        xlSheet.Cells(5, 1) = "Ｄ寸法"
        xlSheet.Cells(6, 1) = "Ｈ寸法"
        xlSheet.Cells(7, 1) = "計算条件"
        xlSheet.Cells(8, 1) = "電源の区分"
        xlSheet.Cells(9, 1) = "ノーマルの倍率(強電のみ)"
        xlSheet.Cells(10, 1) = "アングルの有無"
        xlSheet.Cells(11, 1) = "アングル400-600未満"
        xlSheet.Cells(12, 1) = "アングル600-800未満"
        xlSheet.Cells(13, 1) = "アングル800-1,000未満"
        xlSheet.Cells(14, 1) = "アングル1,000以上"
        xlSheet.Cells(15, 1) = "端部寸法(水平/垂直)"
        xlSheet.Cells(16, 1) = "水平の間隔(並び間隔)"
        xlSheet.Cells(17, 1) = "垂直の間隔(段の間隔)"
        xlSheet.Cells(18, 1) = "サイズピッチ"
        xlSheet.Cells(19, 1) = "高さの倍数(1段の時)"
        xlSheet.Cells(20, 1) = "長さの倍数(強電)"
        xlSheet.Cells(21, 1) = "長さの倍数(弱電)"
        xlSheet.Cells(22, 1) = "使用アングルサイズ"
        xlSheet.Cells(23, 1) = "登録段数"

        ' Tier k, pipe nn goes to row nn + 5 + 20·k. For example, tier 1 uses rows 26–45 and tier
        ' 3, pipe 1 lands on row 66. Each tier has exactly 20 slots.
        For nn = 1 To 20

            xlSheet.Cells(nn + 25, 1) = "1 段目　" & CStr(nn) & "本目"

        Next


        ' Each further block of tier labels is written only when some record registered at least
        ' that many tiers, so the sheet has no empty label blocks.
        If MAXDAN >= 2 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 45, 1) = "2 段目　" & CStr(nn) & "本目"

            Next

        End If

        If MAXDAN >= 3 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 65, 1) = "3 段目　" & CStr(nn) & "本目"

            Next

        End If

        If MAXDAN >= 4 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 85, 1) = "4 段目　" & CStr(nn) & "本目"

            Next

        End If

        If MAXDAN >= 5 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 105, 1) = "5 段目　" & CStr(nn) & "本目"

            Next

        End If

        If MAXDAN >= 6 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 125, 1) = "6 段目　" & CStr(nn) & "本目"

            Next

        End If


        If MAXDAN >= 7 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 145, 1) = "7 段目　" & CStr(nn) & "本目"

            Next

        End If

        If MAXDAN >= 8 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 165, 1) = "8 段目　" & CStr(nn) & "本目"

            Next

        End If

        If MAXDAN >= 9 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 185, 1) = "9 段目　" & CStr(nn) & "本目"

            Next

        End If

        If MAXDAN = 10 Then

            For nn = 1 To 20

                xlSheet.Cells(nn + 205, 1) = "10 段目　" & CStr(nn) & "本目"

            Next

        End If

        ' CInt raises an error on a blank or non-numeric count, and that error goes to ERRH like
        ' any Excel failure.
        TXN = CInt(TextBox1.Text)

        For nx = 1 To TXN


            ' A record whose first value is not positive is skipped, which leaves its column empty
            ' apart from the tier rows written in the second pass.
            If EXC(1, nx) > 0 Then

                xlSheet.Cells(1, nx + 1) = EXC(1, nx)
                xlSheet.Cells(2, nx + 1) = EXC(2, nx)
                xlSheet.Cells(3, nx + 1) = EXC(3, nx)
                xlSheet.Cells(4, nx + 1) = EXC(4, nx)
                xlSheet.Cells(5, nx + 1) = EXC(5, nx)
                xlSheet.Cells(6, nx + 1) = EXC(6, nx)
                xlSheet.Cells(7, nx + 1) = EXC(7, nx)
                xlSheet.Cells(8, nx + 1) = EXC(8, nx)
                xlSheet.Cells(9, nx + 1) = EXC(9, nx)
                xlSheet.Cells(10, nx + 1) = EXC(10, nx)
                xlSheet.Cells(11, nx + 1) = EXC(11, nx)
                xlSheet.Cells(12, nx + 1) = EXC(12, nx)
                xlSheet.Cells(13, nx + 1) = EXC(13, nx)
                xlSheet.Cells(14, nx + 1) = EXC(14, nx)
                xlSheet.Cells(15, nx + 1) = EXC(15, nx)
                xlSheet.Cells(16, nx + 1) = EXC(16, nx)
                xlSheet.Cells(17, nx + 1) = EXC(17, nx)
                xlSheet.Cells(18, nx + 1) = EXC(18, nx)
                xlSheet.Cells(19, nx + 1) = EXC(19, nx)
                xlSheet.Cells(20, nx + 1) = EXC(20, nx)
                xlSheet.Cells(21, nx + 1) = EXC(21, nx)
                xlSheet.Cells(22, nx + 1) = EXC(22, nx)
                xlSheet.Cells(23, nx + 1) = EXC(23, nx)

            End If

        Next

        ' This second pass has no first-value check. A zero slot is written as an empty string, so
        ' unused pipe positions show blank rather than 0.
        For nx = 1 To TXN

            If MAXDAN >= 1 Then

                ny = CInt(EXC(1, n))

                For nn = 1 To 20

                    If EXC(nn + 25, nx) = 0 Then

                        xlSheet.Cells(nn + 25, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 25, nx + 1) = EXC(nn + 25, nx)

                    End If

                Next

            End If


            If MAXDAN >= 2 Then

                For nn = 1 To 20

                    If EXC(nn + 45, nx) = 0 Then

                        xlSheet.Cells(nn + 45, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 45, nx + 1) = EXC(nn + 45, nx)

                    End If

                Next

            End If


            If MAXDAN >= 3 Then

                ny = CInt(EXC(1, n))


                For nn = 1 To 20

                    If EXC(nn + 65, nx) = 0 Then

                        xlSheet.Cells(nn + 65, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 65, nx + 1) = EXC(nn + 65, nx)

                    End If

                Next

            End If


            If MAXDAN >= 4 Then

                For nn = 1 To 20

                    If EXC(nn + 85, nx) = 0 Then

                        xlSheet.Cells(nn + 85, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 85, nx + 1) = EXC(nn + 85, nx)

                    End If

                Next

            End If


            If MAXDAN >= 5 Then

                ny = CInt(EXC(1, n))

                For nn = 1 To 20

                    If EXC(nn + 105, nx) = 0 Then

                        xlSheet.Cells(nn + 105, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 105, nx + 1) = EXC(nn + 105, nx)

                    End If

                Next

            End If

            If MAXDAN >= 6 Then

                For nn = 1 To 20

                    If EXC(nn + 125, nx) = 0 Then

                        xlSheet.Cells(nn + 125, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 125, nx + 1) = EXC(nn + 125, nx)

                    End If

                Next

            End If


            If MAXDAN >= 7 Then

                ny = CInt(EXC(1, n))

                For nn = 1 To 20

                    If EXC(nn + 145, nx) = 0 Then

                        xlSheet.Cells(nn + 145, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 145, nx + 1) = EXC(nn + 145, nx)

                    End If

                Next

            End If

            If MAXDAN >= 8 Then

                For nn = 1 To 20

                    If EXC(nn + 165, nx) = 0 Then

                        xlSheet.Cells(nn + 165, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 165, nx + 1) = EXC(nn + 165, nx)

                    End If

                Next

            End If

            If MAXDAN >= 9 Then

                ny = CInt(EXC(1, n))

                For nn = 1 To 20

                    If EXC(nn + 185, nx) = 0 Then

                        xlSheet.Cells(nn + 185, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 185, nx + 1) = EXC(nn + 185, nx)

                    End If

                Next

            End If

            If MAXDAN >= 10 Then

                For nn = 1 To 20

                    If EXC(nn + 205, nx) = 0 Then

                        xlSheet.Cells(nn + 205, nx + 1) = ""

                    Else

                        xlSheet.Cells(nn + 205, nx + 1) = EXC(nn + 205, nx)

                    End If

                Next

            End If

        Next

        ' Visibility hands the workbook to the user. Nothing here saves or quits, and the user
        ' closes Excel themselves, as the status text says.
        xlSheet.Application.Visible = True
        Cursor = Cursors.Default
        StatusBar1.Panels(1).Text = "  エクセルへデータ出力完了"
        Exit Sub

' Any failure from starting Excel to the last cell jumps here, and the hidden Excel it started is
' closed without saving. The form is dimmed to 0.6 opacity only while the message box is open.
ERRH:
        Cursor = Cursors.Default
        If Not xlApp Is Nothing Then
            If Not xlBook Is Nothing Then xlBook.Close(False)
            xlApp.Quit()
        End If

        Opacity = 0.6

        MsgBox("ファイル保存でエラーが発生しました。", MsgBoxStyle.Critical)
        Opacity = 1
    End Sub


    ''' <summary>
    ''' Keeps DBASE(1..20, 5) as a most-recently-used list for ComboBox1, with the newest entry at
    ''' index 1.
    ''' </summary>
    Private Sub GAKUSHU()

        ' Nothing happens when the text is blank or already at the top, so repeated use of the
        ' same name causes no reorder and no save.
        If Trim(ComboBox1.Text) = DBASE(1, 5) Or Trim(ComboBox1.Text) = "" Then Exit Sub

        For n = 2 To 20

            If Trim(ComboBox1.Text) = DBASE(n, 5) Then

                ' Move-to-front: entries above the match slide down one place. For example, with
                ' [A, B, C], choosing C gives nn=2: slot3=B, nn=1: slot2=A, then slot1=C, which
                ' yields [C, A, B].
                For nn = n - 1 To 1 Step -1

                    DBASE(nn + 1, 5) = DBASE(nn, 5)

                Next
                DBASE(1, 5) = Trim(ComboBox1.Text)

                ' On this path the drop-down lists only entries 2–20, and the top entry appears
                ' only as the box text.
                With ComboBox1
                    .Items.Clear()
                    .Text = Trim(DBASE(1, 5))
                    For i = 2 To 20

                        .Items.Add(DBASE(i, 5))

                    Next

                End With

                Exit Sub

            End If

        Next


        ' A new name pushes every entry down one place, and entry 20 is dropped.
        For n = 20 To 2 Step -1

            DBASE(n, 5) = DBASE(n - 1, 5)

        Next

        DBASE(1, 5) = Trim(ComboBox1.Text)

        With ComboBox1

            .Items.Clear()
            .Text = Trim(DBASE(1, 5))

            ' Unlike the move-to-front path, this rebuild lists all 20 entries, including the new
            ' top one.
            For n = 1 To 20

                .Items.Add(DBASE(n, 5))

            Next


        End With

        ' Only this new-entry path calls DBASEHOZON; a reorder of an existing name is not saved
        ' here.
        DBASEHOZON()

        StatusBar1.Panels(1).Text = "自動保存開始"

    End Sub

    ''' <summary>
    ''' MenuItem21 and MenuItem28 always change together, so either one can toggle the expanded
    ''' panel, and its checked state shows which layout is active.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click

        If MenuItem21.Checked = False Then

            MenuItem21.Checked = True
            MenuItem28.Checked = True
            GroupBox2.Visible = True
            SHOKIHYOUJI()

        ElseIf MenuItem21.Checked = True Then

            MenuItem21.Checked = False
            MenuItem28.Checked = False
            GroupBox2.Visible = False
            SHOKIHIHYOUJI()

        End If

    End Sub

    ''' <summary>
    ''' Mirror of MenuItem21_Click, so both menu items keep the same checked state whichever one is
    ''' clicked.
    ''' </summary>
    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click

        If MenuItem28.Checked = False Then

            MenuItem21.Checked = True
            MenuItem28.Checked = True
            GroupBox2.Visible = True
            SHOKIHYOUJI()

        ElseIf MenuItem28.Checked = True Then

            MenuItem21.Checked = False
            MenuItem28.Checked = False
            GroupBox2.Visible = False
            SHOKIHIHYOUJI()

        End If

    End Sub


    ''' <summary>
    ''' Closes the expanded panel from inside it and returns the form to the compact size.
    ''' </summary>
    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        GroupBox2.Visible = False
        SHOKIHIHYOUJI()
        IROMODOSU()
    End Sub

    ''' <summary>
    ''' Expanded layout at 904×544. Besides marking both panel menu items, it unchecks MenuItem69
    ''' and MenuItem19.
    ''' </summary>
    Private Sub SHOKIHYOUJI()

        Width = 904
        Height = 544
        MenuItem21.Checked = True
        MenuItem28.Checked = True
        MenuItem69.Checked = False
        MenuItem19.Checked = False

    End Sub


    ''' <summary>
    ''' Compact layout at 552×416. It unchecks both panel menu items and calls IROMODOSU.
    ''' </summary>
    Private Sub SHOKIHIHYOUJI()

        Width = 552
        Height = 416
        MenuItem21.Checked = False
        MenuItem28.Checked = False
        IROMODOSU()
    End Sub

    ''' <summary>
    ''' Starts a new record: it checks the limit, clears all ten tiers of pipe data and resets entry
    ''' to tier 1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The text is compared as a number, so "100" blocks any further record; the count stops at
        ' 100, which matches the 100 columns EXCELOUT scans.
        If TextBox1.Text = 100 Then

            MsgBox("1回につき100データ迄の計算です。")
            Exit Sub

        End If

        ' Clears 10 tiers × 20 slots of PAIPE and KEISANYOU, plus the per-tier pipe counts, so
        ' nothing carries over from the previous record.
        For n = 1 To 10


            HON(n) = 0

            For nn = 1 To 20

                PAIPE(nn, n) = 0
                KEISANYOU(nn, n) = 0

            Next

        Next

        ' Increments the record number; for example, "7" becomes 8.
        TextBox1.Text = CDbl(TextBox1.Text) + 1

        DAN = 1
        TextBox2.Text = ""
        TextBox3.Text = "1段目"
        TextBox4.Text = ""
        Label5.Text = ""
        Label6.Text = ""
        Label7.Text = ""
        Label8.Text = ""
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        StatusBar1.Panels(0).Text = "配管を登録後「計算」をクリックする"
    End Sub


    ''' <summary>
    ''' Moves to the next tier by counting occupied tiers; for example, with tiers 1 and 2 holding
    ''' pipes, DAN becomes 3.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        DAN = 0

        For nn = 1 To 10

            ' A tier counts as used when its first slot is positive; only the count matters, not
            ' which tiers hold it.
            If PAIPE(1, nn) > 0 Then DAN = DAN + 1

        Next


        If DAN = 10 Then

            MsgBox("登録段数は10段迄です。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        DAN = DAN + 1
        TextBox3.Text = CStr(DAN) & "段目"
        TextBox4.Text = ""

    End Sub

    ''' <summary>
    ''' Stores the settings form into the DBASE column chosen by SETTEI and saves it.
    ''' </summary>
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click

        ComboBox4.Text = StrConv(ComboBox4.Text, VbStrConv.Narrow, 0)
        ComboBox6.Text = StrConv(ComboBox6.Text, VbStrConv.Narrow, 0)
        ComboBox7.Text = StrConv(ComboBox7.Text, VbStrConv.Narrow, 0)
        ComboBox8.Text = StrConv(ComboBox8.Text, VbStrConv.Narrow, 0)
        ComboBox9.Text = StrConv(ComboBox9.Text, VbStrConv.Narrow, 0)
        ComboBox10.Text = StrConv(ComboBox10.Text, VbStrConv.Narrow, 0)
        ComboBox11.Text = StrConv(ComboBox11.Text, VbStrConv.Narrow, 0)
        ComboBox12.Text = StrConv(ComboBox12.Text, VbStrConv.Narrow, 0)
        ComboBox13.Text = StrConv(ComboBox13.Text, VbStrConv.Narrow, 0)
        ComboBox14.Text = StrConv(ComboBox14.Text, VbStrConv.Narrow, 0)
        ComboBox15.Text = StrConv(ComboBox15.Text, VbStrConv.Narrow, 0)
        ComboBox16.Text = StrConv(ComboBox16.Text, VbStrConv.Narrow, 0)

        ' SETTEI selects column 1, 2 or 3. Any other value leaves n at 0, so the values are
        ' written to column 0.
        n = 0

        If SETTEI = "標準" Then

            n = 1

        ElseIf SETTEI = "節約" Then

            n = 2

        ElseIf SETTEI = "ユーザー" Then

            n = 3

        End If


        ' ComboBox2 to ComboBox17 map in order to rows 1–16. Only ComboBox4 and ComboBox6 to
        ' ComboBox16 were converted to half-width above; the rest are stored as typed.
        DBASE(1, n) = ComboBox2.Text
        DBASE(2, n) = ComboBox3.Text
        DBASE(3, n) = ComboBox4.Text
        DBASE(4, n) = ComboBox5.Text
        DBASE(5, n) = ComboBox6.Text
        DBASE(6, n) = ComboBox7.Text
        DBASE(7, n) = ComboBox8.Text
        DBASE(8, n) = ComboBox9.Text
        DBASE(9, n) = ComboBox10.Text
        DBASE(10, n) = ComboBox11.Text
        DBASE(11, n) = ComboBox12.Text
        DBASE(12, n) = ComboBox13.Text
        DBASE(13, n) = ComboBox14.Text
        DBASE(14, n) = ComboBox15.Text
        DBASE(15, n) = ComboBox16.Text
        DBASE(16, n) = ComboBox17.Text
        DBASEHOZON()

    End Sub

    ''' <summary>
    ''' Shows the current tier's pipes as a plus-joined list that stops at the first empty slot. For
    ''' example, 28, 22, 0 shows "28+22", and an empty tier shows "0".
    ''' </summary>
    Private Sub TOUROKUHYOUJI()

        TextBox4.Text = CStr(PAIPE(1, DAN))

        For n = 2 To 20

            If PAIPE(n, DAN) = 0 Then

                Exit Sub

            End If

            TextBox4.Text = TextBox4.Text & "+" & CStr(PAIPE(n, DAN))

        Next

    End Sub


    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        MODOSU()
    End Sub


    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        MODOSU()

    End Sub


    ''' <summary>
    ''' Undo: clears the last pipe of the current tier, then sets DAN to the number of occupied
    ''' tiers, with a minimum of 1, and refreshes the display.
    ''' </summary>
    Private Sub MODOSU()

        ' HON(DAN) is both the count and the index of the last filled slot, so clearing that slot
        ' and decrementing keeps the two in step.
        If HON(DAN) >= 1 Then

            PAIPE(HON(DAN), DAN) = 0
            HON(DAN) = HON(DAN) - 1
            TOUROKUHYOUJI()
        End If

        DANCHECK = 0

        ' DAN is assigned on every pass, but after the loop it equals the total count of occupied
        ' tiers. For example, if undo empties tier 2 and only tier 1 remains, DAN becomes 1.
        For n = 1 To 10

            If PAIPE(1, n) > 0 Then

                DANCHECK = DANCHECK + 1
            End If

            DAN = DANCHECK
        Next

        ' With every tier empty the count is 0, and entry falls back to tier 1.
        If DAN = 0 Then

            DAN = 1

        End If

        TextBox3.Text = CStr(DAN) & "段目"

        ' GENJO runs only after DAN and the tier label hold their final values.
        GENJO()

    End Sub

End Class
