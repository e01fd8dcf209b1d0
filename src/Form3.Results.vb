' Displays results, checks settings and saves results for Form3, all through the shared tables DD
' and EE and the shared row bounds STATO and OWARI. SETTEICHEK reads the cable type typed into
' ComboBox4, records it in DD, sets STATO/OWARI, and then reports the first setting still missing.
' STATOOWARI derives the same bounds from the type already stored in DD. KEKKAHYOJI turns the
' value in TextBox11 into two rating labels by searching row 40 of DD. KEKKAHOZON copies the
' inputs and those labels into the EE row chosen by TextBox1. The remaining handlers move focus on
' Enter, toggle the result group and offer to open the manual.
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Label36 and Label37 from TextBox11 and DD, colours any value that reaches its limit,
    ''' and sets Label34 and Label35 from lookup rows. All numeric work must finish before the unit
    ''' suffixes are appended at the end, although Val still reads the leading number afterwards:
    ''' Val("125AT") gives 125.
    ''' </summary>
    Private Sub KEKKAHYOJI()
        Button2.Focus()
        Me.Width = 640
        Me.Height = 528
        ' Colours are reset to their normal values first, so highlights from a previous run do not
        ' persist when the new values are within limits.
        Label36.BackColor = Color.FromArgb(&HFF, &HFF, &HFF)
        Label37.BackColor = Color.FromArgb(&HFF, &HFF, &HFF)
        TextBox10.BackColor = Color.FromArgb(&HFF, &HFF, &HC0)
        TextBox11.BackColor = Color.FromArgb(&HFF, &HFF, &HC0)

        ' When TextBox11's value is at least TextBox10's, both boxes turn red. For example, 100
        ' against 80 is highlighted, but 70 against 80 is not.
        If Val(TextBox11.Text) >= Val(TextBox10.Text) Then
            TextBox10.BackColor = Color.FromArgb(&HFF, &H80, &H80)
            TextBox11.BackColor = Color.FromArgb(&HFF, &H80, &H80)
        End If

        ' Column 2 of each of rows 69 to 72 of DD switches a group of labels. Any value other than
        ' the two expected strings leaves their visibility as it was.
        If DD(69, 2) = "表示" Then
            Label21.Visible = True
            Label34.Visible = True
        ElseIf DD(69, 2) = "非表示" Then
            Label21.Visible = False
            Label34.Visible = False
        End If

        If DD(70, 2) = "表示" Then
            Label5.Visible = True
            Label36.Visible = True
            Label37.Visible = True
        ElseIf DD(70, 2) = "非表示" Then
            Label5.Visible = False
            Label36.Visible = False
            Label37.Visible = False
        End If

        If DD(71, 2) = "表示" Then
            Label11.Visible = True
            Label35.Visible = True
        ElseIf DD(71, 2) = "非表示" Then
            Label11.Visible = False
            Label35.Visible = False
        End If

        If DD(72, 2) = "表示" Then
            Label4.Visible = True
            Label22.Visible = True
        ElseIf DD(72, 2) = "非表示" Then
            Label4.Visible = False
            Label22.Visible = False
        End If


        ' Takes the first DD(40, nn) in columns 2 to 10 that is strictly greater than TextBox11,
        ' which assumes that row ascends. If no column qualifies, Label36 keeps its old text.
        For nn = 2 To 10
            If Val(TextBox11.Text) < Val(DD(40, nn)) Then
                Label36.Text = Val(DD(40, nn))
                Exit For
            End If
        Next

        ' Label37 is the integer part of DD(56, 2) times TextBox11. With a factor of 1.25 and an
        ' input of 90, it is Int(112.5) = 112.
        Label37.Text = Int(Val(DD(56, 2)) * TextBox11.Text)

        ' If the scaled value has reached the first pick, the search is repeated against Label37
        ' so that Label36 ends above it. With thresholds 100, 125 and 150, an input of 90 first
        ' picks 100, and then 112 moves the pick to 125.
        If Val(Label37.Text) >= Val(Label36.Text) Then
            For nn = 2 To 10
                If Val(Label37.Text) < Val(DD(40, nn)) Then
                    Label36.Text = Val(DD(40, nn))
                    Exit For
                End If
            Next
        End If

        ' Red marks the case where even the second search found no threshold above Label37, so
        ' Label36 is not greater than it.
        If Val(Label36.Text) <= Val(Label37.Text) Then
            Label36.BackColor = Color.FromArgb(&HFF, &H80, &H80)
            Label37.BackColor = Color.FromArgb(&HFF, &H80, &H80)
        End If

        ' TextBox10's text is converted to a number for this comparison. When Label37 has reached
        ' it, both turn red.
        If Val(Label37.Text) >= TextBox10.Text Then
            TextBox10.BackColor = Color.FromArgb(&HFF, &H80, &H80)
            Label37.BackColor = Color.FromArgb(&HFF, &H80, &H80)
        End If

        '定格容量AF
        For nn = 2 To 10
            ' Label35 gets the row-39 entry of the first column whose row-40 value is at least
            ' Label37; here the bound is inclusive, unlike the searches above. A value over 1200
            ' shows the out-of-range message at the first column it exceeds and leaves Label35
            ' unchanged. A value at or below 1200 with no matching column also leaves Label35
            ' unchanged.
            If Label37.Text <= Val(DD(40, nn)) Then
                Label35.Text = DD(39, nn)

                Exit For
            ElseIf Label37.Text > 1200 Then
                MsgBox("適合する範囲外です。", MsgBoxStyle.Exclamation)
                Exit For
            End If
        Next


        '定格容量AT
        For nn = 2 To 10
            ' Repeats the same search against rows 38 and 37 for Label34, with the same 1200
            ' limit. An out-of-range value can therefore show the message once in each loop.
            If Label37.Text <= Val(DD(38, nn)) Then
                Label34.Text = DD(37, nn)

                Exit For
            ElseIf Label37.Text > 1200 Then
                MsgBox("適合する範囲外です。", MsgBoxStyle.Exclamation)
                Exit For
            End If
        Next

        ' The suffixes are appended only now because every comparison above reads these labels as
        ' numbers.
        Label36.Text = Label36.Text + "AF"

        Label37.Text = Label37.Text + "AT"

    End Sub

    ''' <summary>
    ''' Maps the cable type stored in DD(63, 2) or DD(64, 2) to a 19-row block from STATO to OWARI,
    ''' with DD(52, 2) choosing which column is read. The blocks match those set in SETTEICHEK. An
    ''' unknown type or category leaves STATO and OWARI unchanged.
    ''' </summary>
    Private Sub STATOOWARI()


        ' General types are read from DD(63, 2).
        If DD(52, 2) = "一般" Then

            If DD(63, 2) = "CV-1C" Then
                STATO = 101
                OWARI = 119
            ElseIf DD(63, 2) = "CV-2C" Then
                STATO = 121
                OWARI = 139
            ElseIf DD(63, 2) = "CV-3C" Then
                STATO = 141
                OWARI = 159
            ElseIf DD(63, 2) = "CV-4C" Then
                STATO = 161
                OWARI = 179
            ElseIf DD(63, 2) = "CVD" Then
                STATO = 181
                OWARI = 199
            ElseIf DD(63, 2) = "CVT" Then
                STATO = 201
                OWARI = 219
            ElseIf DD(63, 2) = "CVQ" Then
                STATO = 221
                OWARI = 239
            ElseIf DD(63, 2) = "CVF" Then
                STATO = 421
                OWARI = 439
            ElseIf DD(63, 2) = "IV" Then
                STATO = 381
                OWARI = 399
            ElseIf DD(63, 2) = "6KVCVT" Then
                STATO = 431
                OWARI = 449
            End If

        End If


        ' Fire-resistant types are read from DD(64, 2). Both columns can hold a value, and only
        ' the one matching DD(52, 2) is used.
        If DD(52, 2) = "耐火" Then


            If DD(64, 2) = "FP-1C" Then
                STATO = 241
                OWARI = 259
            ElseIf DD(64, 2) = "FP-2C" Then
                STATO = 261
                OWARI = 279
            ElseIf DD(64, 2) = "FP-3C" Then
                STATO = 281
                OWARI = 299
            ElseIf DD(64, 2) = "FP-4C" Then
                STATO = 301
                OWARI = 319
            ElseIf DD(64, 2) = "FPD" Then
                STATO = 321
                OWARI = 339
            ElseIf DD(64, 2) = "FPT" Then
                STATO = 341
                OWARI = 359
            ElseIf DD(64, 2) = "FPQ" Then
                STATO = 361
                OWARI = 379
            ElseIf DD(64, 2) = "HIV" Then
                STATO = 401
                OWARI = 419
            ElseIf DD(64, 2) = "6KVFPT" Then
                STATO = 451
                OWARI = 469
            End If

        End If


    End Sub

    ''' <summary>
    ''' Records the cable type typed into ComboBox4, clears menu checks for missing settings, and
    ''' then reports the first missing one. The order of the messages decides which setting is asked
    ''' for first.
    ''' </summary>
    Private Sub SETTEICHEK()

        TextBox2.Text = ""
        ' For DC2W, the second load box is hidden and emptied, and DD(5, 5) is forced to "1".
        If Label27.Text = "DC2W" Then
            DD(5, 5) = "1"
            Label10.Visible = False
            ComboBox12.Text = ""
            ComboBox12.Visible = False
        End If

        ' Three slices of the entry drive the match. For "CV-3C", NURYOKUT is "CV", NURYOKUL is
        ' "CV-" and NURYOKUR is "-3C".
        NURYOKUR = Microsoft.VisualBasic.Right(ComboBox4.Text, 3)
        NURYOKUT = Microsoft.VisualBasic.Left(ComboBox4.Text, 2)
        NURYOKUL = Microsoft.VisualBasic.Left(ComboBox4.Text, 3)

        ' Each branch stores the type in DD, sets the STATO/OWARI block for it, and calls the
        ' routine for that type pair. A text that matches no branch leaves DD, STATO and OWARI as
        ' they were.
        If NURYOKUL = "CVD" Then
            DD(63, 2) = "CVD"
            STATO = 181
            OWARI = 199

            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            ' ComboBox4's text was captured just above and is restored after the call, so the box
            ' shows the user's choice whatever the called routine leaves in it.
            Call CVDFPD()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUL = "CVT" Then
            DD(63, 2) = "CVT"
            STATO = 201
            OWARI = 219

            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CVTFPT()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUL = "CVQ" Then
            DD(63, 2) = "CVQ"
            STATO = 221
            OWARI = 239

            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CVQFPQ()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUL = "CVF" Then
            DD(63, 2) = "CVF"
            STATO = 421
            OWARI = 439

            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CVFNO()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "IV" Then
            DD(63, 2) = "IV"
            STATO = 381
            OWARI = 399
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call IVHIV()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "CV" And NURYOKUR = "-1C" Then
            DD(63, 2) = "CV-1C"
            STATO = 101
            OWARI = 119
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV1CFP1C()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "CV" And NURYOKUR = "-2C" Then
            DD(63, 2) = "CV-2C"
            STATO = 121
            OWARI = 139
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV2CFP2C()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "CV" And NURYOKUR = "-3C" Then
            DD(63, 2) = "CV-3C"
            STATO = 141
            OWARI = 159
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV3CFP3C()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "CV" And NURYOKUR = "-4C" Then
            DD(63, 2) = "CV-4C"
            STATO = 161
            OWARI = 179
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV4CFP4C()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUL = "FPD" Then
            ' Fire-resistant types write DD(64, 2) instead of DD(63, 2). DD(52, 2) is not changed
            ' here, so STATOOWARI still follows whatever category is stored there.
            DD(64, 2) = "FPD"
            STATO = 321
            OWARI = 339
            Dim chosenCable As String = ComboBox4.Text
            Call CVDFPD()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUL = "FPT" Then
            DD(64, 2) = "FPT"
            STATO = 341
            OWARI = 359
            Dim chosenCable As String = ComboBox4.Text
            Call CVTFPT()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUL = "FPQ" Then
            DD(64, 2) = "FPQ"
            STATO = 361
            OWARI = 379
            Dim chosenCable As String = ComboBox4.Text
            Call CVQFPQ()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUL = "HIV" Then
            DD(64, 2) = "HIV"
            STATO = 401
            OWARI = 419
            Dim chosenCable As String = ComboBox4.Text
            Call IVHIV()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "FP" And NURYOKUR = "-1C" Then
            DD(64, 2) = "FP-1C"
            STATO = 241
            OWARI = 259
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV1CFP1C()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "FP" And NURYOKUR = "-2C" Then
            DD(64, 2) = "FP-2C"
            STATO = 261
            OWARI = 279
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV2CFP2C()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "FP" And NURYOKUR = "-3C" Then
            DD(64, 2) = "FP-3C"
            STATO = 281
            OWARI = 299
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV3CFP3C()
            ComboBox4.Text = chosenCable
        ElseIf NURYOKUT = "FP" And NURYOKUR = "-4C" Then
            DD(64, 2) = "FP-4C"
            STATO = 301
            OWARI = 319
            '負荷容量 ⇒ 負荷容量の数値（種別部分を除く）
            Dim chosenCable As String = ComboBox4.Text
            Call CV4CFP4C()
            ComboBox4.Text = chosenCable
        End If

        ' Menu checks for each unset setting are cleared before any message is shown. Every empty
        ' group is therefore cleared, even though only the first one is reported.
        If Label27.Text = "" Then
            MenuItem18.Checked = False
            MenuItem19.Checked = False
            MenuItem20.Checked = False
            MenuItem21.Checked = False
            MenuItem22.Checked = False
        End If

        If DD(52, 2) = "" Then
            Button19.BackColor = Color.FromArgb(&HF4, &HF4, &HF4)
            Button20.BackColor = Color.FromArgb(&HF4, &HF4, &HF4)
        End If

        If Trim(DD(73, 2)) = "" Then
            MenuItem89.Checked = False
            MenuItem90.Checked = False
            MenuItem38.Checked = False
        End If

        If Trim(DD(51, 2)) = "" Then
            MenuItem91.Checked = False
            MenuItem92.Checked = False
        End If

        If DD(65, 2) = "" Then
            MenuItem1.Checked = False
            MenuItem2.Checked = False
            MenuItem51.Checked = False
            MenuItem52.Checked = False

        End If

        ' Exit Sub after each message means the later settings are not checked until the earlier
        ' one is supplied.
        If Label27.Text = "" Then
            MsgBox("電源方式を指定してください。", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If DD(52, 2) = "" Then
            MsgBox("一般/耐火の種別を指定してください。", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(DD(73, 2)) = "" Then
            MsgBox("負荷単位を指定してください。", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(DD(51, 2)) = "" Then
            MsgBox("周波数を指定してください。", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If DD(65, 2) = "" Then
            MsgBox("ラック/配管を設定してください。", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Fills ComboBox1 with a default voltage from row 4 of DD only when the box is empty, so a
    ''' value the user typed is kept. The power system label picks column 2 to 6, and any other
    ''' label leaves the box empty.
    ''' </summary>
    Private Sub SHOKIDENATU()

        '初期設定電圧 
        If ComboBox1.Text = "" Then

            If Label27.Text = "3φ3W" Then

                ComboBox1.Text = DD(4, 2)

            ElseIf Label27.Text = "1φ3W" Then

                ComboBox1.Text = DD(4, 3)

            ElseIf Label27.Text = "1φ2W" Then

                ComboBox1.Text = DD(4, 4)

            ElseIf Label27.Text = "DC2W" Then

                ComboBox1.Text = DD(4, 5)

            ElseIf Label27.Text = "3φ4W" Then

                ComboBox1.Text = DD(4, 6)

            End If


        End If

    End Sub

    ''' <summary>
    ''' Copies the inputs and result labels into row DATANO of EE, where DATANO is the integer in
    ''' TextBox1. A non-integer entry or an index outside EE jumps to Err_hozon.
    ''' </summary>
    Private Sub KEKKAHOZON()

        On Error GoTo Err_hozon

        '計算結果保存    

        DATANO = CInt(TextBox1.Text)

        ' Column 1 repeats the row number as text.
        EE(DATANO, 1) = CStr(DATANO)
        EE(DATANO, 2) = ComboBox10.Text
        EE(DATANO, 3) = Label27.Text
        EE(DATANO, 4) = ComboBox1.Text
        EE(DATANO, 5) = DD(51, 2)

        ' The unit in DD(73, 2) decides which column receives ComboBox11: column 6 (with column 7
        ' from ComboBox12) for KW, column 8 for KVA, and column 13 for A. The other unit columns
        ' are blanked.
        If DD(73, 2) = "KW" Then
            EE(DATANO, 6) = ComboBox11.Text
            EE(DATANO, 7) = ComboBox12.Text
            EE(DATANO, 8) = ""
        ElseIf DD(73, 2) = "KVA" Then
            EE(DATANO, 8) = ComboBox11.Text
            EE(DATANO, 6) = ""
            EE(DATANO, 7) = ""
        ElseIf DD(73, 2) = "A" Then
            EE(DATANO, 13) = ComboBox11.Text
            EE(DATANO, 6) = ""
            EE(DATANO, 7) = ""
            EE(DATANO, 8) = ""
        End If

        EE(DATANO, 9) = Trim(ComboBox4.Text)
        EE(DATANO, 10) = Trim(TextBox10.Text)
        EE(DATANO, 11) = Trim(ComboBox5.Text)
        EE(DATANO, 12) = Trim(ComboBox3.Text)
        EE(DATANO, 13) = Trim(TextBox11.Text)
        EE(DATANO, 15) = DD(65, 2)
        ' Labels 36 and 37 are saved with the AF and AT suffixes added by KEKKAHYOJI.
        EE(DATANO, 16) = Trim(Label36.Text)
        EE(DATANO, 17) = Trim(Label37.Text)
        EE(DATANO, 18) = Trim(Label34.Text)
        EE(DATANO, 19) = Trim(Label35.Text)
        EE(DATANO, 20) = Trim(ComboBox8.Text)
        EE(DATANO, 21) = Trim(ComboBox9.Text)
        EE(DATANO, 22) = Trim(TextBox6.Text)
        EE(DATANO, 23) = Trim(ComboBox6.Text)
        EE(DATANO, 24) = Trim(ComboBox7.Text)
        EE(DATANO, 25) = Trim(TextBox13.Text)
        EE(DATANO, 26) = Trim(TextBox14.Text)
        ' KK and KKKAN are stored as text through CStr.
        EE(DATANO, 27) = CStr(KK)
        EE(DATANO, 28) = CStr(KKKAN)
        EE(DATANO, 32) = Trim(DD(52, 2))
        EE(DATANO, 33) = Trim(TextBox2.Text)
        EE(DATANO, 29) = Trim(Label19.Text)
        EE(DATANO, 30) = Trim(Label20.Text)
        EE(DATANO, 31) = Trim(Label24.Text)

        Exit Sub

' The handler closes file number 1 and dims the form to 70% opacity while the message is shown,
' then restores full opacity. EE may already hold part of the row at this point.
Err_hozon:
        FileClose(1)

        Me.Opacity = 0.7

        MsgBox("計算結果保存でエラーが発生しました。", MsgBoxStyle.Critical)

        Me.Opacity = 1

    End Sub

    ''' <summary>
    ''' Enter marks the form as ready and moves focus to Button1. Other keys pass through unchanged.
    ''' </summary>
    Private Sub ComboBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox11.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            StatusBar1.Panels(0).Text = "計算準備完了"
            Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' MenuItem79 and MenuItem80 are kept in the same checked state. Clicking either one flips both
    ''' and shows or hides the result group.
    ''' </summary>
    Private Sub MenuItem79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem79.Click

        If MenuItem79.Checked = True Then
            MenuItem79.Checked = False
            MenuItem80.Checked = False
            Call KEISANKEKKAOFF()

        ElseIf MenuItem79.Checked = False Then
            MenuItem79.Checked = True
            MenuItem80.Checked = True
            Call KEISANKEKKAON()
        End If

    End Sub

    ''' <summary>
    ''' Mirrors MenuItem79_Click, so the two menu entries behave identically.
    ''' </summary>
    Private Sub MenuItem80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem80.Click
        If MenuItem80.Checked = True Then
            MenuItem79.Checked = False
            MenuItem80.Checked = False
            Call KEISANKEKKAOFF()

        ElseIf MenuItem80.Checked = False Then
            MenuItem79.Checked = True
            MenuItem80.Checked = True
            Call KEISANKEKKAON()
        End If
    End Sub
    ''' <summary>
    ''' Showing results moves Label2 and ComboBox10 right and hides TextBox2, and KEISANKEKKAOFF
    ''' restores the other positions. If the layout changes, both routines must change together.
    ''' </summary>
    Private Sub KEISANKEKKAON()
        GroupBox4.Visible = True
        Label2.Location = New Point(300, 0)
        ComboBox10.Location = New Point(300, 24)
        TextBox2.Visible = False

    End Sub
    Private Sub KEISANKEKKAOFF()
        GroupBox4.Visible = False
        Label2.Location = New Point(186, 0)
        ComboBox10.Location = New Point(96, 24)
        TextBox2.Visible = True
    End Sub

    Private Sub ComboBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox6.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            StatusBar1.Panels(0).Text = "計算準備完了"
            Button1.Focus()
        End If
    End Sub

    Private Sub ComboBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox7.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            StatusBar1.Panels(0).Text = "計算準備完了"
            Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter here moves to the cable selection box ComboBox4 instead of Button1.
    ''' </summary>
    Private Sub ComboBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox8.KeyPress

        If e.KeyChar = Chr(Keys.Enter) Then
            ComboBox4.Focus()
        End If
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            StatusBar1.Panels(0).Text = "計算準備完了"
            Button1.Focus()
        End If
    End Sub

    Private Sub ComboBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox5.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            StatusBar1.Panels(0).Text = "計算準備完了"
            Button1.Focus()
        End If
    End Sub

    Private Sub ComboBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox12.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            StatusBar1.Panels(0).Text = "計算準備完了"
            Button1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The answer is held in the shared variable ret, and only Yes opens the manual through
    ''' TORISETU.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        StatusBar1.Panels(0).Text = "取扱い説明書を開きますか？"

        ret = MsgBox("取扱い説明書を開きますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "取扱い説明書を開く")

        If ret = vbYes Then
            TORISETU()

        End If
    End Sub

End Class
