' Sets the form's starting options, loads a chosen DXF file line by line into the MOJI array, and
' reads its header to guess the drawing's paper size and scale. DXF_OPEN fills MOJI from index 1
' and sets KAUNT to the number of lines stored. It then names the DXF version from MOJI(8) and
' calls HENSYU_KAI, which needs MOJI already filled. HENSYU_KAI sets the scale, the section
' markers KESUA and KESUB, and the paper limits XLLMAX and YLLMAX. When MenuItem15 is checked,
' editing starts at once through HENSHU_KAISHI; otherwise MenuItem56 or MenuItem5 starts it.
Imports System.IO.Path

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' MenuItem38 starts checked, so HENSYU_KAI picks a paper size by default, and MenuItem15
    ''' starts checked, so a load goes straight into HENSHU_KAISHI.
    ''' </summary>
    Private Sub SHOKI_SETTEI()

        Text = "DXF to EXCEL Ver-4.0 by 架空設計事務所"

        Width = 424
        Height = 210
        'フォームのタイトルの題名を決める

        MenuItem10.Checked = False
        MenuItem22.Checked = False
        MenuItem24.Checked = False
        MenuItem25.Checked = False
        MenuItem26.Checked = False
        MenuItem27.Checked = False
        MenuItem38.Checked = True
        MenuItem15.Checked = True
        MenuItem13.Checked = False
        MenuItem12.Checked = False
        MenuItem16.Checked = False
        MenuItem18.Checked = False
        MenuItem23.Checked = False
        MenuItem14.Checked = True
        MenuItem36.Checked = False
        MenuItem44.Checked = True
        MenuItem47.Checked = True
        MenuItem50.Checked = False
        MenuItem81.Checked = True
        MenuItem84.Checked = False
        MenuItem64.Checked = False
        MenuItem77.Checked = True
        RadioButton2.Checked = True


        MITENE = 0
        Button3.Width = 60

        MenuItem17.Checked = True
        Button4.Visible = False
        TextBox1.Visible = False
        TextBox1.Text = ""
        NAGASA = 5
        HANKEI = 1
        YOUSHIS = "AS"
        ' These 1189 by 850 limits stay in force until HENSYU_KAI finds a matching size band.
        XLLMAX = 1189
        YLLMAX = 850
        KAUNT = 1000000
        KAKKO = "ON"
        SENMARU = "テキスト化する"
        KETUGOU = 1
        SOUSA = "自動"
        NINI = "直接結合"
        KINJIA = 3
        KINJIB = 2
        KINJI = "削除する"
        BIGEN = "削除する"
        BIGHANKEI = 10
        MOJISHITEI = "図面形式"
        MOJIHOUHOU = "全ての文字"
        RETSU = "縦１列"
        RETSUSUA = 5
        JUFUKU = "しない"
        DOJUFUKU = "削除する"
        ITTEI = 15
        PRG = 0
        ProgressBar1.Minimum = 0
        ' The bar runs from 0 to 1000, and PRG starts it at zero.
        ProgressBar1.Maximum = 1000
        CHENGA = 0

    End Sub

    Private Sub MenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem55.Click


        'DXFデータの読込 dxfファイルを指定して開く

        DXF_OPEN()

    End Sub

    ''' <summary>
    ''' The button and MenuItem4 and MenuItem55 all run the same load routine.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        DXF_OPEN()

    End Sub


    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click

        DXF_OPEN()

    End Sub

    Private Sub DXF_OPEN()

        ' An error raised here, or in HENSYU_KAI or HENSHU_KAISHI called below, ends at Err1 with
        ' the cursor reset.
        On Error GoTo Err1

        Label1.Text = "「DXF読込」をクリック後dxfファイルを指定して下さい。"
        StatusBar1.Panels(0).Text = "読込を開始します"
        StatusBar1.Panels(1).Text = "データを読込中"
        ' nn counts stored lines, so resetting it makes a new load write MOJI again from index 1.
        nn = 0

        With Me.OpenFileDialog1

            'FileDialogAを作成、設定する
            .CheckFileExists = True
            .RestoreDirectory = True
            .ReadOnlyChecked = True
            .ShowReadOnly = True
            .Filter = _
            "すべてのファイル(*.*)|*.*|dxfファイル(*.dxf)|*.dxf"
            ' Index 2 is the dxf filter, so the dialog first lists only .dxf files.
            .FilterIndex = 2
            'FileDialogを表示する

            If .ShowDialog() = DialogResult.OK Then
                ' A file with another extension is not read, and the load ends there as on Cancel.
                If LCase(GetExtension(.FileName)) = ".dxf" Then

                    Cursor = Cursors.WaitCursor
                    StatusBar1.Panels(0).Text = "データ読込中"
                    ' 読込み時の処理
                    Dim strm As New IO.StreamReader(.FileName, System.Text.Encoding.GetEncoding(932))
                    ' 読込み
                    fname = .FileName
                    strLine = strm.ReadLine()
                    ' Reading stops at the first line that is "EOF" once trimmed, or at the end of
                    ' the file. That line is not stored.
                    Do While Trim(strLine) <> "EOF" And strLine IsNot Nothing
                        ' Splitting on commas and joining the parts drops every comma, so a line
                        ' "1,5" is stored as "15".
                        strTemp = Split(strLine, ",")
                        For intCnt = 0 To UBound(strTemp)
                            strData = strData & strTemp(intCnt)
                        Next intCnt
                        ' The limit is checked before nn grows, so at most 1,000,000 lines are
                        ' stored. The next line stops the load, and KAUNT and the header scan are
                        ' left as they were.
                        If nn >= 1000000 Then
                            MsgBox("データが" & nn & "以上です。不要な線は削除してください。" & vbNewLine & "データ読込み数= " & nn, MsgBoxStyle.Critical, "データオーバー")
                            strm.Close()
                            Cursor = Cursors.Default
                            Exit Sub
                        End If
                        nn = nn + 1
                        MOJI(nn) = strData
                        strData = strData & ","

                        strLine = strm.ReadLine()
                        strData = ""
                    Loop
                    strm.Close()

                Else
                    Cursor = Cursors.Default
                    Exit Sub
                End If

            Else
                Cursor = Cursors.Default

                Exit Sub
            End If

        End With
        KAUNT = nn

        'データ数表示
        StatusBar1.Panels(0).Text = KAUNT & "のデータ読込完了"
        If MOJI(8) = "AC1009" Then
            CAD = "このデータはDXF R12J"
        ElseIf MOJI(8) = "AC1012" Then
            CAD = "このデータはDXF R13J"
        ElseIf MOJI(8) = "AC1014" Then
            CAD = "このデータはDXF R14"
        ElseIf MOJI(8) = "AC1015" Then
            CAD = "このデータはDXF 2000"
        ElseIf MOJI(8) = "AC1018" Then
            CAD = "このデータはDXF 2004"
        Else

            CAD = "このデータのDXF形式が判りません。"
        End If


        StatusBar1.Panels(0).Text = CAD

        ' The scan runs even when the version is unknown.
        HENSYU_KAI()

        Cursor = Cursors.Default
        If MenuItem15.Checked = True Then
            HENSHU_KAISHI()
        End If

        Exit Sub


