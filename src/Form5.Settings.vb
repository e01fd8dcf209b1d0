' Lets the user pick one of three calculation modes (標準, 節約, ユーザー) and shows that mode's stored
' settings in combo boxes. It also loads the settings table from an Excel workbook and saves it to
' a random-access file, and handles menu checks, help texts, label highlighting and form height.
' The shared two-dimensional table DBASE holds one setting per row and one mode per column (1 =
' 標準, 2 = 節約, 3 = ユーザー). The mode handlers set SETTEI and MOOD first and then call LISTBOXHYOUJI,
' because that method chooses its column from SETTEI. Menu handlers write into DBASE, update the
' shared values ANGLU, DENGEN or HAIKANROOT, and then call MONITA, so MONITA sees the new state.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "


    ''' <summary>
    ''' Selects the user mode like MenuItem8_Click and highlights Button26, but it changes no menu
    ''' checks and does not call MONITA.
    ''' </summary>
    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        SETTEI = "ユーザー"
        MOOD = 3
        ' LISTBOXHYOUJI runs at the end of this handler and sets these three boxes again from
        ' DBASE(1, 3), DBASE(2, 3) and DBASE(16, 3), so the texts left on screen are those table
        ' values.
        ComboBox2.Text = "入力禁止"
        ComboBox3.Text = "入力禁止"
        ComboBox17.Text = "入力禁止"
        ' The same colour scheme is used in each mode handler: the active mode's button turns
        ' light red (FF,80,80) and the other two turn light cyan (C0,FF,FF).
        Me.Button25.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Me.Button24.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Me.Button26.BackColor = Color.FromArgb(&HFF, &H80, &H80)
        LISTBOXHYOUJI()
    End Sub


    ''' <summary>
    ''' Lets the user choose an .xls file, opens it through late-bound Excel automation and copies a
    ''' fixed block of cells into DBASE. The sheet is only read: the workbook is closed without
    ''' saving and Excel is quit.
    ''' </summary>
    Private Sub MenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem55.Click
        On Error GoTo ERRH
        StatusBar1.Panels(1).Text = "エクセルを開きます。"
        Dim fileName As String
        Dim ObjExcel As Excel.Application
        Dim ObjBook As Object
        Dim ObjRange As Excel.Range
        Dim r As Integer
        Dim C As Integer
        With OpenFileDialog1
            .CheckFileExists = True
            .RestoreDirectory = True
            .ReadOnlyChecked = True
            .ShowReadOnly = True
            .Filter = "すべてのファイル(*.*)|*.*|xlsファイル(*.xls)|*.xls"
            .FilterIndex = 2
            ' The wait cursor is set before the dialog opens and stays through the whole read; it
            ' is reset on the normal exit path and also in ERRH.
            Me.Cursor = Cursors.WaitCursor
            If .ShowDialog() = DialogResult.OK Then
                'ファイルの拡張子を調べる(大文字小文字は関係ない)
                If LCase(System.IO.Path.GetExtension(.FileName)) = ".xls" Then
                    fileName = .FileName
                    ObjExcel = CreateObject("Excel.Application", "")
                    ' Cells are read from the opened workbook's worksheet named Sheet1.
                    ObjBook = ObjExcel.Workbooks.Open(fileName)
                    StatusBar1.Text = "エクセルを開いています。データ読込み中"
                    ' Rows 3 to 100 and columns 2 to 6 map to DBASE rows 1 to 98 and columns 1 to
                    ' 5. For example, cell (3, 2) goes to DBASE(1, 1) and cell (100, 6) goes to
                    ' DBASE(98, 5).
                    For r = 3 To 100
                        For C = 2 To 6
                            ObjRange = ObjBook.Worksheets("Sheet1").Cells(r, C)
                            ' An empty cell gives Nothing from Value, and concatenating it with ""
                            ' turns it into an empty string rather than Nothing.
                            DBASE(r - 2, C - 1) = CStr(ObjRange.Value) & ""
                        Next C
                    Next r
                    ' Passing False to Close discards any changes to the workbook, and Quit ends
                    ' the Excel process started by CreateObject.
                    ObjBook.Close(False)
                    ObjExcel.Quit()
                    StatusBar1.Panels(1).Text = "エクセルの読込みを完了しました。"
                End If
            End If
        End With
        ObjExcel = Nothing
        ObjBook = Nothing

        Me.Cursor = Cursors.Default
        ' This status text is also shown when the dialog is cancelled or the chosen file is not
        ' .xls, because those paths fall through to here as well.
        StatusBar1.Panels(1).Text = "エクセルのクローズを完了しました。"
        Exit Sub

ERRH:
        ' An Excel already started is ended here too, so no hidden instance stays running.
        If Not ObjExcel Is Nothing Then ObjExcel.Quit()
        ObjExcel = Nothing
        ObjBook = Nothing
        Me.Cursor = Cursors.Default
        ' The form is dimmed while the modal message box is shown and is restored to full opacity
        ' after the box is dismissed.
        Me.Opacity = 0.6
        MsgBox("エクセルファイルを開くでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
        Exit Sub
    End Sub


    ''' <summary>
    ''' Copies one column of DBASE into ComboBox2 to ComboBox17, using table rows 1 to 16 in order.
    ''' The column comes from SETTEI, so callers must set SETTEI before calling this method.
    ''' </summary>
    Private Sub LISTBOXHYOUJI()
        ' n stays 0 when SETTEI holds none of the three mode names; the boxes are then filled from
        ' column 0.
        n = 0
        If SETTEI = "標準" Then n = 1
        If SETTEI = "節約" Then n = 2
        If SETTEI = "ユーザー" Then n = 3

        ' With SETTEI = "節約", n is 2, so ComboBox2 gets DBASE(1, 2), ComboBox6 gets DBASE(5, 2)
        ' and ComboBox17 gets DBASE(16, 2).
        ComboBox2.Text = DBASE(1, n)
        ComboBox3.Text = DBASE(2, n)
        ComboBox4.Text = DBASE(3, n)
        ComboBox5.Text = DBASE(4, n)
        ComboBox6.Text = DBASE(5, n)
        ComboBox7.Text = DBASE(6, n)
        ComboBox8.Text = DBASE(7, n)
        ComboBox9.Text = DBASE(8, n)
        ComboBox10.Text = DBASE(9, n)
        ComboBox11.Text = DBASE(10, n)
        ComboBox12.Text = DBASE(11, n)
        ComboBox13.Text = DBASE(12, n)
        ComboBox14.Text = DBASE(13, n)
        ComboBox15.Text = DBASE(14, n)
        ComboBox16.Text = DBASE(15, n)
        ComboBox17.Text = DBASE(16, n)
    End Sub

    ''' <summary>
    ''' Fills the drop-down choices of ComboBox2 to ComboBox17 and blanks each box's Text. If this
    ''' runs after LISTBOXHYOUJI it wipes the values shown, so the lists must be filled before the
    ''' table values are displayed.
    ''' </summary>
    Private Sub LISTBOX()
        With Me.ComboBox2
            .Items.Clear()
            .Text = ""
            .Items.Add("標準")
            .Items.Add("節約")
            .Items.Add("ユーザー")
        End With

        With Me.ComboBox3
            .Items.Clear()
            .Text = ""
            .Items.Add("強電")
            .Items.Add("弱電")
        End With

        With Me.ComboBox4
            .Items.Clear()
            .Text = ""
            ' Numbers are added as numeric items, while LISTBOXHYOUJI sets Text from DBASE
            ' strings. A ComboBox's Text is not limited to its items, so a stored value that is
            ' not in the list is still shown.
            .Items.Add(4)
            .Items.Add(4.25)
            .Items.Add(4.5)
            .Items.Add(4.75)
            .Items.Add(5)
            .Items.Add(5.5)
            .Items.Add(6)
            .Items.Add(6.5)
        End With

        With Me.ComboBox5
            .Items.Clear()
            .Text = ""
            .Items.Add("自動設定")
            .Items.Add("全て取付")
            .Items.Add("全てなし")
        End With

        With Me.ComboBox6
            .Items.Clear()
            .Text = ""
            .Items.Add(25)
            .Items.Add(30)
            .Items.Add(40)
            .Items.Add(50)
        End With

        With Me.ComboBox7
            .Items.Clear()
            .Text = ""
            .Items.Add(25)
            .Items.Add(30)
            .Items.Add(40)
            .Items.Add(50)
        End With

        With Me.ComboBox8
            .Items.Clear()
            .Text = ""
            .Items.Add(25)
            .Items.Add(30)
            .Items.Add(40)
            .Items.Add(50)
        End With

        With Me.ComboBox9
            .Items.Clear()
            .Text = ""
            .Items.Add(30)
            .Items.Add(40)
            .Items.Add(50)
            .Items.Add(75)
        End With

        With Me.ComboBox10
            .Items.Clear()
            .Text = ""
            .Items.Add(30)
            .Items.Add(35)
            .Items.Add(40)
            .Items.Add(45)
            .Items.Add(50)
        End With

        With Me.ComboBox11
            .Items.Clear()
            .Text = ""
            .Items.Add(30)
            .Items.Add(35)
            .Items.Add(40)
            .Items.Add(45)
            .Items.Add(50)
        End With

        With Me.ComboBox12
            .Items.Clear()
            .Text = ""
            .Items.Add(50)
            .Items.Add(60)
            .Items.Add(70)
            .Items.Add(80)
            .Items.Add(90)
            .Items.Add(100)
            .Items.Add(110)
            .Items.Add(120)
            .Items.Add(130)
            .Items.Add(140)
            .Items.Add(150)
        End With

        With Me.ComboBox13
            .Items.Clear()
            .Text = ""
            .Items.Add(5)
            .Items.Add(10)
            .Items.Add(20)
            .Items.Add(30)
            .Items.Add(50)
            .Items.Add(100)
        End With

        With Me.ComboBox14
            .Items.Clear()
            .Text = ""
            .Items.Add(2.5)
            .Items.Add(3)
            .Items.Add(3.5)
            .Items.Add(4)
            .Items.Add(4.5)
            .Items.Add(5)
        End With

        With Me.ComboBox15
            .Items.Clear()
            .Text = ""
            .Items.Add(5)
            .Items.Add(6)
            .Items.Add(7)
            .Items.Add(8)
            .Items.Add(9)
            .Items.Add(10)
        End With

        With Me.ComboBox16
            .Items.Clear()
            .Text = ""
            .Items.Add(5)
            .Items.Add(6)
            .Items.Add(7)
            .Items.Add(8)
            .Items.Add(9)
            .Items.Add(10)
        End With

        With Me.ComboBox17
            .Items.Clear()
            .Text = ""
            .Items.Add("する")
            .Items.Add("しない")
        End With
    End Sub


    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        DBASEHOZON()
    End Sub

    ''' <summary>
    ''' Writes DBASE rows 1 to 100 and columns 1 to 5 into the PBOX.kaz random-access file, one
    ''' record per row. Only the first existing path is written: the C: copy first, otherwise the D:
    ''' copy.
    ''' </summary>
    Private Sub DBASEHOZON()
        On Error GoTo ERRH
        StatusBar1.Panels(1).Text = "データベースに保存開始"
        If System.IO.File.Exists("C:\Denkiya\PBOX.kaz") = True Then
            ' The record length is taken from PBOX, so each FilePut record fits the layout of the
            ' PBOX structure.
            FileOpen(1, "C:\Denkiya\PBOX.kaz", OpenMode.Random, , , Len(PBOX))
            pos = 1
            Do While pos <= 100 'テーブルデータ数
                ' Values are trimmed before they are stored. For example, DBASE(4, 2) becomes
                ' field NANI of record 4.
                PBOX.NAICHI = Trim(DBASE(pos, 1))
                PBOX.NANI = Trim(DBASE(pos, 2))
                PBOX.NASAN = Trim(DBASE(pos, 3))
                PBOX.NASHI = Trim(DBASE(pos, 4))
                PBOX.NAGO = Trim(DBASE(pos, 5))
                ' The record number equals the table row, so row pos always goes to the same slot
                ' and overwrites the earlier contents.
                FilePut(1, PBOX, pos)
                pos = pos + 1
            Loop
            FileClose(1)
            StatusBar1.Panels(1).Text = "データベースに保存完了(C)"

        ElseIf System.IO.File.Exists("D:\Denkiya\PBOX.kaz") = True Then

            FileOpen(1, "D:\Denkiya\PBOX.kaz", OpenMode.Random, , , Len(PBOX))
            pos = 1
            Do While pos <= 100
                PBOX.NAICHI = Trim(DBASE(pos, 1))
                PBOX.NANI = Trim(DBASE(pos, 2))
                PBOX.NASAN = Trim(DBASE(pos, 3))
                PBOX.NASHI = Trim(DBASE(pos, 4))
                PBOX.NAGO = Trim(DBASE(pos, 5))
                FilePut(1, PBOX, pos)
                pos = pos + 1
            Loop
            FileClose(1)
            StatusBar1.Panels(1).Text = "データベースに保存完了(D)"
        Else

            MsgBox("データベースファイルが見つかりません。" & vbCrLf & vbCrLf & _
            "メニューのファイル→データベースを開くよりをファイルを指定してください。", MsgBoxStyle.Exclamation)

        End If
        Exit Sub
ERRH:
        ' File number 1 is closed here so that a later FileOpen with the same number does not fail
        ' because the number is still in use.
        FileClose(1)
        Me.Opacity = 0.6
        MsgBox("データベースへ保存でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub


    ''' <summary>
    ''' Selects the 標準 mode: it sets the shared mode values, checks only this menu item, highlights
    ''' Button24, shows column 1 and then refreshes MONITA.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        SETTEI = "標準"
        ' MOOD uses the same numbering as the column n in LISTBOXHYOUJI, so later writes to
        ' DBASE(x, MOOD) land in the column being displayed.
        MOOD = 1
        MenuItem6.Checked = True
        MenuItem7.Checked = False
        MenuItem8.Checked = False
        Button25.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Button26.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Button24.BackColor = Color.FromArgb(&HFF, &H80, &H80)
        LISTBOXHYOUJI()
        ' MONITA is called last so that it sees the updated SETTEI, MOOD and combo box texts.
        MONITA()

    End Sub

    ''' <summary>
    ''' Selects the 節約 mode in the same way, with column 2, MOOD = 2 and Button25 highlighted.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        SETTEI = "節約"
        MOOD = 2
        MenuItem7.Checked = True
        MenuItem6.Checked = False
        MenuItem8.Checked = False
        Button24.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Button26.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Button25.BackColor = Color.FromArgb(&HFF, &H80, &H80)
        LISTBOXHYOUJI()
        MONITA()
    End Sub

    ''' <summary>
    ''' Selects the ユーザー mode with column 3 and Button26 highlighted; unlike Button26_Click, it also
    ''' updates the menu checks and calls MONITA.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        SETTEI = "ユーザー"
        MOOD = 3
        MenuItem8.Checked = True
        MenuItem7.Checked = False
        MenuItem6.Checked = False
        Button25.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Button24.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Button26.BackColor = Color.FromArgb(&HFF, &H80, &H80)
        LISTBOXHYOUJI()
        MONITA()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click


        ' The stored mode is read from DBASE(1, 1) and set as its mode menu item sets it. A value
        ' other than the three mode names leaves SETTEI and the mode buttons as they were, while
        ' the angle setting below is still applied.
        If DBASE(1, 1) = "標準" Then
            ' The mode handler called here runs MONITA itself, so on this path MONITA runs twice:
            ' once there and once at the end of this handler.
            MenuItem6_Click(sender, e)
        ElseIf DBASE(1, 1) = "節約" Then
            MenuItem7_Click(sender, e)
        ElseIf DBASE(1, 1) = "ユーザー" Then
            MenuItem8_Click(sender, e)
        End If
        ' The angle setting is written into the active mode's column, as MenuItem11 and 12 do;
        ' MenuItem14 and 15 write row 2 into column 1, the 標準 column, which MONITA reads.
        DBASE(4, MOOD) = "自動設定"
        ANGLU = "自動設定"
        MenuItem10.Checked = True
        MenuItem11.Checked = False
        MenuItem12.Checked = False
        MONITA()
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        ' Row 4 is the row that LISTBOXHYOUJI shows in ComboBox5, whose list holds the same three
        ' texts. For example, with MOOD = 2, DBASE(4, 2) becomes "全て取付" and is shown the next time
        ' the 節約 mode is displayed.
        DBASE(4, MOOD) = "全て取付"

        ANGLU = "全て取付"
        MenuItem11.Checked = True
        MenuItem10.Checked = False
        MenuItem12.Checked = False
        MONITA()
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        DBASE(4, MOOD) = "全てなし"

        ANGLU = "全てなし"
        MenuItem12.Checked = True
        MenuItem11.Checked = False
        MenuItem10.Checked = False
        MONITA()
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' Row 2 feeds ComboBox3 (強電/弱電), so this value reaches the screen only when the 標準 column
        ' is displayed; DENGEN carries it for the rest of the program.
        DBASE(2, 1) = "強電"

        DENGEN = "強電"
        MenuItem14.Checked = True
        MenuItem15.Checked = False
        MONITA()
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        DBASE(2, 1) = "弱電"

        DENGEN = "弱電"
        MenuItem15.Checked = True
        MenuItem14.Checked = False
        MONITA()
    End Sub


#End Region


#Region "ラベルクリック"

    ''' <summary>
    ''' Resets every highlightable setting label to light green (C0,FF,C0); the Button click
    ''' handlers call this first and then mark their own labels light cyan, so only one group stays
    ''' highlighted.
    ''' </summary>
    Private Sub IROMODOSU()
        Label21.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label22.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label15.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label23.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label16.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label17.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label18.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label19.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label20.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)

        Label25.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label26.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)
        Label27.BackColor = Color.FromArgb(&HC0, &HFF, &HC0)

    End Sub

    ''' <summary>
    ''' Highlights the label for horizontal pipe spacing; the handlers that follow do the same for
    ''' their own setting.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        IROMODOSU() '他項目の色を戻す
        Label21.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
    End Sub

    Private Sub Button32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button32.Click
        IROMODOSU()
        Label22.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)

    End Sub

    Private Sub Button33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button33.Click
        IROMODOSU()
        Label15.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
    End Sub

    Private Sub Button34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button34.Click
        IROMODOSU()
        Label23.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
    End Sub

    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        IROMODOSU()

        ' One button highlights all five angle-related labels (Label16 to Label20) together.
        Label16.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Label17.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Label18.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Label19.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Label20.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        IROMODOSU()
        Label26.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
        Label27.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        IROMODOSU()
        Label25.BackColor = Color.FromArgb(&HC0, &HFF, &HFF)
    End Sub

    ''' <summary>
    ''' MenuItem69 and MenuItem19 toggle the same state and are always set together, so the form
    ''' size follows whichever of the two is clicked.
    ''' </summary>
    Private Sub MenuItem69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem69.Click
        '選択された時
        If MenuItem69.Checked = False Then
            MenuItem19.Checked = True
            MenuItem69.Checked = True
            MISERU()

            '選択を外した時
        ElseIf MenuItem69.Checked = True Then
            MenuItem19.Checked = False
            MenuItem69.Checked = False '未選択の時
            MISENAI()
        End If


    End Sub

    ''' <summary>
    ''' Makes the form taller (544 instead of 416) and clears the checks on MenuItem21 and
    ''' MenuItem28.
    ''' </summary>
    Private Sub MISERU()
        Me.Width = 552
        Me.Height = 544
        MenuItem21.Checked = False
        MenuItem28.Checked = False
    End Sub

    ''' <summary>
    ''' Returns the form to the shorter height; the width is the same in both states.
    ''' </summary>
    Private Sub MISENAI()
        Me.Width = 552
        Me.Height = 416
    End Sub

    ''' <summary>
    ''' Mirrors MenuItem69_Click but reads its own Checked value; both handlers leave the two items
    ''' with the same state.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        '選択された時
        If MenuItem19.Checked = False Then
            MenuItem19.Checked = True
            MenuItem69.Checked = True
            MISERU()
            '選択を外した時
        ElseIf MenuItem19.Checked = True Then
            MenuItem19.Checked = False
            MenuItem69.Checked = False
            MISENAI()
        End If
    End Sub

    ''' <summary>
    ''' Each label click handler puts a fixed help text for its setting into TextBox2 and replaces
    ''' whatever text was there before.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        TextBox2.Text = "計算モードの説明" & vbCrLf & _
        "標準モードは寸法的に余裕がある。" & vbCrLf & _
        "節約モードは寸法的に限度の状態" & vbCrLf & _
        "ユーザーモードは自由に設定できます。" & vbCrLf & _
        "標準と節約モードは変更しないほうが良いでしょう" & vbCrLf & _
        "設定変更の登録は各モード毎に「登録」して下さい。"
    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        TextBox2.Text = "計算優先条件の説明" & vbCrLf & _
        "ソフトを起動した時に強電又は弱電の設定を自動でします。" & vbCrLf & _
        "強電モードはノーマルの半径を加算します。" & vbCrLf & _
        "弱電モードはノーマルを無視します。"
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click
        TextBox2.Text = "ノーマル半径の説明" & vbCrLf & _
        "この設定は「強電」のみに適用されます。" & vbCrLf & _
        "ケーブルの曲げ半径に対応するものですが計算は配管を" & vbCrLf & _
        "基準にしています。" & vbCrLf & _
        "配管の外形寸法の何倍にするかであらわします。" & vbCrLf & _
        "通常は4.25から6倍くらいです。"
    End Sub

    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        TextBox2.Text = "アングル取付の有無の説明" & vbCrLf & _
                "アングル取付を自動設定、全て取付、全てなしより選択します。" & vbCrLf & _
                "自動設定,は規定寸法ごとにアングルを設定します。" & vbCrLf & _
                "全て取付,は寸法に関係なく規定寸法ごとにアングルを設定します。" & vbCrLf & _
                "全てなし,は寸法に関係なく取付ません。" & vbCrLf
    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        TextBox2.Text = "アングル400以上の説明" & vbCrLf & _
        "アングル取付を自動設定又は全て取付、を選択した場合に適用します。" & vbCrLf & _
        "計算結果の幅が400から600未満の場合に指定のアングルを追加します。"
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
        TextBox2.Text = "アングル600以上の説明" & vbCrLf & _
        "アングル取付を自動設定又は全て取付、を選択した場合に適用します。" & vbCrLf & _
        "計算結果の幅が600から800未満の場合に指定のアングルを追加します。"

    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        TextBox2.Text = "アングル800以上の説明" & vbCrLf & _
        "アングル取付を自動設定又は全て取付、を選択した場合に適用します。" & vbCrLf & _
        "計算結果の幅が800から1,000未満の場合に指定のアングルを追加します。"
    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
        TextBox2.Text = "アングル1,000以上の説明" & vbCrLf & _
        "アングル取付を自動設定又は全て取付、を選択した場合に適用します。" & vbCrLf & _
        "計算結果の幅が1,000以上の場合に指定のアングルを追加します。"

    End Sub

    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click
        TextBox2.Text = "配管並びの間隔(水平方向)の説明" & vbCrLf & _
        "配管並びの間の寸法を設定します。" & vbCrLf & _
        "標準はダクタークリップが入る程度に設定します。" & vbCrLf & _
        "最小寸法はブッシングが入る程度です。"

    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click
        TextBox2.Text = "配管並び端部寸法(水平/垂直方向)の説明" & vbCrLf & _
        "配管とボックスの隅の寸法を設定します。" & vbCrLf & _
        "標準は50mm程度に設定します。" & vbCrLf & _
        "最小寸法は30mm程度です。" & vbCrLf & _
        "アングルが入る場合は端部寸法に加算します。"

    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        TextBox2.Text = "配管並びの間隔(垂直方向)の説明" & vbCrLf & _
        "各段の配管並びの間の寸法を設定します。" & vbCrLf & _
        "標準はダクタークリップとアングル50mmが入る程度に設定します。" & vbCrLf & _
        "最小寸法はダクタークリップとダクター30mmが入る程度です。" & vbCrLf & _
        "両方ともさらに余裕を少し加算しています。"

    End Sub

    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        TextBox2.Text = "ボックスのサイズピッチの説明" & vbCrLf & _
        "計算結果の数値を切の良い寸法に編集します。" & vbCrLf & _
        "標準は50mmに設定します。" & vbCrLf & _
        "最小寸法は10mmが良いでしょう。"

    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        TextBox2.Text = "ボックスの高さ(配管の倍数)の説明" & vbCrLf & _
        "配列が1段の場合は配管の倍数で高さを計算します。" & vbCrLf & _
        "2段以上の場合は配管の間隔(垂直方向)と端部寸法で計算します。" & vbCrLf & _
        "標準は3倍に設定します。" & vbCrLf & _
        "最小寸法は2.5倍位が良いでしょう。"

    End Sub

    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        TextBox2.Text = "ボックスの長さ強電時(配管の倍数)の説明" & vbCrLf & _
        "配管ルートがストレートの時に適用します。" & vbCrLf & _
        "標準で強電時は8倍程度に設定します。"

    End Sub

    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click
        TextBox2.Text = "ボックスの長さ弱電時(配管の倍数)の説明" & vbCrLf & _
        "配管ルートがストレートの時に適用します。" & vbCrLf & _
        "標準で弱電時は6倍程度に設定します。"

    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        TextBox2.Text = "計算結果をエクセルへ出力の説明" & vbCrLf & _
        "ソフト終了時にエクセルへ出力する,しないの問いかけを" & vbCrLf & _
        "するか、しないかの設定をします。"

    End Sub

