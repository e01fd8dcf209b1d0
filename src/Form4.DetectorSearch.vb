' Looks up a detector entry by the name in ComboBox5 within the DD row range for the current
' KEISANMOOD, then sets the class radio buttons, the height and beam lists and the tinted type
' button from that row. KENSAKUKAISHI first runs MAGUCHIHOZON to narrow typed input and then
' validates three numeric fields. It then clears the outputs, searches, applies the type, and
' falls back to a mode default row when the name is empty. When SOUSA is "自動計算" it also starts the
' calculation for the current mode. Button5 to Button10 pick a type by hand and set KANCHIKI to
' the same strings the lookup uses, while Button2 recalculates without a lookup and Button3 starts
' one. The form-level i carries the matched row from the search loops into the smoke block that
' reads DD(i, 4) and DD(i, 5).
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

#Region " 　Ｗｉｎｄｏｗｓ　フォーム デザイナ生成コード "

    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button

#End Region
    ''' <summary>
    ''' Each parse attempt in KENSAKUKAISHI reassigns ABC, and there it only tests whether the text
    ''' converts.
    ''' </summary>
    Dim ABC As Long
    ''' <summary>
    ''' Read by row and column: column 1 is the entry name compared with ComboBox5, 2 the type kept
    ''' in KANCHIKI, 3 the class kept in SHUBETU, and 4 and 5 the height and beam texts for
    ''' ComboBox2 and ComboBox3.
    ''' </summary>
    Dim DD(,) As String
    Dim KANCHIKI As String
    Dim KEISANMOOD As String
    Dim SHUBETU As String
    Dim SOUSA As String
    Dim TAISHOU As String
    ''' <summary>
    ''' i is a form field rather than a loop local, so after a loop exits on a match it still holds
    ''' that row when the smoke block reads DD(i, 4) and DD(i, 5).
    ''' </summary>
    Dim i As Integer
    Private Sub KENSAKUKAISHI()
        ' Narrowing runs before the checks, so full-width digits such as "１２" become "12" and
        ' parse instead of raising the message.
        Call MAGUCHIHOZON()
        Try
            ' CLng throws on empty or non-numeric text but rounds decimals, so "12.5" passes as 12
            ' with no message.
            ABC = CLng(TextBox1.Text)
        Catch ex As Exception
            MsgBox("データNOは数字を入力して下さい。")
            With TextBox1
                .Text = ""
                .Focus()
            End With
            ' Each failed check clears and focuses its field and leaves before anything else
            ' changes, so the order TextBox1, ComboBox9, ComboBox10 decides which field is
            ' reported first.
            Exit Sub
        End Try
        Try
            ABC = CLng(ComboBox9.Text)
        Catch ex As Exception
            MsgBox("間口寸法は数字を入力して下さい。")
            With ComboBox9
                .Text = ""
                .Focus()
            End With
            Exit Sub
        End Try
        Try
            ABC = CLng(ComboBox10.Text)
        Catch ex As Exception
            MsgBox("奥行寸法は数字を入力して下さい。")
            With ComboBox10
                .Text = ""
                .Focus()
            End With
            Exit Sub
        End Try
        ' Outputs are blanked before the lookup, so a name that matches no row leaves ComboBox2
        ' and ComboBox3 empty rather than showing the previous entry's values.
        StatusBar1.Text = ""
        TextBox3.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        If KEISANMOOD = "A" Then
            ' Mode A searches rows 23 to 60, B searches 60 to 90, and C searches 90 to 105. With
            ' an empty selection, KANCHIKI and SHUBETU come from row 23 (A), 62 (B) or 92 (C).
            For i = 23 To 60
                ' With an empty name the match test below never succeeds, so the loop runs its
                ' whole range and sets no TAISHOU.
                If "" = Trim(ComboBox5.Text) Then KANCHIKI = Trim(DD(23, 2)) : SHUBETU = DD(23, 3)
                ' The typed text is compared untrimmed against a trimmed cell, so a name with
                ' leading or trailing spaces matches no row. The ranges share rows 60 and 90, so
                ' those rows can match in two modes.
                If ComboBox5.Text = Trim(DD(i, 1)) And Trim(ComboBox5.Text) <> "" Then
                    KANCHIKI = Trim(DD(i, 2))
                    ' SHUBETU is stored untrimmed, unlike KANCHIKI, so the class tests below need
                    ' the cell text to be exactly "1種", "2種", "3種" or "特種".
                    SHUBETU = DD(i, 3)
                    ComboBox2.Text = Trim(DD(i, 4))
                    ComboBox3.Text = Trim(DD(i, 5))

                    ' Exit For keeps i on the matched row, and when names repeat within a range
                    ' the first one wins.
                    TAISHOU = "OK"
                    Exit For
                End If
            Next
        End If
        If KEISANMOOD = "B" Then
            If "" = Trim(ComboBox5.Text) Then KANCHIKI = Trim(DD(62, 2)) : SHUBETU = DD(62, 3)
            For i = 60 To 90
                If ComboBox5.Text = Trim(DD(i, 1)) And Trim(ComboBox5.Text) <> "" Then
                    KANCHIKI = Trim(DD(i, 2))
                    SHUBETU = DD(i, 3)
                    ComboBox2.Text = Trim(DD(i, 4))
                    ComboBox3.Text = Trim(DD(i, 5))

                    TAISHOU = "OK"
                    Exit For
                End If
            Next
        End If
        If KEISANMOOD = "C" Then
            If "" = Trim(ComboBox5.Text) Then KANCHIKI = Trim(DD(92, 2)) : SHUBETU = DD(92, 3)
            For i = 90 To 105
                If ComboBox5.Text = Trim(DD(i, 1)) And Trim(ComboBox5.Text) <> "" Then
                    KANCHIKI = Trim(DD(i, 2))
                    SHUBETU = DD(i, 3)
                    ComboBox2.Text = Trim(DD(i, 4))
                    ComboBox3.Text = Trim(DD(i, 5))

                    TAISHOU = "OK"
                    Exit For
                End If
            Next
        End If

        ' If a typed name matched no row, SHUBETU keeps its value from the previous lookup, so the
        ' earlier class stays checked.
        If SHUBETU = "1種" Then
            RadioButton2.Checked = True
        ElseIf SHUBETU = "2種" Then
            RadioButton3.Checked = True
        ElseIf SHUBETU = "3種" Then
            RadioButton4.Checked = True
        ElseIf SHUBETU = "特種" Then
            RadioButton1.Checked = True
        End If
        ' The type strings differ, so at most one of these blocks runs, and an unrecognised
        ' KANCHIKI leaves the lists and buttons as they were.
        If (KANCHIKI = "煙感知器") Then
            With ComboBox2
                .Items.Clear()
                ' The smoke lists take their text from row i, the row the lookup stopped on,
                ' instead of the fixed defaults Button5_Click uses.
                .Text = Trim(DD(i, 4))
                .Items.Add("4m未満")
                .Items.Add("4m-15m未満")
                .Items.Add("15m-20m未満")
                .Items.Add("20m以上")
            End With
            With ComboBox3
                .Items.Clear()
                .Text = Trim(DD(i, 5))
                .Items.Add("梁なし")
                .Items.Add("0.6m未満")
                .Items.Add("0.6m-1m未満")
                .Items.Add("1m以上")
            End With
            Call ZENBUHYOUJI()
            Button5.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            GroupBox2.Visible = False
            RadioButton1.Visible = False
        End If

        If (KANCHIKI = "定温スポット") Then
            Call LISTHYOUJI()
            Call ZENBUHYOUJI()
            Button7.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            RadioButton4.Visible = False
        End If

        If (KANCHIKI = "定温防水スポット") Then
            Call LISTHYOUJI()
            Call ZENBUHYOUJI()
            Button8.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            RadioButton4.Visible = False
        End If

        If (KANCHIKI = "差動スポット") Then
            Call LISTHYOUJI()
            Call ZENBUHYOUJI()
            Button6.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            RadioButton1.Visible = False
            RadioButton4.Visible = False
        End If

        If (KANCHIKI = "補償スポット") Then
            Call LISTHYOUJI()
            Call ZENBUHYOUJI()
            Button9.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            RadioButton1.Visible = False
            RadioButton4.Visible = False
            ' This type checks RadioButton2 whatever class the row gave, overriding the choice
            ' made from SHUBETU above.
            RadioButton2.Checked = True
        End If

        If (KANCHIKI = "熱アナログ") Then
            Call LISTHYOUJI()
            Call ZENBUHYOUJI()
            Button10.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
            RadioButton1.Visible = False
            RadioButton2.Visible = False
            RadioButton3.Visible = False
            RadioButton4.Visible = False
            GroupBox3.Visible = False
        End If

        ' This default fill runs after the type blocks, so on an empty selection those blocks used
        ' only KANCHIKI and SHUBETU from the default row. Writing the entry name into ComboBox5
        ' lets the next lookup match it by name.
        If KEISANMOOD = "A" AndAlso "" = Trim(ComboBox5.Text) Then
            KANCHIKI = Trim(DD(23, 2))
            SHUBETU = DD(23, 3)
            ComboBox2.Text = Trim(DD(23, 4))
            ComboBox3.Text = Trim(DD(23, 5))
            ComboBox5.Text = Trim(DD(23, 1))
            TAISHOU = "OK"
        End If
        If KEISANMOOD = "B" AndAlso "" = Trim(ComboBox5.Text) Then
            KANCHIKI = Trim(DD(62, 2))
            SHUBETU = DD(62, 3)
            ComboBox2.Text = Trim(DD(62, 4))
            ComboBox3.Text = Trim(DD(62, 5))
            ComboBox5.Text = Trim(DD(62, 1))
            TAISHOU = "OK"
        End If
        If KEISANMOOD = "C" AndAlso "" = Trim(ComboBox5.Text) Then
            KANCHIKI = Trim(DD(92, 2))
            SHUBETU = DD(92, 3)
            ComboBox2.Text = Trim(DD(92, 4))
            ComboBox3.Text = Trim(DD(92, 5))
            ComboBox5.Text = Trim(DD(92, 1))
            TAISHOU = "OK"
        End If
        ' When SOUSA is "自動計算" a lookup goes straight on to the calculation for the current mode;
        ' otherwise the calculation runs from Button2.
        If SOUSA = "自動計算" Then
            If KEISANMOOD = "A" Then
                Call KEISANKAISHIA()
            ElseIf KEISANMOOD = "B" Then
                Call KEISANKAISHIB()
            ElseIf KEISANMOOD = "C" Then
                Call KEISANKAISHIC()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the smoke type by hand: four height bands up to 20m and beam bands split at 0.6m, then
    ''' ZENBUHYOUJI, the tint and KANCHIKI.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The lists are rebuilt only while the button is visible.
        If Button5.Visible = True Then
            With ComboBox2
                .Items.Clear()
                .Text = "4m未満"
                .Items.Add("4m未満")
                .Items.Add("4m-15m未満")
                .Items.Add("15m-20m未満")
                .Items.Add("20m以上")
            End With

            ' Modes A and C start the beam list at "梁なし" and mode B at "0.6m-1m未満"; any other mode
            ' leaves ComboBox3 as it was.
            If KEISANMOOD = "A" Or KEISANMOOD = "C" Then
                With ComboBox3
                    .Items.Clear()
                    .Text = "梁なし"
                    .Items.Add("梁なし")
                    .Items.Add("0.6m未満")
                    .Items.Add("0.6m-1m未満")
                    .Items.Add("1m以上")
                End With

            End If
            If KEISANMOOD = "B" Then
                With ComboBox3
                    .Items.Clear()
                    .Text = "0.6m-1m未満"
                    .Items.Add("梁なし")
                    .Items.Add("0.6m未満")
                    .Items.Add("0.6m-1m未満")
                    .Items.Add("1m以上")
                End With
            End If
        End If
        Call ZENBUHYOUJI()
        Button5.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        GroupBox2.Visible = False
        RadioButton1.Visible = False
        ' KANCHIKI is given the same text the lookup uses for this type, so a click and a lookup
        ' leave the same type behind.
        KANCHIKI = "煙感知器"
    End Sub

    ''' <summary>
    ''' Used by Button6 to Button10: the heat types get three height bands up to 8m and beam bands
    ''' split at 0.4m instead of 0.6m. As in Button5_Click, the beam default is "梁なし" for A and C
    ''' and "0.4m-1m未満" for B.
    ''' </summary>
    Private Sub COMBOHYOUJI()
        With ComboBox2
            .Items.Clear()
            .Text = "4m未満"
            .Items.Add("4m未満")
            .Items.Add("4m-8m未満")
            .Items.Add("8m以上")
        End With

        If KEISANMOOD = "A" Or KEISANMOOD = "C" Then
            With ComboBox3
                .Items.Clear()
                .Text = "梁なし"
                .Items.Add("梁なし")
                .Items.Add("0.4m未満")
                .Items.Add("0.4m-1m未満")
                .Items.Add("1m以上")
            End With

        End If
        If KEISANMOOD = "B" Then
            With ComboBox3
                .Items.Clear()
                .Text = "0.4m-1m未満"
                .Items.Add("梁なし")
                .Items.Add("0.4m未満")
                .Items.Add("0.4m-1m未満")
                .Items.Add("1m以上")
            End With
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If Button6.Visible = True Then
            Call COMBOHYOUJI()
        End If
        Call ZENBUHYOUJI()
        Button6.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        ' Hides the same class buttons as the 差動スポット branch of the lookup.
        RadioButton1.Visible = False
        RadioButton4.Visible = False
        KANCHIKI = "差動スポット"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If Button7.Visible = True Then
            Call COMBOHYOUJI()
        End If
        Call ZENBUHYOUJI()
        Button7.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        RadioButton4.Visible = False
        KANCHIKI = "定温スポット"
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Button8.Visible = True Then
            Call COMBOHYOUJI()
        End If
        Call ZENBUHYOUJI()
        Button8.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        RadioButton4.Visible = False
        KANCHIKI = "定温防水スポット"
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If Button9.Visible = True Then
            Call COMBOHYOUJI()
        End If
        Call ZENBUHYOUJI()
        Button9.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        RadioButton1.Visible = False
        ' RadioButton2 is left as it was here, so the class chosen earlier stays checked.
        RadioButton4.Visible = False
        KANCHIKI = "補償スポット"
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Button10.Visible = True Then
            Call COMBOHYOUJI()
        End If
        Call ZENBUHYOUJI()
        Button10.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
        GroupBox3.Visible = False
        KANCHIKI = "熱アナログ"
    End Sub

    ''' <summary>
    ''' Converts full-width characters in the four numeric fields to half-width with StrConv and
    ''' writes them back to the controls, then calls GAKUSHU, GAKUSHUA and GAKUSHUB in that order.
    ''' Button2_Click and KENSAKUKAISHI both run it before anything else.
    ''' </summary>
    Private Sub MAGUCHIHOZON()
        ComboBox9.Text = StrConv(ComboBox9.Text, VbStrConv.Narrow, 0)
        ComboBox10.Text = StrConv(ComboBox10.Text, VbStrConv.Narrow, 0)
        TextBox1.Text = StrConv(TextBox1.Text, VbStrConv.Narrow, 0)
        ComboBox12.Text = StrConv(ComboBox12.Text, VbStrConv.Narrow, 0)
        Call GAKUSHU()
        Call GAKUSHUA()
        Call GAKUSHUB()
    End Sub

    ''' <summary>
    ''' Recalculates for the current KEISANMOOD without a table lookup. Inputs are narrowed, but the
    ''' numeric checks of KENSAKUKAISHI do not run here. A mode other than A, B or C calculates
    ''' nothing.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call MAGUCHIHOZON()
        If KEISANMOOD = "A" Then
            Call KEISANKAISHIA()
        ElseIf KEISANMOOD = "B" Then
            Call KEISANKAISHIB()
        ElseIf KEISANMOOD = "C" Then
            Call KEISANKAISHIC()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call KENSAKUKAISHI()
    End Sub

    ''' <summary>
    ''' Height and beam lists for the heat types, as COMBOHYOUJI, but keeping the text the table
    ''' lookup put in.
    ''' </summary>
    Private Sub LISTHYOUJI()
        With ComboBox2
            .Items.Clear()
            .Items.Add("4m未満")
            .Items.Add("4m-8m未満")
            .Items.Add("8m以上")
        End With
        With ComboBox3
            .Items.Clear()
            .Items.Add("梁なし")
            .Items.Add("0.4m未満")
            .Items.Add("0.4m-1m未満")
            .Items.Add("1m以上")
        End With
    End Sub

End Class
