' Exports text items taken from a drawing into a new Excel workbook, and holds the menu handlers
' that choose how circles are handled and which paper size is used. EXCELOUT puts each text into
' the grid cell bounded by consecutive X and Y lines held in LINEXY, and merges several texts in
' one cell according to the checked join option. When MOJISHITEI is "図面形式" it hands over to
' MOJI_EXCELOUT, which filters the text list and lays it out in one column, in wrapped rows or in
' a set number of columns. Both routines read the form-wide arrays MOJIXY and LINEXY with count
' MOJISU, and MOJI_EXCELOUT rewrites MOJIXY and MOJISU in place. Excel is left open and visible
' for the user to save, and the paper-size handlers keep one size checked before calling SHOKI.
Option Strict Off
Option Explicit On 
Partial Public Class Form9
    Inherits System.Windows.Forms.Form
    Private Sub EXCELOUT()
        On Error GoTo stErrorHandler_EXCELOUT
        ' Drawing-format mode skips the grid and writes the plain text list instead.
        If MOJISHITEI = "図面形式" Then
            MOJI_EXCELOUT()
            Exit Sub
        End If
        StatusBar1.Panels(0).Text = "エクセルを開きます。"
        ProgressBar1.Value = 525
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim ExcelApp As Excel.Application = CreateObject("Excel.Application")
        Dim Book As Excel.Workbook = ExcelApp.Workbooks.Add()
        Dim Sheet As Excel.Worksheet
        Sheet = Book.Worksheets(1)
        StatusBar1.Panels.Item(1).Text = "エクセル出力開始"
        ProgressBar1.Value = 900
        ' Nothing is written when YLINEEND or XLINEEND is below 2. Every text is tested against
        ' every cell, so the work grows as cells times MOJISU.
        For ny = 1 To YLINEEND - 1
            YZAA = LINEXY(6, ny)
            YZAB = LINEXY(6, ny + 1)
            For nx = 1 To XLINEEND - 1
                XZAA = LINEXY(5, nx)
                XZAB = LINEXY(5, nx + 1)
                ' KETUGOU counts the texts joined into the current cell. It restarts here, and
                ' LENKETU is emptied after the text loop, so each cell starts from nothing.
                KETUGOU = 0
                For ii = 1 To MOJISU
                    MXZA = LINEXY(7, ii)
                    MYZA = LINEXY(8, ii)
                    If MYZA < YZAA And MYZA >= YZAB Then
                        If MXZA >= XZAA And MXZA < XZAB Then
                            ' Each join option that is checked replaces TAYO in turn, so with
                            ' several checked the last of MenuItem16, 14, 18, 23 and 36 decides
                            ' the value. With MenuItem16 only the last matching text in the cell
                            ' survives.
                            If MenuItem16.Checked = True Then
                                TAYO = MOJIXY(ii)
                            End If
                            If MenuItem14.Checked = True Then
                                KETUGOU = KETUGOU + 1
                                LENKETU(KETUGOU) = MOJIXY(ii)
                                DAMI = ""
                                ' Joins all 256 slots with no separator; slots not yet filled for
                                ' this cell are empty and add nothing.
                                For nnb = 1 To 256
                                    DAMI = DAMI & LENKETU(nnb)
                                Next nnb
                                TAYO = DAMI
                            End If
                            If MenuItem18.Checked = True Then
                                KETUGOU = KETUGOU + 1
                                LENKETU(KETUGOU) = MOJIXY(ii)
                                DAMI = ""
                                ' The separator follows every non-empty slot, so one trailing
                                ' space is cut below: "A" and "B" give "A B " of length 4, trimmed
                                ' to "A B".
                                For nnb = 1 To 256
                                    If LENKETU(nnb) <> "" Then
                                        DAMI = DAMI & LENKETU(nnb) & " "
                                    End If
                                Next nnb
                                TAYO = DAMI
                                KAZUB = Len(TAYO)
                                TAYO = Microsoft.VisualBasic.Left(TAYO, KAZUB - 1)
                                KETUMOOD = ""
                            End If
                            If MenuItem23.Checked = True Then
                                KETUGOU = KETUGOU + 1
                                LENKETU(KETUGOU) = MOJIXY(ii)
                                DAMI = ""
                                ' Same scheme with the user separator NINI: for a one-character
                                ' NINI and texts "A", "B", the result "A?B?" loses its last
                                ' Len(NINI) characters.
                                For nnb = 1 To 256
                                    If LENKETU(nnb) <> "" Then
                                        DAMI = DAMI & LENKETU(nnb) & NINI
                                    End If
                                Next nnb
                                TAYO = DAMI
                                KAZUB = Len(TAYO)
                                KAZUC = Len(NINI)
                                TAYO = Microsoft.VisualBasic.Left(TAYO, KAZUB - KAZUC)
                                KETUMOOD = ""
                            End If
                            If MenuItem36.Checked = True Then
                                KETUGOU = KETUGOU + 1
                                LENKETU(KETUGOU) = MOJIXY(ii)
                                DAMI = ""
                                ' Slot 1 is taken without a check, so line breaks go only between
                                ' it and the texts that follow.
                                DAMI = LENKETU(1)
                                For nnb = 2 To 256
                                    If LENKETU(nnb) <> "" Then
                                        DAMI = DAMI & vbCrLf & LENKETU(nnb)
                                    End If
                                Next nnb
                                TAYO = DAMI
                                KETUMOOD = ""
                            End If
                            ' A half- or full-width slash anywhere gets a leading apostrophe so
                            ' Excel keeps the value as text, for example "1/2" instead of a date.
                            ' The apostrophe is not shown in the cell.
                            JIKAZU = Len(TAYO)
                            For nn = 1 To JIKAZU
                                If "/" = Mid(TAYO, nn, 1) Or "／" = Mid(TAYO, nn, 1) Then
                                    TAYO = "'" & TAYO
                                    Exit For
                                End If
                            Next nn
                            ' A value wrapped in parentheses such as "(12)" would be read by Excel
                            ' as -12, so it is also forced to text. If the slash step already
                            ' added an apostrophe, the first character is "'" and neither this
                            ' test nor the "○○" prefix test matches, so the prefix is never
                            ' doubled.
                            If "(" = Microsoft.VisualBasic.Left(TAYO, 1) And ")" = Microsoft.VisualBasic.Right(TAYO, 1) Then
                                TAYO = "'" & TAYO
                            ElseIf "○○" = Microsoft.VisualBasic.Left(TAYO, 2) Then
                                JIKAZU = Len(TAYO)
                                JIKAZU = JIKAZU - 2
                                TAYO = Microsoft.VisualBasic.Right(TAYO, JIKAZU)
                                TAYO = "◎" & TAYO
                            ElseIf "○○" = Microsoft.VisualBasic.Right(TAYO, 2) Then
                                JIKAZU = Len(TAYO)
                                JIKAZU = JIKAZU - 2
                                TAYO = Microsoft.VisualBasic.Left(TAYO, JIKAZU)
                                TAYO = TAYO & "◎"
                            Else
                                TAYO = TAYO
                            End If
                            ' The cell is rewritten for each matching text, so with a join option
                            ' it ends up holding the join of all texts found in that cell.
                            Sheet.Cells(ny, nx) = TAYO
                            TAYO = ""
                        End If
                    End If
                Next ii
                For nnb = 1 To 256
                    LENKETU(nnb) = ""
                Next nnb
            Next nx
            ' Percent of rows done: YLINEEND 11 and ny 5 give Int(100*5/10) = 50.
            ABCny = Int(100 * ny / (YLINEEND - 1))
            StatusBar1.Panels.Item(1).Text = "エクセルへ出力中 " & ABCny & "%"
        Next ny

        ProgressBar1.Value = 1000

        ' Excel stays running and visible with the unsaved workbook; the label then asks the user
        ' to save it after clicking the finish button.
        Sheet.Application.Visible = True

        Cursor = System.Windows.Forms.Cursors.Default
        StatusBar1.Panels(0).Text = CAD
        StatusBar1.Panels.Item(1).Text = "エクセルへ出力完了"
        Label1.Text = "「終了」をクリック後、エクセルを上書き保存してください。"
        Button3.Focus()
        Exit Sub