#End Region

    ''' <summary>
    ''' Clears the checks on all fourteen route menu items so that a route handler can then check
    ''' exactly its own pair.
    ''' </summary>
    Private Sub ZENBUCLR()
        MenuItem42.Checked = False
        MenuItem43.Checked = False
        MenuItem44.Checked = False
        MenuItem45.Checked = False
        MenuItem46.Checked = False '垂直抜き方
        MenuItem47.Checked = False '垂直抜き方
        MenuItem48.Checked = False '垂直抜き方
        MenuItem59.Checked = False '水平プルボックス外側
        MenuItem60.Checked = False
        MenuItem62.Checked = False
        MenuItem64.Checked = False
        MenuItem65.Checked = False
        MenuItem67.Checked = False
        MenuItem68.Checked = False
    End Sub

    ''' <summary>
    ''' The menus change only when this item was unchecked; clicking it again keeps the checks and
    ''' skips HIDALIMAGARI.
    ''' </summary>
    Private Sub MenuItem42_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        If MenuItem42.Checked = False Then
            ZENBUCLR()
            MenuItem42.Checked = True '水平抜き方(左折)
            MenuItem59.Checked = True '水平プルボックス外側(上)
            HIDALIMAGARI()
        End If
        ' HAIKANROOT is set on every click, even when the item was already checked.
        HAIKANROOT = "水平左曲り"
    End Sub

    ''' <summary>
    ''' Has the same effect as MenuItem42_Click_1: either item checks the pair 42/59, runs
    ''' HIDALIMAGARI once and sets the same route.
    ''' </summary>
    Private Sub MenuItem59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem59.Click
        If MenuItem59.Checked = False Then
            ZENBUCLR()

            MenuItem42.Checked = True
            MenuItem59.Checked = True '水平プルボックス外側(上)

            HIDALIMAGARI()
        End If
        HAIKANROOT = "水平左曲り"

    End Sub


End Class