Err1:   '**** エラー処理 ****

        Cursor = Cursors.Default

        Opacity = 0.7
        MsgBox("DXFファイルを指定して開くでエラーが発生しました。" & vbNewLine & vbNewLine & "DXFのバージョンを確認してください。", MsgBoxStyle.Critical, "エラーメッセージ")
        Opacity = 1

    End Sub

    Private Sub HENSYU_KAI()
        n = 1
        Do

            If MOJI(n) = "EOF" Then
                Exit Do
            End If

            If Trim(MOJI(n)) = "$LIMMAX" Then
                ' The four lines after $LIMMAX are code 10, X, code 20, Y, so this takes the X
                ' limit.
                LIMMAX = Val(MOJI(n + 2))

            ElseIf Trim(MOJI(n)) = "$DIMSCALE" Or Trim(MOJI(n)) = "$LTSCALE" Then

                DIMSCALE = Val(MOJI(n + 2))


            End If
            n = n + 1
            If n > 500 Then
                Exit Do
            End If

        Loop

        ' KESUA is set to 100 lines past the last HEADER line, and KESUB to the first ENTITIES
        ' line. Only 10,000 lines are searched; if ENTITIES is not found there, KESUB keeps its
        ' earlier value.
        n = 1
        Do
            If MOJI(n) = "HEADER" Then

                KESUA = n + 100

            End If


            If MOJI(n) = "ENTITIES" Then
                KESUB = n
                Exit Do
            End If

            n = n + 1

            If n > 10000 Then
                Exit Do

            End If
        Loop
        ' The sheet width in millimetres is the X limit divided by the scale. For example, 59400
        ' / 100 = 594, which falls in the A2 band. A zero scale makes this conversion fail, and
        ' the error reaches Err1 in DXF_OPEN.
        YOUSHIH = LIMMAX / DIMSCALE


        ' With MenuItem38 unchecked, XLLMAX, YLLMAX and YOUSHISB are left as they were, and the
        ' status text still shows the old size.
        If MenuItem38.Checked = True Then

            ' A width above 1189 matches no band, so the previous size and limits are kept.
            If YOUSHIH > 841 And YOUSHIH <= 1189 Then
                YOUSHISB = "A0"
                XLLMAX = 1189
                YLLMAX = 841

            ElseIf YOUSHIH > 594 And YOUSHIH <= 841 Then
                YOUSHISB = "A1"
                XLLMAX = 841
                YLLMAX = 594
            ElseIf YOUSHIH > 420 And YOUSHIH <= 594 Then
                YOUSHISB = "A2"
                XLLMAX = 594
                YLLMAX = 420
            ElseIf YOUSHIH > 297 And YOUSHIH <= 420 Then
                YOUSHISB = "A3"
                XLLMAX = 420
                YLLMAX = 297
            ElseIf YOUSHIH <= 297 Then
                YOUSHISB = "A4"
                XLLMAX = 297
                YLLMAX = 210
            End If


            ' The first automatic load replaces "AS" with the detected label, so later loads skip
            ' this step.
            If YOUSHIS = "AS" Then
                YOUSHIS = "自動検出"
            End If
        End If


        ' DIMSCALE is shown as the scale denominator; a value of 100 reads as 1/100.
        StatusBar1.Panels(0).Text = "「編集開始」をクリック"
        StatusBar1.Panels(1).Text = "検出サイズは" & YOUSHISB & " 縮尺は1/" & DIMSCALE
        Label1.Text = "メニューの｢ファイル」より「編集開始」をクリックして下さい。" _
        & "用紙サイズを変更する場合は「設定」より指定する。" _
        & "読込みデータ数" & KAUNT _
        & " ** 自動検出が正しいサイズとは限りません。**"


    End Sub

    ''' <summary>
    ''' Use this, or MenuItem5, to start editing when MenuItem15 is unchecked and loading does not
    ''' start it.
    ''' </summary>
    Private Sub MenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem56.Click
        HENSHU_KAISHI()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        HENSHU_KAISHI()
    End Sub
End Class