' Any failure, including Excel not starting, ends the export here with a message. An Excel
' already started is closed without saving.
stErrorHandler_EXCELOUT:
        Cursor = System.Windows.Forms.Cursors.Default
        If Not Book Is Nothing Then Book.Close(False)
        If Not ExcelApp Is Nothing Then ExcelApp.Quit()
        ' The form is dimmed while the modal error message is up and restored once it closes.
        Opacity = 0.7
        MsgBox("ファイル保存でエラーが発生しました。" & vbCrLf & vbCrLf & "表形式データでない場合は「図面形式」又は「部屋名称」に設定した下さい。", MsgBoxStyle.Critical, "エラーメッセージ")
        Opacity = 1
    End Sub
    ''' <summary>
    ''' Writes only the text list, optionally with duplicates removed and, in room-name mode,
    ''' filtered to texts holding a keyword from the tables below, then lays the survivors out by
    ''' RETSU. MOJIXY and MOJISU are changed in place, so the shortened list is what later code
    ''' sees.
    ''' </summary>
    Private Sub MOJI_EXCELOUT()
        On Error GoTo stErrorHandler_EXCELOUT
        StatusBar1.Panels.Item(1).Text = "文字を編集中"
        ProgressBar1.Value = 700
        Dim ExcelApp As Excel.Application
        Dim Book As Excel.Workbook
        Dim Sheet As Excel.Worksheet
        ' An entry is blanked when an equal entry follows it, so the last copy survives; non-blank
        ' entries are then moved down. Example: "A","B","A" becomes "","B","A" and then "B","A"
        ' with MOJISU 2.
        If MenuItem12.Checked = True Then
            mm = 0
            For nx = 1 To MOJISU
                For nn = nx + 1 To MOJISU
                    If MOJIXY(nx) = MOJIXY(nn) Then
                        MOJIXY(nx) = ""
                        Exit For
                    End If
                Next nn
            Next nx
            For ii = 1 To MOJISU
                If MOJIXY(ii) <> "" Then
                    mm = mm + 1
                    MOJIXY(mm) = MOJIXY(ii)
                End If
                ' Setting MOJISU inside the loop does not shorten it, because a For loop reads its
                ' end value once on entry; afterwards MOJISU holds the number of kept entries.
                MOJISU = mm
            Next ii
        End If
        If MOJIHOUHOU = "部屋名称" Then
            StatusBar1.Panels.Item(1).Text = "部屋名称を編集中"

            ' Keyword tables grouped by length: strNAME and strNAMEH hold one-character entries,
            ' strNAMEA two, strNAMEE three, strNAMED four, strNAMEF six and strNAMEG nine. Each
            ' table is compared only with substrings of that same length.
            strNAME(1) = "室"
            strNAME(2) = "庫"
            strNAME(3) = "所"
            strNAME(4) = "部"
            strNAME(5) = "課"
            strNAME(6) = "堂"
            strNAME(7) = "店"
            strNAME(8) = "？"
            strNAME(9) = "納"
            strNAME(10) = "庇"
            strNAME(11) = "場"
            strNAME(12) = "？"
            strNAME(13) = "？"
            strNAME(14) = "？"
            strNAME(15) = "？"
            strNAME(16) = "？"
            strNAME(17) = "？"
            strNAME(18) = "？"
            strNAME(19) = "？"
            strNAME(20) = "？"

            strNAMEH(1) = "階"
            strNAMEH(2) = "抜"
            strNAMEH(3) = "物"
            strNAMEH(4) = "下"
            strNAMEH(5) = "屋"
            strNAMEH(6) = "入"
            strNAMEH(7) = "壇"
            strNAMEH(8) = "植"
            strNAMEH(9) = "芝"
            strNAMEH(10) = "店"
            strNAMEA(1) = "PS"
            strNAMEA(2) = "UP"
            strNAMEA(3) = "DN"
            strNAMEA(4) = "洗面"
            strNAMEA(5) = "吹抜"
            strNAMEA(6) = "ＰＳ"
            strNAMEA(7) = "ＵＰ"
            strNAMEA(8) = "ＤＮ"
            strNAMEA(9) = "SK"
            strNAMEA(10) = "ＳＫ"
            strNAMEA(11) = "水槽"
            strNAMEA(12) = "ＤＭ"
            strNAMEA(13) = "DM"
            strNAMEA(14) = "物入"
            strNAMEA(15) = "物置"
            strNAMEA(16) = "アト"
            strNAMEA(17) = "押入"
            strNAMEA(18) = "階段"
            strNAMEA(19) = "花壇"
            strNAMEA(20) = "屋上"
            strNAMEA(21) = "植込"
            strNAMEA(22) = "芝生"
            strNAMEA(23) = "？？"
            strNAMEA(24) = "？？"
            strNAMEA(25) = "？？"
            strNAMEA(26) = "廊下"
            strNAMEA(27) = "？？"
            strNAMEA(28) = "？？"
            strNAMEA(29) = "？？"
            strNAMEA(30) = "？？"
            strNAMEE(1) = "ﾎｰﾙ"
            strNAMEE(2) = "ホール"
            strNAMEE(3) = "TEL"
            strNAMEE(4) = "ＴＥＬ"
            strNAMEE(5) = "エリア"
            strNAMEE(6) = "ﾋﾟｯﾄ"
            strNAMEE(7) = "ピット"
            strNAMEE(8) = "ルーム"
            strNAMEE(9) = "ﾙｰﾑ"
            strNAMEE(10) = "ｴﾘｱ"
            strNAMEE(11) = "ﾎｰﾙ"
            strNAMEE(12) = "ホール"
            strNAMEE(13) = "TEL"
            strNAMEE(14) = "ＴＥＬ"
            strNAMEE(15) = "ゾーン"
            strNAMEE(16) = "ﾋﾟｯﾄ"
            strNAMEE(17) = "ピット"
            strNAMEE(18) = "ルーム"
            strNAMEE(19) = "ﾙｰﾑ"
            strNAMEE(20) = "？？？"
            strNAMED(1) = "ｺｰﾅｰ"
            strNAMED(2) = "コーナー"
            strNAMED(3) = "ｶｳﾝﾀ"
            strNAMED(4) = "カウンタ"
            strNAMED(5) = "ﾊﾞﾙｺﾆ"
            strNAMED(6) = "バルコニ"
            strNAMED(7) = "ｿﾞｰﾝ"
            strNAMED(8) = "？？？？"
            strNAMED(9) = "？？？？"
            strNAMED(10) = "？？？？"
            strNAMEF(1) = "ﾕｰﾃｨﾘﾃ"
            strNAMEF(2) = "ｴｽｶﾚｰﾀ"
            strNAMEF(3) = "エレベーター"
            strNAMEF(4) = "ダムウェータ"
            strNAMEF(5) = "ｽﾃｰｼｮﾝ"
            strNAMEF(6) = "ｴﾚﾍﾞｰﾀ"
            strNAMEF(7) = "ユーティリテ"
            strNAMEF(8) = "エスカレータ"
            strNAMEF(9) = "ﾀﾞﾑｳｪｰﾀ"
            strNAMEF(10) = "ステーション"
            strNAMEG(1) = "?????????"
            strNAMEG(2) = "?????????"
            strNAMEG(3) = "?????????"
            strNAMEG(4) = "?????????"
            strNAMEG(5) = "?????????"
            strNAMEG(6) = "?????????"
            strNAMEG(7) = "?????????"
            strNAMEG(8) = "?????????"
            strNAMEG(9) = "?????????"
            strNAMEG(10) = "?????????"
            ProgressBar1.Value = 800
            mm = 0
            mk = 0
            ' Each text is scanned position by position against every table, using Mid with the
            ' table's length. A hit copies the text to MOJIRET and blanks it in MOJIXY. Exit For
            ' leaves only the position loop, but a blanked text can no longer match, so each text
            ' is copied at most once. Example: "会議室" matches strNAME(1) at position 3 and is kept.
            For ii = 1 To MOJISU
                ' GOSU is taken before any blanking. Near the end Mid returns a shorter piece,
                ' which cannot equal a longer keyword.
                GOSU = Len(MOJIXY(ii))
                For mk = 1 To 20
                    For nn = 1 To GOSU
                        If strNAME(mk) = Mid(MOJIXY(ii), nn, 1) Then
                            mm = mm + 1
                            MOJIRET(mm) = MOJIXY(ii)
                            MOJIXY(ii) = ""
                            Exit For
                        End If
                    Next nn
                Next mk
                ' The strNAMEH table is used only when MenuItem50 is checked.
                If MenuItem50.Checked = True Then
                    For mk = 1 To 10
                        For nn = 1 To GOSU
                            If strNAMEH(mk) = Mid(MOJIXY(ii), nn, 1) Then
                                mm = mm + 1
                                MOJIRET(mm) = MOJIXY(ii)
                                MOJIXY(ii) = ""
                                Exit For
                            End If
                        Next nn
                    Next mk
                End If
                For mk = 1 To 30
                    For nn = 1 To GOSU
                        If strNAMEA(mk) = Mid(MOJIXY(ii), nn, 2) Then
                            mm = mm + 1
                            MOJIRET(mm) = MOJIXY(ii)
                            MOJIXY(ii) = ""
                            Exit For
                        End If
                    Next nn
                Next mk
                For mk = 1 To 20
                    For nn = 1 To GOSU
                        If strNAMEE(mk) = Mid(MOJIXY(ii), nn, 3) Then
                            mm = mm + 1
                            MOJIRET(mm) = MOJIXY(ii)
                            MOJIXY(ii) = ""
                            Exit For
                        End If
                    Next nn
                Next mk
                For mk = 1 To 10
                    For nn = 1 To GOSU
                        If strNAMED(mk) = Mid(MOJIXY(ii), nn, 4) Then
                            mm = mm + 1
                            MOJIRET(mm) = MOJIXY(ii)
                            MOJIXY(ii) = ""
                            Exit For
                        End If
                    Next nn
                Next mk
                For mk = 1 To 10
                    For nn = 1 To GOSU
                        If strNAMEF(mk) = Mid(MOJIXY(ii), nn, 6) Then
                            mm = mm + 1
                            MOJIRET(mm) = MOJIXY(ii)
                            MOJIXY(ii) = ""
                            Exit For
                        End If
                    Next nn
                Next mk
                For mk = 1 To 10
                    For nn = 1 To GOSU
                        If strNAMEG(mk) = Mid(MOJIXY(ii), nn, 9) Then
                            mm = mm + 1
                            MOJIRET(mm) = MOJIXY(ii)
                            MOJIXY(ii) = ""
                            Exit For
                        End If
                    Next nn
                Next mk
            Next ii
            ' Texts that matched no table are dropped here. The kept ones come back from MOJIRET
            ' in their original order, and MOJIRET is emptied for the next run.
            MOJISU = mm
            ProgressBar1.Value = 900
            For nn = 1 To MOJISU
                MOJIXY(nn) = MOJIRET(nn)
                MOJIRET(nn) = ""
            Next nn
            ' Texts of ITTEI characters or more are blanked, as are texts starting with "室"; the
            ' compaction before writing removes the blanks.
            For nn = 1 To MOJISU
                GOSU = Len(MOJIXY(nn))
                If GOSU >= ITTEI Then
                    MOJIXY(nn) = ""
                End If
            Next nn
            For nn = 1 To MOJISU
                If "室" = Microsoft.VisualBasic.Left(MOJIXY(nn), 1) Then
                    MOJIXY(nn) = ""
                End If
            Next nn
        End If
        StatusBar1.Panels(0).Text = "エクセルを開きます。"
        ProgressBar1.Value = 900

        Cursor = System.Windows.Forms.Cursors.WaitCursor

        ExcelApp = CreateObject("Excel.Application")
        Book = ExcelApp.Workbooks.Add()
        Sheet = Book.Worksheets(1)

        ' ny and nxx give the next cell in the wrapped layouts; nxx counts the cells already
        ' filled in the current row.
        ny = 1
        nxx = 0
        mm = 0
        For nn = 1 To MOJISU
            ' RTrim makes entries made only of trailing spaces count as blank.
            If RTrim(MOJIXY(nn)) <> "" Then
                mm = mm + 1
                MOJIXY(mm) = MOJIXY(nn)
            End If
            MOJISU = mm
        Next nn
        For nn = 1 To MOJISU
            JIKAZU = Len(MOJIXY(nn))
            For nx = 1 To JIKAZU
                ' Same apostrophe rules as in EXCELOUT, without the "○○" replacement.
                If "/" = Mid(MOJIXY(nn), nx, 1) Or "／" = Mid(MOJIXY(nn), nx, 1) Then
                    MOJIXY(nn) = "'" & MOJIXY(nn)
                    Exit For
                End If
            Next nx
            If "(" = Microsoft.VisualBasic.Left(MOJIXY(nn), 1) And ")" = Microsoft.VisualBasic.Right(MOJIXY(nn), 1) Then
                MOJIXY(nn) = "'" & MOJIXY(nn)
            End If
            ' RETSU picks the layout, and if it holds none of the three values nothing is written.
            ' In the single-column layout the compacted index nn is the row.
            If RETSU = "縦１列" Then
                Sheet.Cells(nn, 1) = MOJIXY(nn)
            End If
            If RETSU = "横方向" Then
                ' Wrapped layouts start a new row once the current one is full: after 251 cells
                ' for "横方向", or after RETSUSUA cells for "列数指定". With RETSUSUA 3 and seven texts
                ' the cells are (1,1), (1,2), (1,3), (2,1), (2,2), (2,3), (3,1).
                If nxx = 251 Then
                    nxx = 0
                    ny = ny + 1
                End If
                nxx = nxx + 1
                Sheet.Cells(ny, nxx) = MOJIXY(nn)
            End If
            If RETSU = "列数指定" Then
                If RETSUSUA = nxx Then
                    nxx = 0
                    ny = ny + 1
                End If
                nxx = nxx + 1
                Sheet.Cells(ny, nxx) = MOJIXY(nn)
            End If
            ' Reached only inside the loop, so MOJISU is at least 1 here.
            ABCny = Int(100 * nn / (MOJISU))
            StatusBar1.Panels.Item(1).Text = "エクセルへ出力中 " & ABCny & "%"
        Next nn

        ProgressBar1.Value = 1000

        Sheet.Application.Visible = True

        Cursor = System.Windows.Forms.Cursors.Default
        StatusBar1.Panels(0).Text = CAD
        StatusBar1.Panels.Item(1).Text = "エクセルへ出力完了"
        Label1.Text = "「終了」をクリック後、エクセルを上書き保存してください。"
        Button3.Focus()
        Exit Sub

