' Sizes a cable from the form's load, voltage, run length and power factor, then shows the voltage
' drop in volts and percent together with a second drop estimate. KEISAN is the entry point. It
' validates the inputs, flags whether the user edited the drop volts or the drop percent, and sets
' the factors KKP, KK and KF. It then calls KEISANA, which computes the current II and the limit
' ZZ, and either scans rows STATO to OWARI for the first cable that fits or looks up the chosen
' cable, calling KEISANB for that row before KEKKAHYOJI and KEKKAHOZON. The methods share state
' through fields, and KEISANB also reads the loop variable ny at the row KEISAN stopped on. The
' remaining handlers open each combo box's list on entry and print the image in PictureBox1.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VBFixedString pads or cuts each string to 50 characters when it is written with the VB file
    ''' functions, so every record has the same length.
    ''' </summary>
    Structure DENATUDATA

        Dim age As Single
        <VBFixedString(50)> Dim ROOM As String
        <VBFixedString(50)> Dim DATAA As String
        <VBFixedString(50)> Dim DATAB As String
        <VBFixedString(50)> Dim DATAC As String
        <VBFixedString(50)> Dim DATAD As String
        <VBFixedString(50)> Dim DATAE As String
        <VBFixedString(50)> Dim DATAF As String
        <VBFixedString(50)> Dim DATAG As String
        <VBFixedString(50)> Dim DATAH As String
        <VBFixedString(50)> Dim DATAI As String

    End Structure

    Const SQRT3 As Single = 1.7320508
    ''' <summary>
    ''' STATO and OWARI bound the row scans in KEISAN, and KARIB is integer scratch for truncating
    ''' values to three decimals.
    ''' </summary>
    Dim STATO, OWARI, KAA, KARIB As Integer
    ''' <summary>
    ''' Shared by KEISAN, KEISANA and KEISANB, so values persist between runs. KARI is reused as
    ''' scratch for several unrelated results.
    ''' </summary>
    Dim KKP, KA, KARI, KFA, ZZ, II, SINS, PASENT, eKAN, eKANA, PASENTKAN, PASENTKANA, KOUKALITU, KOUKALITUV, HENKOUE As Single
    Dim KEISANMOOD, ZZA As String

    Private Sub KEISAN()
        ' Each helper has its own handler, so an error inside KEISANA or KEISANB is reported there
        ' and KEISAN carries on.
        On Error GoTo L1

        ' Clearing the flags on each run stops an earlier edit from changing this result.
        KEISANMOOD = ""
        JOKENA = ""
        JOKENB = ""
        JOKENC = ""
        HENKOUE = 0
        Label36.Text = ""
        Label37.Text = ""

        If ComboBox11.Text = "" Then
            MsgBox("負荷を入力して下さい。", MsgBoxStyle.Question)
            Exit Sub
        End If

        ' If either DD(63, 2) or DD(64, 2) is empty and no cable is chosen, the run stops before
        ' any field is changed.
        If DD(63, 2) = "" And ComboBox4.Text = "" Then
            MsgBox("ケーブルを選択してください。", MsgBoxStyle.Question)
            Exit Sub
        End If
        If DD(64, 2) = "" And ComboBox4.Text = "" Then
            MsgBox("ケーブルを選択してください。", MsgBoxStyle.Question)
            Exit Sub
        End If

        If Label27.Text = "DC2W" Then
            DD(5, 5) = "1"
            Label10.Visible = False
            ComboBox12.Text = ""
            ComboBox12.Visible = False
        End If

        SETTEICHEK()

        ' An edit is detected only when both boxes hold text and one differs from the stored EE
        ' value.
        If ComboBox6.Text <> "" And ComboBox7.Text <> "" Then

            If EE(DATANO, 23) <> Trim(ComboBox6.Text) Then    '2012mae
                JOKENB = "変更"
            End If

            If EE(DATANO, 24) <> Trim(ComboBox7.Text) Then
                JOKENC = "変更"
            End If

            ' Both drop values cannot drive the size search at once, so the run stops and shows
            ' the before and after values.
            If JOKENB = "変更" And JOKENC = "変更" Then
                TextBox2.Text = "変更前" + "=" + EE(DATANO, 23) + "*変更後=" + Trim(ComboBox6.Text) + "*" + vbCrLf + "変更前" + "=" + EE(DATANO, 24) + "*変更後=" + Trim(ComboBox7.Text) + "*"
                MsgBox("降下電圧と降下率を同時に変更できません。", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

        End If


        If JOKENC = "変更" Then
            ' A percent edit becomes volts, for example 2 % of 200 V gives 4 V.
            HENKOUE = Val(ComboBox1.Text) * Val(ComboBox7.Text) / 100

            KEISANMOOD = "電圧降下率指定で再計算しました。"

        ElseIf JOKENB = "変更" Then
            HENKOUE = Val(ComboBox6.Text)
            KEISANMOOD = "降下電圧指定で再計算しました。"

        End If

        GAKUSHUA()
        GAKUSHUB()
        GAKUSHUC()
        GAKUSHUD()

        ' Resetting KF to 1 means derating applies only when the fireproof branch below sets it.
        KF = 1
        ' KKP divides the load in KEISANA. If Label27 matches none of these rows, KKP keeps its
        ' previous value.
        If Label27.Text = DD(3, 2) Then

            KKP = SQRT3
        ElseIf Label27.Text = DD(3, 3) Then
            KKP = 1
        ElseIf Label27.Text = DD(3, 4) Then
            KKP = 1
        ElseIf Label27.Text = DD(3, 5) Then
            KKP = 1
        ElseIf Label27.Text = DD(3, 6) Then
            KKP = SQRT3
        End If

        ' KK multiplies the drop in KEISANA and KEISANB. It is 2 for the DD(3, 4) and DD(3, 5)
        ' systems, for a go-and-return pair.
        If Label27.Text = DD(3, 2) Then

            KK = SQRT3
        ElseIf Label27.Text = DD(3, 3) Then
            KK = 1
        ElseIf Label27.Text = DD(3, 4) Then
            KK = 2
        ElseIf Label27.Text = DD(3, 5) Then
            KK = 2
        ElseIf Label27.Text = DD(3, 6) Then
            KK = SQRT3
        End If


        SHOKIDENATU()


        ' An empty power factor is filled with the default for the wiring system.
        If ComboBox12.Text = "" Then

            If Label27.Text = "3φ3W" Then
                ComboBox12.Text = DD(5, 2)
            ElseIf Label27.Text = "1φ3W" Then
                ComboBox12.Text = DD(5, 3)
            ElseIf Label27.Text = "1φ2W" Then
                ComboBox12.Text = DD(5, 4)
            ElseIf Label27.Text = "DC2W" Then
                ComboBox12.Text = DD(5, 5)
            ElseIf Label27.Text = "3φ4W" Then
                ComboBox12.Text = DD(5, 6)
            End If
        End If


        If Trim(ComboBox3.Text) = "" Then
            ComboBox3.Text = Val(DD(74, 2))
        End If
        KAA = Len(ComboBox3.Text)

        If DD(52, 2) = "耐火" And DD(57, 2) = "保護なし" Then

            If Trim(ComboBox9.Text) = "" Then

                ComboBox9.Text = Val(DD(58, 2))

            End If

            If Trim(ComboBox8.Text) = "" Then
                ' Takes the first bracket in row 33 that is not below the run length. For example,
                ' with a run of 50 and 20 in row 34 of that bracket, ComboBox8 becomes 10.
                For nx = 2 To 9
                    If Val(ComboBox3.Text) <= Val(DD(33, nx)) Then
                        ComboBox8.Text = Val(ComboBox3.Text) * Val(DD(34, nx)) / 100

                        Exit For

                    End If
                Next
            End If

            ' Linear in ComboBox9: 400 gives 2.49 and 500 gives 2.885.
            KA = 2.49 + (Val(ComboBox9.Text) - 400) / 100 * 0.395

            ' Truncated to two decimals. Run 50, ComboBox8 10 and KA 2.49 give 1 + 10 × 1.49 / 50
            ' = 1.298, so KF is 1.29.
            KARI = 1 - Val(ComboBox8.Text) * (1 - KA) / Val(ComboBox3.Text)
            KFA = Int(KARI * 100)
            KF = KFA / 100

            TextBox6.Text = KF
        End If

        ' Exposed protection forces KF = 1, shows 0 in both derating inputs and clears the KF box.
        If DD(57, 2) = "露出保護" Then
            ComboBox9.Text = 0
            ComboBox8.Text = 0
            KF = 1
            TextBox6.Text = ""

        End If

        ' ComboBox5 is the multiplier KEISANB applies to the length column for RACK or PIPE.
        If ComboBox5.Text = "" And DD(65, 2) = "RACK" Then
            ComboBox5.Text = DD(67, 2)
        ElseIf ComboBox5.Text = "" And DD(65, 2) = "PIPE" Then
            ComboBox5.Text = DD(68, 2)
        End If


        ' After a drop edit the chosen cable is cleared, so the search picks a size that meets the
        ' edited target.
        If JOKENB = "変更" Or JOKENC = "変更" Then
            ComboBox4.Text = ""
        End If

        ' Rows are scanned in order, and the first whose value is at most ZZ is chosen. If none
        ' qualifies, no cable is set and KEISANB does not run, but the results are still shown and
        ' saved.
        If Trim(ComboBox4.Text) = "" Then

            KEISANA()

            ' The Exit For after KEISANB keeps ny on the matched row, because KEISANB reads DD(ny,
            ' ...).
            For ny = STATO To OWARI

                ' Truncated, not rounded, to three decimals, so 0.12345 becomes 0.123. Column 7 is
                ' the 50 Hz impedance, column 10 the 60 Hz one.
                If Trim(DD(51, 2)) = "60" Then
                    KARIB = Int(Val(DD(ny, 10)) * 1000)
                Else
                    KARIB = Int(Val(DD(ny, 7)) * 1000)
                End If
                KARI = KARIB / 1000


                ' A frequency other than 50 or 60 matches neither branch, so nothing is selected.
                If Trim(DD(51, 2)) = "50" Then

                    If KARI = 0 Then
                        MsgBox("負荷が大きい為電線サイズを上げて再度計算して下さい。-1A", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    If ZZ >= KARI Then

                        ' Label19 and Label20 feed the KW formula in KEISANB.
                        Label19.Text = Val(DD(ny, 5))
                        Label20.Text = Val(DD(ny, 6))

                        ComboBox4.Text = Trim(DD(ny, 1))

                        KEISANB()
                        Exit For

                    End If

                ElseIf Trim(DD(51, 2)) = "60" Then

                    If KARI = 0 Then
                        MsgBox("負荷が大きい為電線サイズを上げて再度計算して下さい。-1D", MsgBoxStyle.Exclamation)
                        Exit Sub
                    End If

                    If ZZ >= KARI Then

                        Label19.Text = Val(DD(ny, 8))
                        Label20.Text = Val(DD(ny, 9))

                        ComboBox4.Text = Trim(DD(ny, 1))

                        KEISANB()
                        Exit For

                    End If

                End If

            Next
        ElseIf Trim(ComboBox4.Text) <> "" Then

            ' KEISANA still runs so that II and ZZ are current. The match below compares the
            ' untrimmed box text with the trimmed column 1.
            KEISANA()
            If Trim(DD(51, 2)) = "50" Then

                For ny = STATO To OWARI

                    If ComboBox4.Text = Trim(DD(ny, 1)) Then

                        Label19.Text = Val(DD(ny, 5))
                        Label20.Text = Val(DD(ny, 6))

                        ComboBox4.Text = Trim(DD(ny, 1))

                        KEISANB()
                        Exit For
                    End If
                Next

            End If

            If Trim(DD(51, 2)) = "60" Then

                For ny = STATO To OWARI

                    If ComboBox4.Text = Trim(DD(ny, 1)) Then

                        Label19.Text = Val(DD(ny, 8))
                        Label20.Text = Val(DD(ny, 9))

                        ComboBox4.Text = Trim(DD(ny, 1))


                        KEISANB()
                        Exit For
                    End If
                Next



            End If



        End If


        ' Results are shown and saved on both paths.
        KEKKAHYOJI()

        KEKKAHOZON()

        TextBox2.Text = KEISANMOOD
        StatusBar1.Panels(0).Text = "条件を変更再計算出来ます。"

        Exit Sub

L1:
        ' Closes file number 1 and dims the form while the message is shown.
        FileClose(1)
        Me.Opacity = 0.7
        MsgBox("一般計算開始でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1

    End Sub

    Private Sub KEISANA()
        On Error GoTo L1

        ' Example: 10 kW, KKP √3, 200 V and power factor 0.8 give 10000 / 277.13 = 36.084,
        ' truncated to 36.08 A.
        If DD(73, 2) = "KW" Then
            II = Val(ComboBox11.Text) * 1000 / (KKP * Val(ComboBox1.Text) * Val(ComboBox12.Text))

            KARI = Int(II * 100)
            II = KARI / 100
            TextBox11.Text = II

        ElseIf DD(73, 2) = "KVA" Then
            II = Val(ComboBox11.Text) * 1000 / (KKP * Val(ComboBox1.Text))
            KARI = Int(II * 100)
            II = KARI / 100
            TextBox11.Text = II

        ElseIf DD(73, 2) = "A" Then

            ' Amps are taken as entered, without truncation.
            II = Val(ComboBox11.Text)
            TextBox11.Text = II
        End If


        ' An edited drop replaces the table limit.
        If JOKENB = "変更" Or JOKENC = "変更" Then
            KOUKALITU = HENKOUE
        ElseIf DD(60, 2) = "自家用" Then
            For nx = 2 To 10


                If Val(ComboBox3.Text) <= Val(DD(30, nx)) Then
                    KOUKALITUV = Val(DD(31, nx))
                    KOUKALITU = KOUKALITUV * Val(ComboBox1.Text) / 100
                    Exit For
                End If

            Next

        ElseIf DD(60, 2) = "東電" Then
            For nx = 2 To 10


                If Val(ComboBox3.Text) <= Val(DD(30, nx)) Then
                    KOUKALITUV = Val(DD(32, nx))
                    KOUKALITU = KOUKALITUV * Val(ComboBox1.Text) / 100
                    Exit For
                End If

            Next

        End If

        ' Turns the allowed drop into a limit that the size search compares with table column 7
        ' (column 10 at 60 Hz).
        ' Example: 4 V allowed, KK √3, run 50, current 36.08 gives 4000 / (1.732 × 50 × 36.08) ≈
        ' 1.28.
        ZZ = KOUKALITU * 1000 / (KK * Val(ComboBox3.Text) * TextBox11.Text)

        ' KEISAN scans STATO to OWARI only after this call returns.
        STATOOWARI()

        Exit Sub

L1:
        FileClose(1)
        Me.Opacity = 0.7
        MsgBox("一般計算開始-Bでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Depends on ny, Label19, Label20, II, KK and KF having been set by KEISAN and KEISANA.
    ''' </summary>
    Private Sub KEISANB()
        On Error GoTo L0


        If DD(65, 2) = "RACK" Then
            ' ComboBox5.Text is converted implicitly, so a non-numeric value raises an error that
            ' goes to L0.
            TextBox10.Text = Val(DD(ny, 4)) * ComboBox5.Text
        ElseIf DD(65, 2) = "PIPE" Then
            TextBox10.Text = Val(DD(ny, 3)) * ComboBox5.Text
        End If

        If DD(51, 2) = "50" Then
            ' Label24 shows the column value cut to six characters.
            ZZA = Strings.Left(DD(ny, 7), 6)
        ElseIf DD(51, 2) = "60" Then
            ZZA = Strings.Left(DD(ny, 10), 6)
        End If

        Label24.Text = Val(ZZA)

        If DD(73, 2) = "KW" Then

            ' SINS is the sine in percent, for example power factor 0.8 gives 60, and it is
            ' divided by 100 again below.
            SINS = Math.Sqrt(1 - ComboBox12.Text * ComboBox12.Text) * 100 '602 ５２＊１００

            ComboBox6.Text = 0.001 * KK * (KF * Val(Label19.Text) * Val(ComboBox12.Text) + Val(Label20.Text) * SINS / 100) * II * Val(ComboBox3.Text)

            ' Truncates the drop to three decimals, so 4.1236 becomes 4.123.
            KARIB = Int(ComboBox6.Text * 1000)
            ComboBox6.Text = KARIB / 1000

        ElseIf DD(73, 2) = "KVA" Then
            ComboBox6.Text = 0.001 * KK * KF * Val(Label24.Text) * II * Val(ComboBox3.Text)
            KARIB = Int(ComboBox6.Text * 1000)
            ComboBox6.Text = KARIB / 1000

        ElseIf DD(73, 2) = "A" Then


            SINS = Math.Sqrt(1 - ComboBox12.Text * ComboBox12.Text) * 100 '602 ５２＊１００

            ComboBox6.Text = 0.001 * KK * KF * Val(Label24.Text) * II * Val(ComboBox3.Text)
            KARIB = Int(ComboBox6.Text * 1000)
            ComboBox6.Text = KARIB / 1000

        End If

        ' Percent is truncated to two decimals: 4.123 V at 200 V gives 2.0615, shown as 2.06.
        PASENT = Val(ComboBox6.Text) * 100 / Val(ComboBox1.Text)
        ComboBox7.Text = Int(PASENT * 100)
        ComboBox7.Text = ComboBox7.Text / 100

        ' If Label27 matches none of these rows, KKKAN keeps its previous value.
        If Label27.Text = DD(3, 2) Then
            KKKAN = 30.8

        ElseIf Label27.Text = DD(3, 3) Then
            KKKAN = 17.8
        ElseIf Label27.Text = DD(3, 4) Then
            KKKAN = 35.6
        ElseIf Label27.Text = DD(3, 5) Then
            KKKAN = 35.6
        ElseIf Label27.Text = DD(3, 6) Then
            KKKAN = 17.8
        End If


        ' Example: KKKAN 30.8, run 50, 36.08 A and DD(ny, 2) 22 give 2.5256, shown as 2.52 V and
        ' 1.26 % at 200 V.
        eKAN = KKKAN * Val(ComboBox3.Text) * II / (1000 * Val(DD(ny, 2)))

        eKANA = Int(eKAN * 100)
        TextBox13.Text = eKANA / 100

        PASENTKAN = eKAN * 100 / Val(ComboBox1.Text)

        PASENTKANA = Int(PASENTKAN * 100)
        TextBox14.Text = PASENTKANA / 100

        Exit Sub

L0:
        ' Closes file number 1 and dims the form while the message is shown.
        FileClose(1)
        Me.Opacity = 0.7
        MsgBox("一般計算開始-Aでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1

    End Sub


    ''' <summary>
    ''' Each Enter handler opens the list as soon as the box gets focus.
    ''' </summary>
    Private Sub ComboBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Enter
        ComboBox1.DroppedDown = True
    End Sub

    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        ComboBox3.DroppedDown = True
    End Sub

    Private Sub ComboBox4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.Enter

        ComboBox4.DroppedDown = True
    End Sub


    Private Sub ComboBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.Enter
        ComboBox5.DroppedDown = True
    End Sub

    Private Sub ComboBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.Enter
        ComboBox6.DroppedDown = True
    End Sub

    Private Sub ComboBox7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.Enter
        ComboBox7.DroppedDown = True
    End Sub

    Private Sub ComboBox8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.Enter
        ComboBox8.DroppedDown = True
    End Sub

    Private Sub ComboBox9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.Enter
        ComboBox9.DroppedDown = True
    End Sub

    Private Sub ComboBox10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox10.Enter
        ComboBox10.DroppedDown = True
    End Sub

    Private Sub ComboBox11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox11.Enter
        ComboBox11.DroppedDown = True
    End Sub

    Private Sub ComboBox12_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox12.Enter
        ComboBox12.DroppedDown = True
    End Sub

    Private Sub ComboBox13_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox13.Enter
        ComboBox13.DroppedDown = True
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' HasMorePages is never set, so exactly one page is printed, with the image placed at 50,
        ' 50.
        e.Graphics.DrawImage(PictureBox1.Image, New Point(50, 50))
    End Sub

    Private Sub INSATU()

        PrintDialog1.Document = PrintDocument1

        ' Prints only when the dialog returns OK.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then PrintDocument1.Print()

    End Sub

    ''' <summary>
    ''' Both menu items share the same print path.
    ''' </summary>
    Private Sub MenuItem139_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem139.Click
        INSATU()
    End Sub

    Private Sub MenuItem138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem138.Click
        INSATU()
    End Sub

End Class
