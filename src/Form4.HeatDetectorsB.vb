' Adds four detector-spacing routines to Form4. Three take a detector type, named in their
' messages as differential, fixed-temperature and compensation spot type, and the fourth,
' ANALOGKEISANB, takes none. Each reads the type and construction radio buttons into the shared
' fields SYUBETU and BOUKA and turns away types the detector does not offer. It then checks the
' two dimension combo boxes for a room under 3 m wide whose other side reaches a limit for that
' case; such input is cleared, SYORI is set to "ON" and the routine stops. Otherwise HANTEIRANB
' runs, MENSEKI is chosen from a table when TENJOU is below 8, and KEISANSYORIB runs last.
Partial Public Class Form4
    Inherits System.Windows.Forms.Form

    '----------------------- モジュール宣言 -----------------------------------
    '-----------------------------------------------------------------------------------
    Private Sub SADOUKEISANB()
        ' The combo box comparisons below turn text into numbers at run time, so blank or
        ' non-numeric text raises an error that lands at EXITB and KEISANSYORIB is never reached.
        On Error GoTo EXITB
        ' This message is shown whenever the narrow-room check sends the user away. It says a room
        ' with a frontage under 3 m must be worked out as a long, narrow room.
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"
        If RadioButton1.Checked = True Then
            MsgBox("差動スポット型感知器に特種はありません。", MsgBoxStyle.Exclamation)
        ElseIf RadioButton4.Checked = True Then
            MsgBox("差動スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only type 1 or type 2 can go on from here; with neither checked the routine stops before
        ' any shared field is written.
        If Not RadioButton2.Checked And Not RadioButton3.Checked Then
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' CH is set before any narrow-room exit, so it stays set even when the routine stops
        ' there.
        CH = "MIMAN"
        ' If neither construction button is checked, BOUKA keeps its earlier value. With no
        ' earlier value, none of the pairs below match, so both the narrow-room check and the area
        ' table are skipped.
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
        ' One side must be under 3 and the other at or above the limit for this pair: 15, 10, 13
        ' or 8. Both orders are tested, so either combo box may hold the short side. Example, type
        ' 1 with TAIKA: 2 and 16 gives 2 < 3 and 16 >= 15, so the input is cleared and the routine
        ' stops; 2 and 12 fails both tests and the calculation goes on.
        If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 15 Then
                ' On this exit, clearing the input and setting SYORI to "ON" are the only effects
                ' left behind; KEISANSYORIB is not called.
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 15 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        ElseIf SYUBETU = "NI" And BOUKA = "TAIKA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        ' TENJOU is read only after HANTEIRANB has run, so the area choice below uses whatever
        ' TENJOU holds after that call.
        HANTEIRANB()
        ' The area table applies only when TENJOU is below 8: type 1 gets 20 (TAIKA) or 15
        ' (SONOTA), and type 2 gets 15 or 10. At 8 or above, MENSEKI is not assigned here, so
        ' KEISANSYORIB sees the value it already held.
        If TENJOU < 8 Then
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                MENSEKI = 20
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 15
            End If
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 15
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 10
            End If
        End If
        ' This runs only after SYUBETU, BOUKA, CH and MENSEKI have been set above.
        KEISANSYORIB()
        Exit Sub
EXITB:
        ' The form is dimmed while the modal error box is open and returns to full opacity once it
        ' is closed; the routine then ends without calculating.
        Opacity = 0.6
        MsgBox("エラーが発生しました。SADOU_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1
    End Sub

    ''' <summary>
    ''' Unlike the other two typed routines, this one accepts RadioButton1 (SYUBETU "TOKU") and
    ''' leaves CH unwritten. Its narrow-room and area tables have six rows.
    ''' </summary>
    Private Sub TEIONKEISANB()
        On Error GoTo EXITB
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"
        ' Type 3 only gets a warning here; the guard below stops the routine when RadioButton1 to
        ' 3 are all unchecked.
        If RadioButton4.Checked = True Then
            MsgBox("定温スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
        End If
        If Not RadioButton2.Checked And Not RadioButton3.Checked AndAlso Not RadioButton1.Checked Then
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        Else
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
            ' The limits for the other side are: TOKU 13 or 8, ICHI 10 or 6, NI 10 or 6 (TAIKA or
            ' SONOTA). Example, type 1 with SONOTA: 2 and 6 gives 2 < 3 and 6 >= 6, so the user is
            ' sent to the narrow-room calculation.
            If SYUBETU = "TOKU" And BOUKA = "TAIKA" Then
                If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                ElseIf ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                End If
            ElseIf SYUBETU = "TOKU" And BOUKA = "SONOTA" Then
                If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                ElseIf ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                End If
            ElseIf SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                End If
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                If ComboBox9.Text < 3 And ComboBox10.Text >= 6 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                ElseIf ComboBox9.Text >= 6 And ComboBox10.Text < 3 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                End If
            ElseIf SYUBETU = "NI" And BOUKA = "TAIKA" Then
                If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                End If
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                If ComboBox9.Text < 3 And ComboBox10.Text >= 6 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                ElseIf ComboBox9.Text >= 6 And ComboBox10.Text < 3 Then
                    NYURYOKUCLIAR()
                    MsgBox(NAGAI, MsgBoxStyle.Information)
                    SYORI = "ON"
                    Exit Sub
                End If
            End If
            HANTEIRANB()
            ' When TENJOU is below 8, TOKU gets 15 or 10 and ICHI gets 13 or 8. Type 2 is handled
            ' below by switching to type 1.
            If TENJOU < 8 Then
                If SYUBETU = "TOKU" And BOUKA = "TAIKA" Then
                    MENSEKI = 15
                ElseIf SYUBETU = "TOKU" And BOUKA = "SONOTA" Then
                    MENSEKI = 10
                End If
                If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                    MENSEKI = 13
                ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                    MENSEKI = 8
                End If
                ' Below TENJOU 8, type 2 is switched on the form to RadioButton2 and the type-1
                ' area is used, with a message. SYUBETU itself stays "NI", so KEISANSYORIB
                ' receives "NI" together with the type-1 area.
                If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                    RadioButton2.Checked = True
                    RadioButton3.Checked = False
                    MENSEKI = 13
                    MsgBox("２種は小区画では使用できません。１種に変更しました。", MsgBoxStyle.Information)
                ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                    RadioButton2.Checked = True
                    RadioButton3.Checked = False
                    MENSEKI = 8
                    MsgBox("２種は小区画では使用できません。１種に変更しました。", MsgBoxStyle.Information)
                End If
            End If
            ' This call sits inside the Else, so it runs only when some type was chosen and no
            ' narrow-room exit happened.
            KEISANSYORIB()
        End If
        Exit Sub
EXITB:
        Opacity = 0.6
        MsgBox("エラーが発生しました。TEION_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1
    End Sub

    ''' <summary>
    ''' The checks, the narrow-room limits (15, 10, 13, 8) and the area table (20, 15, 15, 10) match
    ''' SADOUKEISANB. Only the messages naming the detector differ.
    ''' </summary>
    Private Sub HOSHOUKEISANB()
        On Error GoTo EXITB
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"
        If RadioButton1.Checked = True Then
            MsgBox("補償式スポット型感知器に特種はありません。", MsgBoxStyle.Exclamation)
        ElseIf RadioButton4.Checked = True Then
            MsgBox("補償式スポット型感知器に３種はありません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If Not RadioButton2.Checked And Not RadioButton3.Checked Then
            MsgBox("感知器の種別を選択して下さい。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' As in SADOUKEISANB, CH is written before the narrow-room check, so it persists through
        ' that early exit.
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
            If ComboBox9.Text < 3 And ComboBox10.Text >= 15 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 15 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 10 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 10 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        ElseIf SYUBETU = "NI" And BOUKA = "TAIKA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        HANTEIRANB()
        If TENJOU < 8 Then
            If SYUBETU = "ICHI" And BOUKA = "TAIKA" Then
                MENSEKI = 20
            ElseIf SYUBETU = "ICHI" And BOUKA = "SONOTA" Then
                MENSEKI = 15
            End If
            If SYUBETU = "NI" And BOUKA = "TAIKA" Then
                MENSEKI = 15
            ElseIf SYUBETU = "NI" And BOUKA = "SONOTA" Then
                MENSEKI = 10
            End If
        End If
        KEISANSYORIB()
        Exit Sub
EXITB:
        Opacity = 0.6
        MsgBox("エラーが発生しました。HOSHOU_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1
    End Sub

    ''' <summary>
    ''' This routine has no detector type. All four type buttons are cleared, and only BOUKA chooses
    ''' the narrow-room limit (13 TAIKA, 8 SONOTA) and the area (15 or 10). SYUBETU and CH are not
    ''' written, so KEISANSYORIB sees their earlier values.
    ''' </summary>
    Private Sub ANALOGKEISANB()
        On Error GoTo EXITB
        NAGAI = "間口が3m未満の部屋は細長い部屋にて計算して下さい。"
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False
        If RadioButton5.Checked = True Then
            BOUKA = "TAIKA"
        ElseIf RadioButton6.Checked = True Then
            BOUKA = "SONOTA"
        End If
        ' Example with TAIKA: 14 and 2 fails the first test but meets the second (14 >= 13 and 2 <
        ' 3), so the input is cleared and the routine stops.
        If BOUKA = "TAIKA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 13 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 13 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        ' With BOUKA unset, both blocks are skipped and the routine goes straight to HANTEIRANB.
        If BOUKA = "SONOTA" Then
            If ComboBox9.Text < 3 And ComboBox10.Text >= 8 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            ElseIf ComboBox9.Text >= 8 And ComboBox10.Text < 3 Then
                NYURYOKUCLIAR()
                MsgBox(NAGAI, MsgBoxStyle.Information)
                SYORI = "ON"
                Exit Sub
            End If
        End If
        HANTEIRANB()
        ' At TENJOU 8 or above, MENSEKI is left as it was before KEISANSYORIB runs.
        If TENJOU < 8 Then
            If BOUKA = "TAIKA" Then
                MENSEKI = 15
            End If
            If BOUKA = "SONOTA" Then
                MENSEKI = 10
            End If
        End If
        KEISANSYORIB()
        Exit Sub
EXITB:
        ' The form is dimmed only while the error box is open; nothing is calculated after an
        ' error.
        Opacity = 0.6
        MsgBox("エラーが発生しました。ANALOG_KEISAN", MsgBoxStyle.Critical)
        Opacity = 1
    End Sub
End Class
