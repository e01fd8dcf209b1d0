' Computes three sizes, SKELW, SKELD and SKELH, from the per-tier item sizes in KEISANYOU, the
' counts HON and DAN, and the MOOD column of the DBASE settings table, then rounds them and shows
' them on the form. KEISANUD and KEISANNELR are alternative routines that fill the three sizes.
' SKELE takes their largest value into SKELMAX and calls ANGULU to pick HABA from it. SUNPOUCHOSEI
' rounds each size up to a multiple of DBASE(12, MOOD), and HYOUJI writes the results to labels.
' All of them pass data through form-level fields rather than parameters, reusing WAIDO, WAIDOT,
' WAIDOTT, OKII and HENSU as scratch, so each step reads whatever the previous step left there.
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal
Partial Public Class Form5
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Fills SKELW and SKELH for the current DENGEN and DAN, then copies SKELH into SKELD, so D and
    ''' H always match after this routine. If DENGEN is neither "弱電" nor "強電", no branch runs and
    ''' SKELD takes the old SKELH.
    ''' </summary>
    Private Sub KEISANUD()
        '**************************UD計算*****************************
        If DENGEN = "弱電" And DAN = 1 Then
            WAIDO(1) = 0
            ' Each item adds its size plus DBASE(9, MOOD). The width formula then removes one
            ' DBASE(9) and adds DBASE(10) twice, so DBASE(9) falls only between neighbouring
            ' items. Example: sizes 20 and 30, DBASE(9)=10 and DBASE(10)=50 give WAIDO=70 and
            ' SKELW=70+100-10=160.
            For n = 1 To HON(1)
                WAIDO(1) = WAIDO(1) + (KEISANYOU(n, 1) + Val(DBASE(9, MOOD)))
            Next n
            ' CInt rounds to the nearest integer and sends .5 to the even one, so fractional
            ' settings read by Val can move the result by one.
            SKELW = CInt(WAIDO(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))
            HENSU = 1
            For n = 1 To HON(1)
                ' The first pass compares item 1 with itself, so OKII(1) is always assigned when
                ' HON(1) is at least 1. Ties move HENSU to the later item, but the stored value is
                ' the same. If HON(1) is 0, OKII(1) keeps its previous value.
                If KEISANYOU(n, 1) >= KEISANYOU(HENSU, 1) Then
                    OKII(1) = KEISANYOU(n, 1)
                    HENSU = n
                End If
            Next n
            ' Here the height is only the largest item scaled by DBASE(13, MOOD), with no margin
            ' added.
            SKELH = CInt(OKII(1) * Val(DBASE(13, MOOD)))
        End If
        ' With several tiers, the width is that of the widest tier. The height stacks each tier's
        ' largest item, with DBASE(11, MOOD) between tiers and DBASE(10, MOOD) at both ends.
        If DENGEN = "弱電" And DAN >= 2 Then
            For nn = 1 To DAN
                WAIDO(nn) = 0
                For n = 1 To HON(nn)
                    WAIDO(nn) = WAIDO(nn) + (KEISANYOU(n, nn) + Val(DBASE(9, MOOD)))
                Next n
                WAIDOT(nn) = CInt(WAIDO(nn) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))
            Next nn
            HENSU = 1
            For nn = 1 To DAN
                If WAIDOT(nn) >= WAIDOT(HENSU) Then
                    SKELW = WAIDOT(nn)
                    HENSU = nn
                End If
            Next nn
            '**************************UDH****************************
            For nn = 1 To DAN
                HENSU = 1
                For n = 1 To HON(nn)
                    If KEISANYOU(n, nn) >= KEISANYOU(HENSU, nn) Then
                        OKII(nn) = KEISANYOU(n, nn)
                        HENSU = n
                    End If
                Next n
            Next nn
            ' WAIDOT(1) is reused as an accumulator, which discards the tier width it held.
            ' Example: OKII 20 and 30, DBASE(11)=5 and DBASE(10)=50 give 60, and
            ' SKELH=60+100-5=155.
            WAIDOT(1) = 0
            For n = 1 To DAN
                WAIDOT(1) = WAIDOT(1) + (OKII(n) + Val(DBASE(11, MOOD)))
            Next n
            SKELH = CInt(WAIDOT(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(11, MOOD)))
        End If
        If DENGEN = "強電" And DAN = 1 Then
            WAIDO(1) = 0
            For n = 1 To HON(1)
                WAIDO(1) = WAIDO(1) + (KEISANYOU(n, 1) + Val(DBASE(9, MOOD)))
            Next n
            SKELW = CInt(WAIDO(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))
            HENSU = 1
            For n = 1 To HON(1)
                If KEISANYOU(n, 1) >= KEISANYOU(HENSU, 1) Then
                    OKII(1) = KEISANYOU(n, 1)
                    HENSU = n
                End If
            Next n
            ' Unlike the "弱電" case, the height adds OKII(1) times DBASE(3, MOOD), OKII(1) itself
            ' and one DBASE(10, MOOD).
            SKELH = CInt(OKII(1) * Val(DBASE(3, MOOD)) + OKII(1) + Val(DBASE(10, MOOD)))
        End If
        If DENGEN = "強電" And DAN >= 2 Then
            For nn = 1 To DAN
                WAIDO(nn) = 0
                For n = 1 To HON(nn)
                    WAIDO(nn) = WAIDO(nn) + (KEISANYOU(n, nn) + Val(DBASE(9, MOOD)))

                Next n
                WAIDOT(nn) = CInt(WAIDO(nn) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))

            Next nn
            HENSU = 1
            For nn = 1 To DAN
                If WAIDOT(nn) >= WAIDOT(HENSU) Then
                    SKELW = WAIDOT(nn)
                    HENSU = nn
                End If
            Next nn
            '**************************UDH****************************
            For nn = 1 To DAN
                HENSU = 1
                For n = 1 To HON(nn)
                    If KEISANYOU(n, nn) >= KEISANYOU(HENSU, nn) Then
                        OKII(nn) = KEISANYOU(n, nn)
                        HENSU = n
                    End If
                Next n
            Next nn
            ' For 立上げ rows ii back to 1 are added, for 立下げ rows ii to DAN, so each row's bend
            ' OKII(ii) is stacked only on the rows it must pass.
            If GAZOUWA = "立上げ" Then
                For ii = DAN To 1 Step -1
                    WAIDO(ii) = 0
                    For n = ii To 1 Step -1
                        WAIDO(ii) = WAIDO(ii) + OKII(n) + Val(DBASE(11, MOOD))
                    Next n
                    ' Example with DAN=2, OKII 20 and 30, DBASE(11)=5, DBASE(3)=2 and
                    ' DBASE(10)=50. For ii=2, WAIDO=60 and WAIDOT=60+60-5+50=165. For ii=1,
                    ' WAIDO=25 and WAIDOT=110. Each ii is independent, so the loop direction does
                    ' not affect the results.
                    WAIDOT(ii) = CInt(WAIDO(ii) + OKII(ii) * Val(DBASE(3, MOOD)) - Val(DBASE(11, MOOD)) + Val(DBASE(10, MOOD)))
                Next ii
            ElseIf GAZOUWA = "立下げ" Then
                For ii = 1 To DAN
                    WAIDO(ii) = 0
                    For n = ii To DAN
                        WAIDO(ii) = WAIDO(ii) + OKII(n) + Val(DBASE(11, MOOD))
                    Next n
                    WAIDOT(ii) = CInt(WAIDO(ii) + OKII(ii) * Val(DBASE(3, MOOD)) - Val(DBASE(11, MOOD)) + Val(DBASE(10, MOOD)))
                Next ii
            End If
            '**************************UD・D****************************
            WAIDOTT(1) = 0
            ' HENSU=1 makes the first pass assign WAIDOTT(1), so SKELH becomes the largest WAIDOT
            ' over the tiers.
            HENSU = 1
            For n = 1 To DAN
                If WAIDOT(n) >= WAIDOT(HENSU) Then
                    WAIDOTT(1) = WAIDOT(n)
                    HENSU = n
                End If
            Next n
            SKELH = WAIDOTT(1)
        End If
        SKELD = SKELH
    End Sub
    ''' <summary>
    ''' Uses the same inputs as KEISANUD, but the stacked dimension goes to SKELD, and SKELD and
    ''' SKELH are computed independently instead of being copied.
    ''' </summary>
    Private Sub KEISANNELR()
        '**************************UR****************************
        If DENGEN = "弱電" And DAN = 1 Then
            WAIDO(1) = 0
            For n = 1 To HON(1)
                WAIDO(1) = WAIDO(1) + (KEISANYOU(n, 1) + Val(DBASE(9, MOOD)))
            Next n
            SKELW = CInt(WAIDO(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))
            HENSU = 1
            For n = 1 To HON(1)
                If KEISANYOU(n, 1) >= KEISANYOU(HENSU, 1) Then
                    OKII(1) = KEISANYOU(n, 1)
                    HENSU = n
                End If
            Next n
            SKELD = CInt(OKII(1) * Val(DBASE(13, MOOD)))
            ' In the "弱電" cases the height is set equal to the width.
            SKELH = SKELW
        End If
        If DENGEN = "弱電" And DAN >= 2 Then
            For nn = 1 To DAN
                WAIDO(nn) = 0
                For n = 1 To HON(nn)
                    WAIDO(nn) = WAIDO(nn) + (KEISANYOU(n, nn) + Val(DBASE(9, MOOD)))
                Next n
                WAIDOT(nn) = CInt(WAIDO(nn) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))
            Next nn
            HENSU = 1
            For nn = 1 To DAN
                If WAIDOT(nn) >= WAIDOT(HENSU) Then
                    SKELW = WAIDOT(nn)
                    HENSU = nn
                End If
            Next nn
            '**************************UDH****************************
            For nn = 1 To DAN
                HENSU = 1
                For n = 1 To HON(nn)
                    If KEISANYOU(n, nn) >= KEISANYOU(HENSU, nn) Then
                        OKII(nn) = KEISANYOU(n, nn)
                        HENSU = n
                    End If
                Next n
            Next nn
            WAIDOT(1) = 0
            For n = 1 To DAN
                WAIDOT(1) = WAIDOT(1) + (OKII(n) + Val(DBASE(11, MOOD)))
            Next n
            SKELD = CInt(WAIDOT(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(11, MOOD)))
            SKELH = SKELW
        End If
        If DENGEN = "強電" And DAN = 1 Then
            WAIDO(1) = 0
            For n = 1 To HON(1)
                WAIDO(1) = WAIDO(1) + (KEISANYOU(n, 1) + Val(DBASE(9, MOOD)))
            Next n
            ' In this case the single-row straight run goes to SKELH, and SKELW comes from the
            ' per-item runs computed next.
            SKELH = CInt(WAIDO(1) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))

            ' For each start item nn, WAIDO(1) sums the items from nn to the end, then adds item
            ' nn times DBASE(3, MOOD). Example: sizes 20 and 30, DBASE(9)=10, DBASE(3)=2 and
            ' DBASE(10)=50 give 70+40+50-10=150 for nn=1 and 40+60+50-10=140 for nn=2, so
            ' SKELW=150.
            For nn = 1 To HON(1)
                WAIDO(1) = 0
                For n = nn To HON(1)
                    WAIDO(1) = WAIDO(1) + (KEISANYOU(n, 1) + Val(DBASE(9, MOOD)))
                Next n
                WAIDOT(nn) = CInt(WAIDO(1) + KEISANYOU(nn, 1) * Val(DBASE(3, MOOD)) + Val(DBASE(10, MOOD)) - Val(DBASE(9, MOOD)))
            Next nn
            HENSU = 1
            For n = 1 To HON(1)
                If WAIDOT(n) >= WAIDOT(HENSU) Then
                    SKELW = WAIDOT(n)
                    HENSU = n
                End If
            Next n
            HENSU = 1
            For n = 1 To HON(1)
                If KEISANYOU(n, 1) >= KEISANYOU(HENSU, 1) Then
                    OKII(1) = KEISANYOU(n, 1)
                    HENSU = n
                End If
            Next n
            SKELD = CInt(OKII(1) * Val(DBASE(3, MOOD)) + OKII(1) + Val(DBASE(10, MOOD)))
        End If
        If DENGEN = "強電" And DAN >= 2 Then
            For nn = 1 To DAN
                ' WAIDOT is indexed by item here and overwritten for each tier. Only each tier's
                ' maximum, saved in WAIDOTT(nn), survives the tier loop.
                For ii = 1 To HON(nn)
                    WAIDO(nn) = 0
                    For n = ii To HON(nn)
                        WAIDO(nn) = WAIDO(nn) + (KEISANYOU(n, nn) + Val(DBASE(9, MOOD)))
                    Next n
                    WAIDOT(ii) = CInt(WAIDO(nn) + KEISANYOU(ii, nn) * Val(DBASE(3, MOOD)) + Val(DBASE(10, MOOD)) - Val(DBASE(9, MOOD)))
                Next ii

                HENSU = 1
                For n = 1 To HON(nn)
                    If WAIDOT(n) >= WAIDOT(HENSU) Then
                        WAIDOTT(nn) = WAIDOT(n)
                        HENSU = n
                    End If
                Next n
            Next nn
            HENSU = 1
            nn = 1
            ' The test sits at the bottom, so the body runs at least once, which is fine because
            ' DAN is at least 2 in this branch.
            Do '**************************UR****************************
                If WAIDOTT(nn) >= WAIDOTT(HENSU) Then
                    SKELW = WAIDOTT(nn)
                    HENSU = nn
                End If
                nn = nn + 1
            Loop While nn <= DAN
            '************************************UDS＝UR****************
            For nn = 1 To DAN
                WAIDO(nn) = 0
                For n = 1 To HON(nn)
                    WAIDO(nn) = WAIDO(nn) + (KEISANYOU(n, nn) + Val(DBASE(9, MOOD)))
                Next n
                WAIDOT(nn) = CInt(WAIDO(nn) + Val(DBASE(10, MOOD)) * 2 - Val(DBASE(9, MOOD)))
            Next nn
            HENSU = 1
            For nn = 1 To DAN
                If WAIDOT(nn) >= WAIDOT(HENSU) Then
                    SKELH = WAIDOT(nn)
                    HENSU = nn
                End If
            Next nn
            '**************************D****************************
            HENSU = 1
            For nn = 1 To DAN
                For n = 1 To HON(nn)
                    If KEISANYOU(n, nn) >= KEISANYOU(HENSU, nn) Then
                        OKII(nn) = KEISANYOU(n, nn)
                        HENSU = n
                    End If
                Next n
            Next nn
            ' For each start tier ii, OKII is summed from ii to DAN with DBASE(11, MOOD) spacing,
            ' plus the term OKII(ii)*DBASE(3, MOOD) and one DBASE(10, MOOD). The largest result
            ' becomes SKELD.
            For nn = 1 To DAN
                For ii = 1 To DAN
                    WAIDO(nn) = 0
                    For n = ii To DAN
                        WAIDO(nn) = WAIDO(nn) + OKII(n) + Val(DBASE(11, MOOD))
                    Next n
                    WAIDOT(ii) = CInt(WAIDO(nn) + OKII(ii) * Val(DBASE(3, MOOD)) + Val(DBASE(10, MOOD)) - Val(DBASE(11, MOOD)))
                Next ii
            Next nn
            HENSU = 1
            For n = 1 To DAN
                If WAIDOT(n) >= WAIDOT(HENSU) Then
                    WAIDOTT(1) = WAIDOT(n)
                    HENSU = n
                End If
            Next n
            SKELD = WAIDOTT(1)
        End If
    End Sub
    ''' <summary>
    ''' Sets SKELMAX to the largest of SKELW, SKELD and SKELH. When W equals D, both blocks run but
    ''' give the same value. Example: W=500, D=700 and H=600 skip the first block, and the second
    ''' picks 700. ANGULU is then called so that HABA follows the new maximum.
    ''' </summary>
    Private Sub SKELE()
        If SKELW >= SKELD Then
            If SKELW >= SKELH Then
                SKELMAX = SKELW
            ElseIf SKELH >= SKELW Then
                SKELMAX = SKELH
            End If
        End If
        If SKELD >= SKELW Then
            If SKELD >= SKELH Then
                SKELMAX = SKELD
            ElseIf SKELH >= SKELD Then
                SKELMAX = SKELH
            End If
        End If
        ANGULU()
    End Sub
    ''' <summary>
    ''' Resets the shared counters n and nn, and starts HABA at 0. Any ANGLU value other than the
    ''' three handled keeps HABA at 0, and so does "自動設定" with SKELMAX up to 400. Values up to 600
    ''' use DBASE(5, MOOD), with "自動設定" only above 400. Above 600 up to 800 uses DBASE(6), above 800
    ''' up to 1000 uses DBASE(7), and above 1000 uses DBASE(8). Example: SKELMAX=700 gives DBASE(6,
    ''' MOOD).
    ''' </summary>
    Private Sub ANGULU()
        n = 0 : nn = 0 : HABA = 0
        If ANGLU = "全て取付" And SKELMAX <= 600 Then
            HABA = CInt(Val(DBASE(5, MOOD)))
        End If
        If ANGLU = "自動設定" Or ANGLU = "全て取付" Then
            If ANGLU = "自動設定" AndAlso (SKELMAX > 400 And SKELMAX <= 600) Then
                HABA = CInt(Val(DBASE(5, MOOD)))
            End If
            '******************Hng6以上********************
            If SKELMAX > 600 And SKELMAX <= 800 Then
                HABA = CInt(Val(DBASE(6, MOOD)))
            ElseIf SKELMAX > 800 And SKELMAX <= 1000 Then
                HABA = CInt(Val(DBASE(7, MOOD)))
            ElseIf SKELMAX > 1000 Then
                HABA = CInt(Val(DBASE(8, MOOD)))
            End If
        End If
        If ANGLU = "全てなし" Then
            HABA = 0
        End If
    End Sub
    ''' <summary>
    ''' Rounds each size up to the next multiple of PICHI and leaves exact multiples unchanged.
    ''' Example: PICHI=50 and SKELW=1234 give Int(24.68)=24 and WX=1200, and since 1234 is larger,
    ''' SKELW becomes 1250. PICHI comes from DBASE(12, MOOD) and must be nonzero.
    ''' </summary>
    Private Sub SUNPOUCHOSEI()
        '**************************幅サイズ調整*******************
        WX = 0 : PICHI = CInt(Val(DBASE(12, MOOD)))
        WX = CInt(PICHI * Int(SKELW / PICHI))
        If SKELW > WX Then
            SKELW = CInt((Int(SKELW / PICHI) + 1) * PICHI)
        End If
        '***********************奥行サイズ調整**************************
        DX = 0
        DX = CInt(PICHI * Int(SKELD / PICHI))
        If SKELD > DX Then
            SKELD = CInt((Int(SKELD / PICHI) + 1) * PICHI)
        End If
        '*************************高さサイズ調整*********************
        HX = 0
        HX = CInt(PICHI * Int(SKELH / PICHI))
        If SKELH > HX Then
            SKELH = CInt((Int(SKELH / PICHI) + 1) * PICHI)
        End If
    End Sub
    ''' <summary>
    ''' Only displays the current SKELW, SKELD, SKELH and HABA, so it shows whatever the sizing
    ''' routines last stored.
    ''' </summary>
    Private Sub HYOUJI()
        Label5.Visible = True : Label5.Text = "W=" & SKELW
        Label6.Visible = True : Label6.Text = "D=" & SKELD
        Label7.Visible = True : Label7.Text = "H=" & SKELH
        Label8.Visible = True : Label8.Text = "補強ｱﾝｸﾞﾙ=" & HABA
        StatusBar1.Panels(0).Text = "配管を変更して再計算出来ます。"
        StatusBar1.Panels(1).Text = "計算結果保存完了"
    End Sub
    ''' <summary>
    ''' Both menu items toggle the same view through KAISETUZU.
    ''' </summary>
    Private Sub MenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem56.Click
        KAISETUZU()
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        KAISETUZU()
    End Sub
    ''' <summary>
    ''' Hides the same seven buttons that KAISETUZU shows in its first state.
    ''' </summary>
    Private Sub BOTANCLR()
        Button4.Visible = False : Button5.Visible = False
        Button31.Visible = False : Button32.Visible = False
        Button33.Visible = False : Button34.Visible = False
        Button35.Visible = False
    End Sub
    ''' <summary>
    ''' Switches PIC between "ONN" and "OFFF". The first state shows PictureBox2's image and the
    ''' buttons. The second shows an image picked by GAZOUWA together with the result labels. If PIC
    ''' holds neither value, nothing changes.
    ''' </summary>
    Private Sub KAISETUZU()
        If PIC = "ONN" Then
            PictureBox1.Image = Nothing
            PictureBox1.Image = PictureBox2.Image
            Label2.Visible = False : Label5.Visible = False : Label6.Visible = False : Label7.Visible = False : Label8.Visible = False : Label9.Visible = False : Label10.Visible = False
            Button4.Visible = True : Button5.Visible = True : Button31.Visible = True : Button32.Visible = True
            Button33.Visible = True : Button34.Visible = True : Button35.Visible = True
            PIC = "OFFF"
            ' Leaving here is required, because PIC is now "OFFF" and the next block would
            ' otherwise switch the view straight back.
            Exit Sub
        End If
        If PIC = "OFFF" Then
            ' If GAZOUWA matches none of the listed values, PictureBox1 is left with no image.
            PictureBox1.Image = Nothing
            If GAZOUWA = "水平左曲り" Then PictureBox1.Image = PictureBox3.Image
            If GAZOUWA = "水平右曲り" Then PictureBox1.Image = PictureBox4.Image
            If GAZOUWA = "直進" Then PictureBox1.Image = PictureBox5.Image
            If GAZOUWA = "立上げ" Then PictureBox1.Image = PictureBox6.Image
            If GAZOUWA = "立下げ" Then PictureBox1.Image = PictureBox7.Image
            If GAZOUWA = "ねじり左曲り" Then PictureBox1.Image = PictureBox8.Image
            If GAZOUWA = "ねじり右曲り" Then PictureBox1.Image = PictureBox9.Image
            Label2.Visible = True : Label5.Visible = True : Label6.Visible = True : Label7.Visible = True : Label8.Visible = True : Label9.Visible = True : Label10.Visible = True
            Button4.Visible = False : Button5.Visible = False : Button31.Visible = False : Button32.Visible = False
            Button33.Visible = False : Button34.Visible = False : Button35.Visible = False
            PIC = "ONN"
        End If
    End Sub
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        SETTEI = "標準"
        ' MOOD selects the DBASE column that every sizing routine above reads.
        MOOD = 1
        Button25.BackColor = Color.FromArgb(192, 255, 255) : Button26.BackColor = Color.FromArgb(192, 255, 255)
        Button24.BackColor = Color.FromArgb(255, 128, 128) : LISTBOXHYOUJI()
    End Sub
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        SETTEI = "節約"
        ' Besides choosing DBASE column 2, this mode sets the text "入力禁止" in three combo boxes.
        MOOD = 2
        ComboBox2.Text = "入力禁止" : ComboBox3.Text = "入力禁止" : ComboBox17.Text = "入力禁止"
        Button24.BackColor = Color.FromArgb(192, 255, 255)
        Button26.BackColor = Color.FromArgb(192, 255, 255)
        Button25.BackColor = Color.FromArgb(255, 128, 128) : LISTBOXHYOUJI()
    End Sub
End Class
