' Turns the DXF data already loaded into MOJI into a table layout and then calls EXCELOUT.
' HENSHU_KAISHI first wipes the shared work arrays. It then records text, and in table mode circle
' marks, in MOJIXY with their positions in LINEXY columns 7 and 8, and sorts them by X. When line
' detection is on, it reads LINE, POLYLINE and LWPOLYLINE segments into columns 1 to 4, derives
' vertical grid lines in column 5 and horizontal ones in column 6, prunes repeats and close
' neighbours, and copies the results into XLINE and YLINE. All state lives in shared arrays and
' counters.
Imports VBIDE
Imports Microsoft.Office.Core

Partial Public Class Form9
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stages report progress through StatusBar1 panel 1 and ProgressBar1, whose value rises in
    ''' steps of 25 up to 500, so the bar's Maximum must be at least 500 or setting the value raises
    ''' an error that lands in L0.
    ''' </summary>
    Private Sub HENSHU_KAISHI()
        ' One handler covers the whole routine; after an error at any stage the arrays keep
        ' whatever partial results were written, and the status text and progress bar stay where
        ' they stopped.
        On Error GoTo L0

        StatusBar1.Panels(0).Text = "しばらくお待ちください。"
        StatusBar1.Panels(0).Text = CAD
        Label1.Text = "データを編集中"

        StatusBar1.Panels(1).Text = "メモリーをクリア中"
        ProgressBar1.Value = 25
        ' Fixes the LINEXY column layout used below: 1 to 4 hold segment start X, start Y, end X
        ' and end Y; 5 holds X grid lines; 6 holds Y grid lines; 7 and 8 hold text X and Y. The
        ' arrays must be at least this large or indexing fails into L0.
        For n = 1 To 8
            For nn = 1 To 500000
                LINEXY(n, nn) = 0
            Next nn
        Next n
        ProgressBar1.Value = 50
        ' Text slots are indexed in step with LINEXY columns 7 and 8, and the KARI arrays are
        ' scratch space for the X sort; they must start empty because the sort copies back slots
        ' it never filled.
        For nn = 1 To 1000000
            MOJIXY(nn) = ""
            KARIMOJI(nn) = ""
            KARIX(nn) = 0
            KARIY(nn) = 0
        Next nn
        LINEA = ""
        LINEB = ""
        LINEC = ""
        StatusBar1.Panels(1).Text = "データを編集中"
        '文字と線のラインを検出
        ProgressBar1.Value = 75
        YOUSHIS = YOUSHISB
        ' The check runs after the arrays are cleared, so running the edit before a DXF is loaded
        ' still wipes earlier results; MOJI(3) serves as the marker that MOJI has been filled.
        If MOJI(3) = "" Then
            MsgBox("DXFデータをまだ読込んでいません。", MsgBoxStyle.Information, "エラーメッセージ")
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' Every coordinate below is divided by LT and truncated with Int, which rounds toward
        ' negative infinity: with LT = 10, 123.7 becomes 12 and -0.5 becomes -1. Drawing positions
        ' within one LT step merge into one integer value, which is what lets the equality tests
        ' later match them.
        LT = DIMSCALE
        ' IX is the shared row counter for text entries; circles are added first and texts are
        ' appended after them in the same sequence.
        IX = 0

        '表形式文字
        If MOJISHITEI = "表形式文字" Then
            ' Circles are only handled in table mode with SENMARU set to turn them into text; each
            ' kept circle becomes a ○ text row at its centre.
            For nn = KESUB To KAUNT
                If SENMARU = "テキスト化する" Then
                    If MOJI(nn) = "CIRCLE" Then
                        LINEC = "CIRCLE"
                        ' MOJI holds the DXF as alternating group code and value slots; MOJI(nn)
                        ' is the value of a code 0 entity name, so advancing nn by one lands on
                        ' the entity's first group code, and the outer loop then skips that slot.
                        nn = nn + 1
                        IX = IX + 1
                        ' Scans at most 26 code/value pairs of the entity, checking codes at every
                        ' second slot and reading each value one slot later; codes 10 and 20 give
                        ' the centre, and code 40 gives the radius and ends the scan.
                        For nx = nn To nn + 50 Step 2
                            If 10 = Val(MOJI(nx)) Then '10=Xの座標
                                LINEXY(7, IX) = Int(Val(MOJI(nx + 1)) / LT)
                            End If
                            If 20 = Val(MOJI(nx)) Then
                                LINEXY(8, IX) = Int(Val(MOJI(nx + 1)) / LT)
                            End If
                            If 40 = Val(MOJI(nx)) Then
                                HANKEIR = Int(Val(MOJI(nx + 1)) / LT)
                                MOJIXY(IX) = "○"
                                ' Small circles are dropped by undoing the row: with LT = 1 and
                                ' HANKEI = 2, a radius of 2.9 truncates to 2 and is removed, while
                                ' 3.0 stays as a ○ mark. If code 40 never appears in the window,
                                ' the row remains with coordinates and no text.
                                If HANKEIR <= HANKEI Then
                                    MOJIXY(IX) = ""
                                    LINEXY(7, IX) = 0
                                    LINEXY(8, IX) = 0
                                    IX = IX - 1
                                End If
                                ' When large circles are set for deletion, a truncated radius at
                                ' or above BIGHANKEI is removed in the same way.
                                If BIGEN = "削除する" Then
                                    If HANKEIR >= BIGHANKEI Then
                                        MOJIXY(IX) = ""
                                        LINEXY(7, IX) = 0
                                        LINEXY(8, IX) = 0
                                        IX = IX - 1
                                    End If
                                End If
                                Exit For
                            End If
                        Next nx
                    End If
                End If
            Next nn
        End If

        StatusBar1.Panels(1).Text = "文字のデータを検出中"
        '文字があるのを検出②
        ProgressBar1.Value = 100
        ' Texts and multiline texts are taken whether or not table mode is on; code 1 holds the
        ' string and ends the scan, so codes 10 and 20 are only recorded when they come before it
        ' inside the window.
        For nn = KESUB To KAUNT
            If "TEXT" = MOJI(nn) Or "MTEXT" = MOJI(nn) Then
                nn = nn + 1
                IX = IX + 1
                For nx = nn To nn + 50 Step 2
                    If 10 = Val(MOJI(nx)) Then '10=Xの座標
                        LINEXY(7, IX) = Int(Val(MOJI(nx + 1)) / LT)
                    End If
                    If 20 = Val(MOJI(nx)) Then
                        LINEXY(8, IX) = Int(Val(MOJI(nx + 1)) / LT)
                    End If
                    If 1 = Val(MOJI(nx)) Then 'グループコードの1は文字
                        MOJIXY(IX) = Trim(MOJI(nx + 1))
                        ' MOJISU only moves when a string is found, so it counts rows up to the
                        ' last text with a code 1, including the circle rows before it.
                        MOJISU = IX
                        Exit For
                    End If
                Next nx
            End If
        Next nn

        If MOJISHITEI = "表形式文字" Then
            StatusBar1.Panels(1).Text = "文字座標をXの昇順"
            '文字座標をXの昇順に並び変え
            ProgressBar1.Value = 125
            nk = 0
            nm = 0
            ' Bucket sort by X: for each integer X from 1 to XLLMAX it copies every row with that
            ' X in original order, so rows with equal X keep their relative order. Rows whose X is
            ' 0, negative or above XLLMAX are never copied, so the copy-back fills the last slots
            ' with cleared empty values. The cost grows as XLLMAX times MOJISU.
            For nx = 1 To XLLMAX
                For nm = 1 To MOJISU
                    If LINEXY(7, nm) = nx Then
                        nk = nk + 1
                        KARIMOJI(nk) = MOJIXY(nm)
                        KARIX(nk) = LINEXY(7, nm)
                        KARIY(nk) = LINEXY(8, nm)
                    End If
                Next nm
            Next nx
            For nn = 1 To MOJISU
                LINEXY(7, nn) = KARIX(nn)
                LINEXY(8, nn) = KARIY(nn)
                MOJIXY(nn) = KARIMOJI(nn)
            Next nn
            If MenuItem77.Checked = True Then
                StatusBar1.Panels(1).Text = "重複文字を削除中"
                '重複文字を消去
                ProgressBar1.Value = 150
                ' Among rows with the same X, Y and string, the earlier one is blanked and the
                ' last is kept; ○ marks are never merged. Blanked rows get X and Y of 0, so later
                ' they only match other blanked rows.
                For nx = 1 To MOJISU
                    For nn = nx + 1 To MOJISU
                        If LINEXY(7, nx) = LINEXY(7, nn) And LINEXY(8, nx) = LINEXY(8, nn) Then
                            If MOJIXY(nx) = MOJIXY(nn) And MOJIXY(nn) <> "○" Then
                                LINEXY(7, nx) = 0
                                LINEXY(8, nx) = 0
                                MOJIXY(nx) = ""
                            End If
                        End If
                    Next nn
                Next nx
            End If
            If MenuItem10.Checked = True Then
                '座標を調べるため
                Dim aaa7(6), aaa6(6), aaa5(6), aaa4(6), aaa3(6), aaa2(6), aaa1(6) As String
                Dim aaa(5) As String
                ' Diagnostic display of the first eight text rows after sorting, shown only while
                ' MenuItem10 is checked.
                aaa(0) = "文字のX座標= " & LINEXY(7, 1) & "　文字のY座標= " & LINEXY(8, 1) & "　文字= " & MOJIXY(1)
                aaa1(1) = vbCrLf & "文字のX座標= " & LINEXY(7, 2) & "　文字のY座標= " & LINEXY(8, 2) & "　文字= " & MOJIXY(2)
                aaa2(1) = vbCrLf & "文字のX座標= " & LINEXY(7, 3) & "　文字のY座標= " & LINEXY(8, 3) & "　文字= " & MOJIXY(3)
                aaa3(1) = vbCrLf & "文字のX座標= " & LINEXY(7, 4) & "　文字のY座標= " & LINEXY(8, 4) & "　文字= " & MOJIXY(4)
                aaa4(1) = vbCrLf & "文字のX座標= " & LINEXY(7, 5) & "　文字のY座標= " & LINEXY(8, 5) & "　文字= " & MOJIXY(5)
                aaa5(1) = vbCrLf & "文字のX座標= " & LINEXY(7, 6) & "　文字のY座標= " & LINEXY(8, 6) & "　文字= " & MOJIXY(6)
                aaa6(1) = vbCrLf & "文字のX座標= " & LINEXY(7, 7) & "　文字のY座標= " & LINEXY(8, 7) & "　文字= " & MOJIXY(7)
                aaa7(1) = vbCrLf & "文字のX座標= " & LINEXY(7, 8) & "　文字のY座標= " & LINEXY(8, 8) & "　文字= " & MOJIXY(8)
                MsgBox(aaa(0) & aaa1(1) & aaa2(1) & aaa3(1) & aaa4(1) & aaa5(1) & aaa6(1) & aaa7(1), MsgBoxStyle.OkOnly, "文字データの座標")
            End If
        End If

        '線があるのを検出③
        If RadioButton1.Checked = True Then
            StatusBar1.Panels(1).Text = "ラインのデータを検出中"
            ProgressBar1.Value = 175
            ' II counts segment rows in LINEXY columns 1 to 4 across all line types, in file
            ' order.
            II = 0
            For n = KESUB To KAUNT
                If "LINE" = MOJI(n) Then 'LINEのタイプの検出
                    LINEA = "LINE"
                    II = II + 1
                    ' A LINE fills one row from codes 10, 20, 11 and 21; LINEEND only advances
                    ' when code 21 is seen inside the window.
                    For nx = n + 1 To n + 50 Step 2
                        If 10 = Val(MOJI(nx)) Then
                            LINEXY(1, II) = Int(Val(MOJI(nx + 1)) / LT) '10=Xの座標'
                        End If
                        If 20 = Val(MOJI(nx)) Then
                            LINEXY(2, II) = Int(Val(MOJI(nx + 1)) / LT)
                        End If
                        If 11 = Val(MOJI(nx)) Then
                            LINEXY(3, II) = Int(Val(MOJI(nx + 1)) / LT)
                        End If
                        If 21 = Val(MOJI(nx)) Then
                            LINEXY(4, II) = Int(Val(MOJI(nx + 1)) / LT)
                            LINEEND = II
                            Exit For
                        End If
                    Next nx
                End If
                ' KAZUDA is the vertex state for a POLYLINE: 1 waits for the first VERTEX, 2 to 4
                ' wait for the next ones, and 0 means four have been read. It is reset for every
                ' slot of MOJI.
                KAZUDA = 1
                If "POLYLINE" = MOJI(n) Then 'POLYLINEのタイプの検出
                    II = II + 1
                    LINEB = "POLYLINE"
                    ' Reads four VERTEX entities within 200 slots and turns them into four closed
                    ' segments in rows II to II+3. Vertex 1 starts row II and ends row II+3,
                    ' vertex 2 starts II+1 and ends II, and so on, so a rectangle yields its four
                    ' edges. Y is read two slots after code 10, which assumes code 20 follows
                    ' directly.
                    For nn = n To n + 200
                        If KAZUDA = 1 Then
                            If "VERTEX" = MOJI(nn) Then
                                For nx = nn + 1 To nn + 50 Step 2
                                    If 10 = Val(MOJI(nx)) Then
                                        LINEXY(1, II) = Int(Val(MOJI(nx + 1)) / LT) '10=Xの座標
                                        LINEXY(3, II + 3) = Int(Val(MOJI(nx + 1)) / LT)
                                        LINEXY(2, II) = Int(Val(MOJI(nx + 3)) / LT)
                                        LINEXY(4, II + 3) = Int(Val(MOJI(nx + 3)) / LT)
                                        KAZUDA = 2
                                        ' Moving nn to the code 10 slot means the next state block
                                        ' sees a non-VERTEX slot in this pass, so the same vertex
                                        ' is never consumed twice; the following VERTEX is picked
                                        ' up in a later pass.
                                        nn = nx
                                        Exit For
                                    End If
                                Next nx
                            End If
                        End If
                        If KAZUDA = 2 Then
                            If "VERTEX" = MOJI(nn) Then
                                For nx = nn + 1 To nn + 50 Step 2
                                    If 10 = Val(MOJI(nx)) Then
                                        LINEXY(1, II + 1) = Int(Val(MOJI(nx + 1)) / LT) '10=Xの座標
                                        LINEXY(3, II) = Int(Val(MOJI(nx + 1)) / LT)
                                        LINEXY(2, II + 1) = Int(Val(MOJI(nx + 3)) / LT)
                                        LINEXY(4, II) = Int(Val(MOJI(nx + 3)) / LT)
                                        KAZUDA = 3
                                        nn = nx
                                        Exit For
                                    End If
                                Next nx
                            End If
                        End If
                        If KAZUDA = 3 Then
                            If "VERTEX" = MOJI(nn) Then
                                For nx = nn + 1 To nn + 50 Step 2
                                    If 10 = Val(MOJI(nx)) Then
                                        LINEXY(1, II + 2) = Int(Val(MOJI(nx + 1)) / LT) '10=Xの座標
                                        LINEXY(3, II + 1) = Int(Val(MOJI(nx + 1)) / LT)
                                        LINEXY(2, II + 2) = Int(Val(MOJI(nx + 3)) / LT)
                                        LINEXY(4, II + 1) = Int(Val(MOJI(nx + 3)) / LT)
                                        KAZUDA = 4
                                        nn = nx
                                        Exit For
                                    End If
                                Next nx
                            End If
                        End If
                        If KAZUDA = 4 Then
                            If "VERTEX" = MOJI(nn) Then
                                For nx = nn + 1 To nn + 50 Step 2
                                    If 10 = Val(MOJI(nx)) Then
                                        LINEXY(1, II + 3) = Int(Val(MOJI(nx + 1)) / LT) '10=Xの座標
                                        LINEXY(3, II + 2) = Int(Val(MOJI(nx + 1)) / LT)
                                        LINEXY(2, II + 3) = Int(Val(MOJI(nx + 3)) / LT)
                                        LINEXY(4, II + 2) = Int(Val(MOJI(nx + 3)) / LT)
                                        ' State 0 stops further vertex reads for this polyline, so
                                        ' vertices beyond the fourth are ignored.
                                        KAZUDA = 0
                                        nn = 200
                                        Exit For
                                    End If
                                Next nx
                            End If
                        End If
                    Next nn
                    ' II is left on the last of the four rows so the next entity starts after
                    ' them; LINEEND moves even if fewer than four vertices were found, leaving the
                    ' unread rows at zero.
                    II = II + 3
                    LINEEND = II
                End If

                ProgressBar1.Value = 200
                If "LWPOLYLINE" = MOJI(n) Then 'LWPOLYLINEのタイプの検出
                    LINEB = "LWPOLYLINE"
                    II = II + 1
                    ' LWPOLYLINE vertices are read from fixed offsets after the first code 10: X
                    ' and Y pairs at +1/+3, +5/+7, +9/+11 and +13/+15, which holds only when codes
                    ' 10 and 20 alternate with nothing between them. The four vertices become a
                    ' closed loop of four rows, just as for POLYLINE.
                    For nx = n + 1 To n + 100 Step 2
                        If 10 = Val(MOJI(nx)) Then
                            LINEXY(1, II) = Int(Val(MOJI(nx + 1)) / LT) '10=Xの座標
                            LINEXY(3, II + 3) = Int(Val(MOJI(nx + 1)) / LT)
                            LINEXY(2, II) = Int(Val(MOJI(nx + 3)) / LT)
                            LINEXY(4, II + 3) = Int(Val(MOJI(nx + 3)) / LT)
                            LINEXY(1, II + 1) = Int(Val(MOJI(nx + 5)) / LT)
                            LINEXY(3, II) = Int(Val(MOJI(nx + 5)) / LT)
                            LINEXY(2, II + 1) = Int(Val(MOJI(nx + 7)) / LT)
                            LINEXY(4, II) = Int(Val(MOJI(nx + 7)) / LT)
                            LINEXY(1, II + 2) = Int(Val(MOJI(nx + 9)) / LT)
                            LINEXY(3, II + 1) = Int(Val(MOJI(nx + 9)) / LT)
                            LINEXY(2, II + 2) = Int(Val(MOJI(nx + 11)) / LT)
                            LINEXY(4, II + 1) = Int(Val(MOJI(nx + 11)) / LT)
                            LINEXY(1, II + 3) = Int(Val(MOJI(nx + 13)) / LT)
                            LINEXY(3, II + 2) = Int(Val(MOJI(nx + 13)) / LT)
                            LINEXY(2, II + 3) = Int(Val(MOJI(nx + 15)) / LT)
                            LINEXY(4, II + 2) = Int(Val(MOJI(nx + 15)) / LT)
                            Exit For
                        End If
                    Next nx
                    II = II + 3
                    LINEEND = II
                End If
            Next n
            'マイナス座標を検出
            Dim KAZU As Long
            Dim TYOUSHI As Integer
            ' Counts negative values in columns 1 to 6 over all segment rows; columns 5 and 6 are
            ' still zero here, so only segment ends are counted.
            KAZU = 0
            For nn = 1 To LINEEND
                For nx = 1 To 6
                    If LINEXY(nx, nn) < 0 Then
                        KAZU = KAZU + 1
                    End If
                Next nx
            Next nn
            ' Negative ends matter because the grid scans below only look at values from 1 upward,
            ' so such segments never become grid lines.
            If KAZU >= 1 Then
                ' Yes continues with the negative values in place; No resets the status and
                ' returns without calling EXCELOUT.
                TYOUSHI = MsgBox(KAZU & "個マイナス座標を検出しました作業を続けますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "座標確認")
                If TYOUSHI = MsgBoxResult.Yes Then
                    StatusBar1.Panels(0).Text = "編集続行"
                ElseIf TYOUSHI = MsgBoxResult.No Then
                    Cursor = Cursors.Default
                    Label1.Text = "始めからやり直してください。DXF読込みをクリック"
                    StatusBar1.Panels(0).Text = "DXF読込みをクリック"
                    StatusBar1.Panels(1).Text = ""
                    ProgressBar1.Value = 0
                    Exit Sub
                End If

            End If
            ' Diagnostic display of which line types were seen and of the first six segments.
            If MenuItem10.Checked = True Then
                '座標を調べるため
                Dim AAA5(4), AAA4(4), AAA3(4), AAA2(4), AAA1(4), AAA21(4), AAA22(4), AAA23(4), AAA24(4), AAA25(4), AAA26(4), AAA27(4) As String
                Dim AAA(5) As String
                AAA(0) = "検出線種= " & LINEA & "---" & LINEB & "---" & LINEC
                AAA1(1) = vbCrLf & "線のX座標= " & LINEXY(1, 1) & " 線のY座標= " & LINEXY(2, 1)
                AAA2(1) = vbCrLf & "線のX座標= " & LINEXY(3, 1) & " 線のY座標= " & LINEXY(4, 1)
                AAA3(1) = vbCrLf & "線のX座標= " & LINEXY(1, 2) & " 線のY座標= " & LINEXY(2, 2)
                AAA4(1) = vbCrLf & "線のX座標= " & LINEXY(3, 2) & " 線のY座標= " & LINEXY(4, 2)
                AAA5(1) = vbCrLf & "線のX座標= " & LINEXY(1, 3) & " 線のY座標= " & LINEXY(2, 3)
                AAA21(1) = vbCrLf & "線のX座標= " & LINEXY(3, 3) & " 線のY座標= " & LINEXY(4, 3)
                AAA22(1) = vbCrLf & "線のX座標= " & LINEXY(1, 4) & " 線のY座標= " & LINEXY(2, 4)
                AAA23(1) = vbCrLf & "線のX座標= " & LINEXY(3, 4) & " 線のY座標= " & LINEXY(4, 4)
                AAA24(1) = vbCrLf & "線のX座標= " & LINEXY(1, 5) & " 線のY座標= " & LINEXY(2, 5)
                AAA25(1) = vbCrLf & "線のX座標= " & LINEXY(3, 5) & " 線のY座標= " & LINEXY(4, 5)
                AAA26(1) = vbCrLf & "線のX座標= " & LINEXY(1, 6) & " 線のY座標= " & LINEXY(2, 6)
                AAA27(1) = vbCrLf & "線のX座標= " & LINEXY(3, 6) & " 線のY座標= " & LINEXY(4, 6)
                MsgBox(AAA(0) & AAA1(1) & AAA2(1) & AAA3(1) & AAA4(1) & AAA5(1) & AAA21(1) & AAA22(1) & AAA23(1) & AAA24(1) & AAA25(1) & AAA26(1) & AAA27(1), MsgBoxStyle.OkOnly, "線データの座標")
            End If
            'Ｘのラインを取得
            StatusBar1.Panels(1).Text = "Xラインを調べ中"
            ProgressBar1.Value = 225
            IX = 0
            PASDA = 1
            ' For each integer X from 1 to XLLMAX, every segment whose two X ends equal it and
            ' whose Y length exceeds NAGASA adds that X to column 5. The outer loop keeps column 5
            ' ascending, and an X appears once per qualifying segment: two edges at X = 40 give
            ' 40, 40.
            For nn = 1 To XLLMAX

                For n = 1 To LINEEND
                    KENSUTU = LINEXY(1, n)
                    KENSUTUA = LINEXY(3, n)
                    NAGASAA = LINEXY(2, n)
                    NAGASAB = LINEXY(4, n)
                    If KENSUTU = nn And KENSUTUA = nn Then
                        If NAGASAA - NAGASAB > NAGASA Or NAGASAB - NAGASAA > NAGASA Then
                            IX = IX + 1
                            LINEXY(5, IX) = KENSUTU
                            PASDA = nn
                        End If
                    End If
                Next n

            Next nn
            'Ｙのラインを取得
            StatusBar1.Panels(1).Text = "Yラインを調べ中"
            ProgressBar1.Value = 250
            IX = 0
            PASDA = 1
            ' Scanning Y from YLLMAX down to 1 fills column 6 in descending order, with one entry
            ' per segment whose X length exceeds NAGASA. The loop bounds are read once on entry,
            ' so assigning PASDA inside does not change the range.
            For nn = YLLMAX To PASDA Step -1
                For n = 1 To LINEEND
                    KENSUTU = LINEXY(2, n)
                    KENSUTUA = LINEXY(4, n)
                    NAGASAA = LINEXY(1, n)
                    NAGASAB = LINEXY(3, n)
                    If KENSUTU = nn And KENSUTUA = nn Then
                        If NAGASAA - NAGASAB > NAGASA Or NAGASAB - NAGASAA > NAGASA Then
                            IX = IX + 1
                            LINEXY(6, IX) = KENSUTU
                            PASDA = nn
                        End If
                    End If
                Next n
            Next nn
            'Ｘの重複の線を消去
            StatusBar1.Panels(1).Text = "Ｘの重複線を消去"
            ProgressBar1.Value = 275
            ' Equal values sit next to each other after the ordered scan, so zeroing an entry
            ' whose neighbour matches keeps only the last of each run: 40, 40, 55 becomes 0, 40,
            ' 55. The check reads one slot past LINEEND, which was cleared and so matches only a
            ' zero.
            For n = 1 To LINEEND
                KENSUTU = LINEXY(5, n)
                KENSUTUA = LINEXY(5, n + 1)
                If KENSUTU = KENSUTUA Then
                    LINEXY(5, n) = 0
                End If
            Next n
            'Ｘの空白をつめる
            StatusBar1.Panels(1).Text = "Ｘの空白をつめる"
            ProgressBar1.Value = 300
            ' Each pass shifts every value after a zero left by one slot, so LINEEND passes close
            ' all gaps: 3, 0, 0, 7 becomes 3, 0, 7, 0 and then 3, 7, 0, 0. The order of nonzero
            ' values is kept, and the cost is LINEEND squared.
            For nn = 1 To LINEEND
                For n = 1 To LINEEND
                    ZAHYOUX = LINEXY(5, n)
                    If ZAHYOUX = 0 Then
                        IDOUX = LINEXY(5, n + 1)
                        LINEXY(5, n) = IDOUX
                        LINEXY(5, n + 1) = 0
                    End If
                Next n
            Next nn
            If MenuItem44.Checked = True Then
                'Ｘの二重の線を消去
                StatusBar1.Panels(1).Text = "Ｘの二重線を消去"
                ProgressBar1.Value = 325
                For n = 1 To LINEEND
                    KENSUTU = LINEXY(5, n)
                    KENSUTUA = LINEXY(5, n + 1)
                    If LINEXY(5, n + 1) = 0 Then
                        Exit For
                    End If
                    If KENSUTU + KINJIA >= KENSUTUA Then
                        LINEXY(5, n) = 0 '近辺の線を消滅
                    End If
                Next n
                ' Repacks after the near-line removal so column 5 again has no gaps.
                For nn = 1 To LINEEND
                    For n = 1 To LINEEND
                        ZAHYOUX = LINEXY(5, n)
                        If ZAHYOUX = 0 Then
                            IDOUX = LINEXY(5, n + 1)
                            LINEXY(5, n) = IDOUX
                            LINEXY(5, n + 1) = 0
                        End If
                    Next n
                Next nn
            End If

            StatusBar1.Panels(1).Text = "正しいＸラインを検出中"
            'Ｘの線数を取得
            ProgressBar1.Value = 350
            XA = 0
            ' XLINEEND is only assigned when a positive X is found, so with no vertical lines it
            ' keeps its earlier value.
            For XL = 1 To LINEEND
                XARU = LINEXY(5, XL)
                If XARU > 0 Then
                    XA = XA + 1
                    XLINEEND = XA
                End If
            Next XL
            'Ｙの重複線を消去
            StatusBar1.Panels(1).Text = "Ｙの重複線を消去"
            ' Same run removal as for X, applied to the descending Y list.
            For n = 1 To LINEEND
                KENSUTU = LINEXY(6, n)
                KENSUTUA = LINEXY(6, n + 1)
                If KENSUTU = KENSUTUA Then
                    LINEXY(6, n) = 0
                End If
            Next n

            'Ｙの空白をつめる
            StatusBar1.Panels(1).Text = "Ｙの空白をつめる"
            For nn = 1 To LINEEND
                For n = 1 To LINEEND
                    ZAHYOUY = LINEXY(6, n)
                    If ZAHYOUY = 0 Then
                        IDOUY = LINEXY(6, n + 1)
                        LINEXY(6, n) = IDOUY
                        LINEXY(6, n + 1) = 0
                    End If
                Next n
            Next nn
            If MenuItem44.Checked = True Then
                'Ｙの二重の線を消去
                StatusBar1.Panels(1).Text = "Ｙの二重線を消去中"
                ProgressBar1.Value = 375
                StatusBar1.Panels(1).Text = "Ｙの二重線を消去中"
                For n = 1 To LINEEND
                    KENSUTU = LINEXY(6, n)
                    KENSUTUA = LINEXY(6, n + 1)
                    If LINEXY(6, n + 1) = 0 Then
                        Exit For
                    End If
                    If KENSUTU - KINJIB <= KENSUTUA Then
                        LINEXY(6, n) = 0 '近辺の線を消滅
                    End If
                Next n
                For nn = 1 To LINEEND
                    For n = 1 To LINEEND
                        ZAHYOUY = LINEXY(6, n)
                        If ZAHYOUY = 0 Then
                            IDOUY = LINEXY(6, n + 1)
                            LINEXY(6, n) = IDOUY
                            LINEXY(6, n + 1) = 0
                        End If
                    Next n
                Next nn
            End If

            'Ｙの線数を取得
            StatusBar1.Panels(1).Text = "正しいＹラインを検出中"
            ProgressBar1.Value = 400
            YA = 0
            For YL = 1 To LINEEND
                YARU = LINEXY(6, YL)
                If YARU > 0 Then
                    YA = YA + 1
                    YLINEEND = YA
                End If
            Next YL
            StatusBar1.Panels(1).Text = "Ｘのラインを検出中"
            'Ｘのラインのアドレス化
            I = 0
            ' XLINE receives the packed X lines in ascending order, stopping at the first zero, so
            ' XZAMIN and XZAMAX are its first and last values.
            For n = 1 To LINEEND
                XDATA = LINEXY(5, n)
                If XDATA > 0 Then
                    I = I + 1
                    XLINE(I) = LINEXY(5, n)
                ElseIf XDATA = 0 Then
                    Exit For
                End If
            Next n
            XZAMIN = LINEXY(5, 1)
            XZAMAX = LINEXY(5, I)

            'Ｙのラインのアドレス化
            StatusBar1.Panels(1).Text = "Ｙのラインを検出中"
            ProgressBar1.Value = 425
            I = 0
            For n = 1 To LINEEND
                YDATA = LINEXY(6, n)
                If YDATA > 0 Then
                    I = I + 1
                    YLINE(I) = LINEXY(6, n)
                ElseIf YDATA = 0 Then
                    Exit For
                End If
            Next n
            ' YLINE is descending, so the smallest Y is the last value copied and the largest is
            ' the first.
            YZAMIN = LINEXY(6, I)
            YZAMAX = LINEXY(6, 1)
            'Ｙのライン範囲内
            StatusBar1.Panels(1).Text = "Ｙの範囲内を検出中"
            ProgressBar1.Value = 450
            XKA = 0
            For II = 1 To YLINEEND - 1
                For ny = YLINE(II) To YLINE(II + 1) - 1
                    For I = 1 To MOJISU
                        YZAHYO = LINEXY(6, I)
                        If ny = YZAHYO Then
                            XKA = XKA + 1
                        End If
                    Next I
                Next ny

            Next II
            'Ｙの線数の数を検出
            StatusBar1.Panels(1).Text = "Ｙラインの範囲内を検出中"
            ProgressBar1.Value = 475
            YKAZU = 0
            ' For each band between Y line n (upper) and n+1 (lower), counts text rows with lower
            ' ≤ Y < upper and stores the count in YZAKAZU(n); a band with no text leaves its slot
            ' unchanged. With YLINE 100, 80, 60 and texts at Y 90, 85 and 70, YZAKAZU(1) = 2 and
            ' YZAKAZU(2) = 1; a text at exactly 80 counts in band 2.
            For n = 1 To YLINEEND - 1
                For II = 1 To MOJISU
                    YNOKAZU = LINEXY(8, II)
                    If YNOKAZU < YLINE(n) And YNOKAZU >= YLINE(n + 1) Then
                        YKAZU = YKAZU + 1
                        YZAKAZU(n) = YKAZU
                    End If
                Next II
                YKAZU = 0
            Next n
            'Ｘのラインの最小最大値を検出
            StatusBar1.Panels(1).Text = "Ｘの最小最大値を検出中"
            ProgressBar1.Value = 500
            XKA = 0
            BASHO = 0
            For YY = 1 To YLINEEND - 1
                For nx = 1 To 30
                    For II = 1 To MOJISU
                        XDOKODA = Val(MOJIXY(II))
                        If XDOKODA = nx Then
                            YDOKODA = Val(MOJIXY(II))
                        End If
                    Next II
                Next nx
            Next YY
        End If

        ' Reached whether or not line detection ran; EXCELOUT works from whatever the shared
        ' arrays hold at this point.
        Cursor = Cursors.Default
        StatusBar1.Panels(0).Text = "編集終了"
        EXCELOUT()
        Label1.Text = "「終了」をクリック後にエクセルファイルを保存してください。"

        Exit Sub
L0:
        Cursor = Cursors.Default
        ' The form is dimmed while the error message is shown and restored after the message
        ' closes.
        Me.Opacity = 0.7
        MsgBox("編集でエラーが発生しました。" _
                                 & vbCrLf & vbCrLf & "困ったな!", MsgBoxStyle.Critical, "エラーメッセージ")
        Me.Opacity = 1
    End Sub
End Class