stErrorHandler_EXCELOUT:
        Cursor = System.Windows.Forms.Cursors.Default
        If Not Book Is Nothing Then Book.Close(False)
        If Not ExcelApp Is Nothing Then ExcelApp.Quit()
        Opacity = 0.7
        MsgBox("文字のみエクセルへ出力でエラーが発生しました。" & vbCrLf & vbCrLf & "困ったな！", MsgBoxStyle.Critical, "エラーメッセージ")
        Opacity = 1

    End Sub

    ''' <summary>
    ''' Toggles whether circles drawn with lines are turned into text. The choice is kept in
    ''' SENMARU, and SHOKI is called afterwards.
    ''' </summary>
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        If MenuItem17.Checked = False Then
            MenuItem17.Checked = True
            SENMARU = "テキスト化する"
            StatusBar1.Panels(0).Text = "線で書かれた円を処理する"
            ' The jump past the second test is needed: without it the second If would see the item
            ' just checked and clear it again.
            GoTo SHOKI
        End If
        If MenuItem17.Checked = True Then
            MenuItem17.Checked = False
            SENMARU = "しない"
            StatusBar1.Panels(0).Text = "線で書かれた円を処理しない"
            GoTo SHOKI
        End If
SHOKI:
        SHOKI()

    End Sub
    ''' <summary>
    ''' Clears every paper-size item so the caller can check exactly one, giving radio-button
    ''' behaviour.
    ''' </summary>
    Private Sub ZENBU_NASHI()
        MenuItem22.Checked = False
        MenuItem24.Checked = False
        MenuItem25.Checked = False
        MenuItem26.Checked = False
        MenuItem27.Checked = False
        MenuItem38.Checked = False
    End Sub

    ''' <summary>
    ''' All paper-size handlers follow one pattern. When the item is not yet checked, they clear all
    ''' sizes, check this one, store YOUSHIS and the extents XLLMAX by YLLMAX, and show them. These
    ''' are the ISO A-series sizes in millimetres, with the long side as X. SHOKI runs even when the
    ''' item was already checked.
    ''' </summary>
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        If MenuItem22.Checked = False Then
            Call ZENBU_NASHI()
            MenuItem22.Checked = True
            YOUSHIS = "A0"
            XLLMAX = 1189
            YLLMAX = 841
            StatusBar1.Panels(1).Text = YOUSHIS & " X=" & XLLMAX & " Y=" & YLLMAX & "に設定"
        End If
        SHOKI()
    End Sub

    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem24.Click
        If MenuItem24.Checked = False Then
            Call ZENBU_NASHI()
            MenuItem24.Checked = True
            YOUSHIS = "A1"
            XLLMAX = 841
            YLLMAX = 594
            StatusBar1.Panels(1).Text = YOUSHIS & " X=" & XLLMAX & " Y=" & YLLMAX & "に設定"
        End If
        SHOKI()
    End Sub

    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        If MenuItem25.Checked = False Then
            Call ZENBU_NASHI()
            MenuItem25.Checked = True
            YOUSHIS = "A2"
            XLLMAX = 594
            YLLMAX = 420
            StatusBar1.Panels(1).Text = YOUSHIS & " X=" & XLLMAX & " Y=" & YLLMAX & "に設定"
        End If
        SHOKI()
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        If MenuItem26.Checked = False Then
            Call ZENBU_NASHI()
            MenuItem26.Checked = True
            YOUSHIS = "A3"
            XLLMAX = 420
            YLLMAX = 297
            StatusBar1.Panels(1).Text = YOUSHIS & " X=" & XLLMAX & " Y=" & YLLMAX & "に設定"
        End If
        SHOKI()
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        If MenuItem27.Checked = False Then
            Call ZENBU_NASHI()
            MenuItem27.Checked = True
            YOUSHIS = "A4"
            XLLMAX = 297
            YLLMAX = 210
            StatusBar1.Panels(1).Text = YOUSHIS & " X=" & XLLMAX & " Y=" & YLLMAX & "に設定"
        End If
        SHOKI()
    End Sub

    ''' <summary>
    ''' "AS" keeps the A0 extents as limits and shows an automatic-detection message instead of the
    ''' sizes.
    ''' </summary>
    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        If MenuItem38.Checked = False Then
            Call ZENBU_NASHI()
            MenuItem38.Checked = True
            YOUSHIS = "AS"
            XLLMAX = 1189
            YLLMAX = 841
            StatusBar1.Panels(1).Text = "自動検出に設定しました。"
        End If
        SHOKI()

    End Sub
End Class
