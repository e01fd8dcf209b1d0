' Menu, button and key handlers for a voltage-drop calculation form, all working through the
' shared DD table and a set of screen controls. The load-type menu items copy one DD column into
' the inputs, and the pipe and rack items switch the diagram and the stored mode in DD(65, 2).
' KULIA hides the input controls to show a formula image, and KURIA restores them, with Button14's
' caption recording which state the screen is in. TUGINOKEISAN starts a new entry, KEISAN computes
' it, and the Enter key moves focus through the inputs in a fixed order. Closing the form
' auto-saves first and then offers an Excel export.
Option Strict Off
Option Explicit On
Partial Public Class Form3
	Inherits System.Windows.Forms.Form
	'クリックした座標を保存する配列
	Dim JOKENA, JOKENB, JOKENC As String
	''' <summary>
	''' When this equals 耐火, Enter in ComboBox3 jumps to ComboBox8 instead of ComboBox4.
	''' </summary>
	Dim MEMOB As String
	''' <summary>
	''' Records which picture PictureBox1 shows (配管図, ラック図 or 計算式), and KULIA picks Button14's
	''' caption from it.
	''' </summary>
	Dim MEMOG As String
	''' <summary>
	''' Row index into EE that ComboBox10's Enter handler writes to.
	''' </summary>
	Dim DATANO As Integer
	''' <summary>
	''' Holds the MsgBox result in Form3_Closing.
	''' </summary>
	Dim ret As Integer
	Dim KF As Single

	Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
	Friend WithEvents Button14 As System.Windows.Forms.Button
	Friend WithEvents Button15 As System.Windows.Forms.Button
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox

#Region "クリア画面"
	''' <summary>
	''' Each handler from here to MenuItem22 loads one DD column into the inputs: row 3 becomes both
	''' DD(2, 2) and Label27, row 4 goes to ComboBox1, row 5 to ComboBox12 and row 8 to ComboBox5.
	''' This one reads column 2, and the next handlers read columns 3, 4, 6 and 5.
	''' </summary>
	Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
		ComboBox12.Text = ""
		' ComboBox12 is shown here, but the check at the end hides it again whenever Label9 reads
		' 負荷(KVA) or 負荷(A).
		ComboBox12.Visible = True
		DD(2, 2) = DD(3, 2)
		Label27.Text = DD(3, 2)
		ComboBox1.Text = DD(4, 2)
		ComboBox12.Text = DD(5, 2)
		ComboBox5.Text = DD(8, 2)

		MOODOFF()
		MenuItem18.Checked = True

		'「負荷(KVA),負荷(A)」のテキストは表示されていれば非表示
		If Label9.Text = "負荷(KVA)" Or Label9.Text = "負荷(A)" Then
			Label10.Visible = False
			ComboBox12.Visible = False
		End If
	End Sub
	Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
		ComboBox12.Text = ""
		ComboBox12.Visible = True
		DD(2, 2) = DD(3, 3)
		Label27.Text = DD(3, 3)
		ComboBox1.Text = DD(4, 3)
		ComboBox12.Text = DD(5, 3)
		ComboBox5.Text = DD(8, 3)

		MOODOFF()
		MenuItem19.Checked = True

		'「負荷(KVA),負荷(A)」のテキストは表示されていれば非表示
		If Label9.Text = "負荷(KVA)" Or Label9.Text = "負荷(A)" Then
			Label10.Visible = False
			ComboBox12.Visible = False
		End If
	End Sub
	Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
		ComboBox12.Text = ""
		ComboBox12.Visible = True
		DD(2, 2) = DD(3, 4)
		Label27.Text = DD(3, 4)
		ComboBox1.Text = DD(4, 4)
		ComboBox12.Text = DD(5, 4)
		ComboBox5.Text = DD(8, 4)

		MOODOFF()
		MenuItem20.Checked = True

		'「負荷(KVA),負荷(A)」のテキストは表示されていれば非表示
		If Label9.Text = "負荷(KVA)" Or Label9.Text = "負荷(A)" Then
			Label10.Visible = False
			ComboBox12.Visible = False
		End If
	End Sub
	Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
		' Unlike the three handlers above, this one shows Label10 first, so the label comes back
		' even after MenuItem22 hid it. The closing check can still hide it.
		Label10.Visible = True
		ComboBox12.Text = ""
		ComboBox12.Visible = True
		DD(2, 2) = DD(3, 6)
		Label27.Text = DD(3, 6)
		ComboBox1.Text = DD(4, 6)
		ComboBox12.Text = DD(5, 6)
		ComboBox5.Text = DD(8, 6)

		MOODOFF()
		MenuItem21.Checked = True

		'「負荷(KVA),負荷(A)」のテキストは表示されていれば非表示
		If Label9.Text = "負荷(KVA)" Or Label9.Text = "負荷(A)" Then
			Label10.Visible = False
			ComboBox12.Visible = False
		End If
	End Sub
	Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
		' A KW setting becomes KVA for this load type, and Label9 is relabelled to match. Any
		' other unit is left as it is.
		If DD(73, 2) = "KW" Then
			DD(73, 2) = "KVA"
			Label9.Text = "負荷(KVA)"
		End If

		Label10.Visible = False
		ComboBox12.Text = ""
		' ComboBox12 is hidden and left empty, and row 5 of column 5 is never read, so this load
		' type takes no value in that box.
		ComboBox12.Visible = False
		DD(2, 2) = DD(3, 5)
		Label27.Text = DD(3, 5)
		ComboBox1.Text = DD(4, 5)
		ComboBox5.Text = DD(8, 5)

		MOODOFF()
		MenuItem22.Checked = True

		'「負荷(KVA),負荷(A)」のテキストは表示されていれば非表示
		If Label9.Text = "負荷(KVA)" Or Label9.Text = "負荷(A)" Then
			Label10.Visible = False
			ComboBox12.Visible = False
		End If
	End Sub
#End Region

#Region "終了処理"
	Private Sub Form3_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' This is set before JIDOUHOZON, so the saved copy of DD(57, 2) is always "露出保護", whatever
		' value it held while the form was in use. Cancel below gives the form its value back.
		Dim HOGO As String = DD(57, 2)
		DD(57, 2) = "露出保護"

		Call JIDOUHOZON()
		StatusBar1.Panels(1).Text = "自動保存完了"
		' The form is dimmed while the dialog is up, and every branch below sets Opacity back to
		' 1.
		Me.Opacity = 0.7
		' DefaultButton2 makes No the default answer. Yes exports and then lets the close go
		' ahead, No closes without exporting, and Cancel keeps the form open. The auto-save above
		' has already run in all three cases.
		ret = MsgBox("計算結果をエクセルに出力しますか？", _
		MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel, _
		"エクセルに出力")

		If ret = MsgBoxResult.Yes Then
			Call EXCELOUT()
			Me.Opacity = 1

		ElseIf ret = MsgBoxResult.Cancel Then
			e.Cancel = True 'フォームを閉じない
			DD(57, 2) = HOGO
			Me.Opacity = 1

		Else
			Me.Opacity = 1
			'終了
			Exit Sub
		End If

		Me.Opacity = 1
	End Sub
	Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
		Me.Close()
	End Sub
#End Region

#Region "表示非表示"
	''' <summary>
	''' Hides the input and result controls so PictureBox1 has the space to show a formula picture.
	''' Callers set MEMOG first. A 計算式 value turns Button14 into a close button, and the two drawing
	''' values make it a clear button. Any other value leaves the caption as it was.
	''' </summary>
	Private Sub KULIA()

		' The old image is released before the controls are hidden.
		PictureBox1.Image = Nothing 'メモリが掛かるので先に掛ける

		PictureBox4.Visible = False

		ComboBox1.Visible = False
		ComboBox3.Visible = False
		ComboBox4.Visible = False
		ComboBox5.Visible = False
		ComboBox8.Visible = False
		ComboBox9.Visible = False
		ComboBox11.Visible = False
		ComboBox12.Visible = False

		Label36.Visible = False
		Label37.Visible = False
		Label34.Visible = False
		Label35.Visible = False
		Label4.Visible = False
		Label5.Visible = False
		Label6.Visible = False
		Label7.Visible = False
		Label8.Visible = False
		Label9.Visible = False
		Label10.Visible = False
		Label11.Visible = False
		Label21.Visible = False
		Label22.Visible = False
		Label23.Visible = False
		Label25.Visible = False
		Label27.Visible = False

		Button14.Visible = True
		If MEMOG = "配管図" Or MEMOG = "ラック図" Then
			Button14.Text = "クリアー"
		ElseIf MEMOG = "計算式" Then
			Button14.Text = "閉じる"
		End If
	End Sub
	Private Sub MenuItem83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem83.Click
		Call KURIA()
	End Sub
	Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
		Call KURIA()
	End Sub
	''' <summary>
	''' Shows the standard input controls again. It then either clears the inputs or, when coming
	''' back from a formula view, starts a new entry through TUGINOKEISAN. The diagram and window
	''' title are chosen from DD(65, 2), and the extra controls are shown only for the
	''' fire-resistant, unprotected case.
	''' </summary>
	Private Sub KURIA()
		PictureBox1.Image = Nothing

		ComboBox1.Visible = True
		ComboBox3.Visible = True
		ComboBox4.Visible = True
		ComboBox5.Visible = True
		ComboBox11.Visible = True
		ComboBox12.Visible = True

		Label6.Visible = True
		Label7.Visible = True
		Label8.Visible = True
		Label9.Visible = True
		Label10.Visible = True
		Label27.Visible = True

		' Tested before the RACK and PIPE branch below sets 「クリアー」. The clear branch empties only
		' the inputs. It leaves the result boxes to TUGINOKEISAN, whose own KURIA then clears.
		If Button14.Text = "クリアー" Then
			ComboBox3.Text = ""
			ComboBox4.Text = ""
			ComboBox8.Text = ""
			ComboBox9.Text = ""
			ComboBox11.Text = ""
		ElseIf Button14.Text = "閉じる" Then
			' The caption changes before TUGINOKEISAN runs, so the KURIA call nested inside it
			' takes the clear branch instead of entering this one again.
			Button14.Text = "クリアー"
			Call TUGINOKEISAN()
			' TUGINOKEISAN hides these labels, so they are shown again once it returns.
			Label36.Visible = True
			Label37.Visible = True
			Label34.Visible = True
			Label35.Visible = True
			Label5.Visible = True
		End If

		If DD(65, 2) = "RACK" Then
			Me.Text = "電圧降下計算・ラック by jaldavex(有)"
			PictureBox1.Image = Nothing
			PictureBox1.Image = PictureBox3.Image
			Button14.Text = "クリアー"

		ElseIf DD(65, 2) = "PIPE" Then
			Me.Text = "電圧降下計算・配管 by jaldavex(有)"
			PictureBox1.Image = Nothing
			PictureBox1.Image = PictureBox2.Image
			Button14.Text = "クリアー"
		End If

		' The extra inputs (ComboBox8, ComboBox9, TextBox6 and their labels) appear only when
		' DD(52, 2) is 耐火 and DD(57, 2) is 保護なし. KULIA leaves them hidden in every other case.
		If DD(52, 2) = "耐火" And DD(57, 2) = "保護なし" Then
			ComboBox8.Visible = True
			ComboBox9.Visible = True

			Label23.Visible = True
			Label25.Visible = True
			Label31.Visible = True
			Label32.Visible = True
			TextBox6.Visible = True
		End If

		'「負荷(KVA),負荷(A)」のテキストは表示されていれば非表示
		If DD(73, 2) = "KVA" Or DD(73, 2) = "A" Then
			Label10.Visible = False
			ComboBox12.Visible = False
		End If

	End Sub
	Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
		' MEMOG is set before KULIA runs, so Button14 reads 閉じる and a later press goes through
		' KURIA's close branch. The other formula views below follow the same order.
		MEMOG = "計算式"
		Call KULIA()
		Me.Text = "電圧降下計算・耐火近似式を表示 by jaldavex(有)"
		PictureBox1.Image = PictureBox6.Image
		MsgBox("耐火ケーブルの計算でも通常は黒文字で書かれた式で計算します。" & vbCrLf & vbCrLf & _
		"赤文字で書かれた式はケーブルが直接炎に曝される場合のみです。" & vbCrLf & vbCrLf & _
		"したがって通常は「KF=1」です。", MsgBoxStyle.Information)
	End Sub
	Private Sub MenuItem40_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
		MEMOG = "計算式"
		Call KULIA()
		Me.Text = "電圧降下計算・簡略式を表示 by jaldavex(有)"
		PictureBox1.Image = PictureBox8.Image
		MsgBox("この計算式は誤差が大きいので実用的ではありません。" & vbCrLf & vbCrLf & _
		"どの位違うか参考のために計算します。", _
		MsgBoxStyle.Information, Nothing)
	End Sub
	Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
		MEMOG = "計算式"
		Call KULIA()
		Me.Text = "電圧降下計算・近似式を表示 by jaldavex(有)"
		PictureBox1.Image = PictureBox5.Image
		MsgBox("負荷が「KW」で力率を入力する場合は黒文字で書かれた式で計算します。" & vbCrLf & vbCrLf & _
		"緑文字で書かれた式は負荷が「KVA」又は「A」で力率が不明場合のみです。", _
		MsgBoxStyle.Information, Nothing)
	End Sub
#End Region

#Region "自家用　東電"
	''' <summary>
	''' This item and MenuItem45 form a pair, and clicking either one flips both marks. If exactly
	''' one is checked before the click, exactly one is checked after it, and DD(60, 2) stores the
	''' value that matches the checked item.
	''' </summary>
	Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
		If MenuItem44.Checked = False Then
			MenuItem44.Checked = True
			MenuItem45.Checked = False
			DD(60, 2) = "自家用"
			TextBox2.Text = "自家用に設定しました。"
			StatusBar1.Panels(0).Text = "自家用に設定しました。"
		ElseIf MenuItem44.Checked = True Then
			MenuItem44.Checked = False
			MenuItem45.Checked = True
			DD(60, 2) = "東電"
			TextBox2.Text = "東電に設定しました。"
			StatusBar1.Panels(0).Text = "東電に設定しました。"
		End If
	End Sub
	Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click
		If MenuItem45.Checked = False Then
			MenuItem45.Checked = True
			MenuItem44.Checked = False
			DD(60, 2) = "東電"
			TextBox2.Text = "東電に設定しました。"
			StatusBar1.Panels(0).Text = "東電に設定しました。"
		ElseIf MenuItem45.Checked = True Then
			MenuItem45.Checked = False
			MenuItem44.Checked = True
			DD(60, 2) = "自家用"
			TextBox2.Text = "自家用に設定しました。"
			StatusBar1.Panels(0).Text = "自家用に設定しました。"
		End If
	End Sub
	Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
		' Stores the ComboBox13 choice in DD(59, 2), then hides that prompt's controls.
		DD(59, 2) = ComboBox13.Text
		Button15.Visible = False
		Label26.Visible = False
		ComboBox13.Visible = False
	End Sub
#End Region

#Region "回線クリアー"
	Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click
		Call KAIGAKURIA()
	End Sub
	Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
		Call KAIGAKURIA()
	End Sub
	Private Sub KAIGAKURIA()
		' Cnt goes back to 0, and ReDim Preserve shrinks P3 to a single element, which is then
		' overwritten with (0, 0). Refresh repaints PictureBox1 right away after the point list is
		' reset.
		Cnt = 0
		ReDim Preserve P3(Cnt)
		P3(Cnt) = New Point(0, 0)
		PictureBox1.Refresh()
	End Sub
#End Region

#Region "エクセル"
	Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
		Call EXCELOUT()
	End Sub
#End Region

#Region "印刷"
	Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click
		Call TORISETU()
	End Sub
#End Region

#Region "UTPケーブル自動計算"
	Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click

	End Sub
#End Region

#Region "配管・ラックの選択"
	Private Sub MenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem51.Click
		Call RACK()
	End Sub
	Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
		Call RACK()
	End Sub
	''' <summary>
	''' The rack branch runs if either rack item is unchecked. The pipe branch runs only when both
	''' are checked, so picking rack while already in rack switches to pipe. PIPE below mirrors this
	''' logic. Each branch keeps the two rack items equal to each other and opposite to the two pipe
	''' items.
	''' </summary>
	Private Sub RACK()

		If MenuItem2.Checked = False Or _
		MenuItem51.Checked = False Then

			MenuItem2.Checked = True
			MenuItem51.Checked = True
			MenuItem1.Checked = False
			MenuItem52.Checked = False

			DD(65, 2) = "RACK"

			' DD(67, 2) holds the rack value and DD(68, 2) the pipe value for ComboBox5. Val reads
			' the leading number, so "3.5m" shows as 3.5, and text with no leading number shows as
			' 0.
			ComboBox5.Text = Val(DD(67, 2))   'BY

			PictureBox1.Image = Nothing
			PictureBox1.Image = PictureBox3.Image
			Me.Text = "電圧降下計算・ケーブルラック by jaldavex(有)"
			MEMOG = "ラック図"

		ElseIf MenuItem2.Checked = True Or _
		MenuItem51.Checked = True Then

			MenuItem2.Checked = False
			MenuItem51.Checked = False
			MenuItem1.Checked = True
			MenuItem52.Checked = True

			DD(65, 2) = "PIPE"

			ComboBox5.Text = Val(DD(68, 2))   'BY

			PictureBox1.Image = Nothing
			PictureBox1.Image = PictureBox2.Image
			Me.Text = "電圧降下計算・配管 by jaldavex(有)"
			MEMOG = "配管図"
		End If

	End Sub

	Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
		Call PIPE()
	End Sub
	Private Sub MenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem52.Click
		Call PIPE()
	End Sub
	Private Sub PIPE()

		If MenuItem1.Checked = False Or _
		MenuItem52.Checked = False Then

			MenuItem1.Checked = True
			MenuItem52.Checked = True
			MenuItem2.Checked = False
			MenuItem51.Checked = False

			DD(65, 2) = "PIPE"

			ComboBox5.Text = Val(DD(68, 2))   'BY

			PictureBox1.Image = Nothing
			PictureBox1.Image = PictureBox2.Image
			Me.Text = "電圧降下計算・配管 by jaldavex(有)"
			MEMOG = "配管図"

		ElseIf MenuItem1.Checked = True Or _
		MenuItem52.Checked = True Then

			MenuItem1.Checked = False
			MenuItem52.Checked = False
			MenuItem2.Checked = True
			MenuItem51.Checked = True

			DD(65, 2) = "RACK"

			ComboBox5.Text = Val(DD(67, 2))   'BY

			PictureBox1.Image = Nothing
			PictureBox1.Image = PictureBox3.Image
			Me.Text = "電圧降下計算・ケーブルラック by jaldavex(有)"
			MEMOG = "ラック図"
		End If

	End Sub
#End Region

#Region "Enterキー"

	Private Sub ComboBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox10.KeyPress
		' Chr(Keys.Enter) is the carriage return. Enter moves focus from ComboBox10 to ComboBox3,
		' then to ComboBox8 (when MEMOB is 耐火) or ComboBox4, and from ComboBox4 to ComboBox11.
		If e.KeyChar = Chr(Keys.Enter) Then
			EE(DATANO, 2) = ComboBox10.Text
			ComboBox3.Focus()
		End If
	End Sub
	Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
		If e.KeyChar = Chr(Keys.Enter) And MEMOB = "耐火" Then
			ComboBox8.Focus()

		ElseIf e.KeyChar = Chr(Keys.Enter) Then
			ComboBox4.Focus()
		End If
	End Sub

	Private Sub ComboBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
		If e.KeyChar = Chr(Keys.Enter) Then
			ComboBox11.Focus()
		End If
	End Sub
	Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub
#End Region

#Region "計算"
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		StatusBar1.Panels(0).Text = "データを入力して下さい。" 'ステータ

		'配管・ラック 設定　チェック
		If MenuItem79.Checked = True Then
			' TextBox1 works as an entry counter, so "7" becomes 8. CDbl raises
			' InvalidCastException if the box is empty or not numeric. With MenuItem79 checked,
			' only ComboBox4 is cleared and the results are shown again. Otherwise a full new
			' entry starts.
			TextBox1.Text = CDbl(TextBox1.Text) + 1
			ComboBox4.Text = ""
			Call SETTEICHEK() '配管・ラック　設定
			Call KEKKAHYOUJIDA()

		Else
			Call TUGINOKEISAN()
		End If

	End Sub
	''' <summary>
	''' Pressing Enter on the button always starts a new entry through TUGINOKEISAN, whatever the
	''' state of MenuItem79.
	''' </summary>
	Private Sub Button2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button2.KeyPress
		'Enterキーで計算をする
		If e.KeyChar = Chr(Keys.Enter) Then
			StatusBar1.Panels(0).Text = "データを入力して下さい。" 'ステータ
			Call TUGINOKEISAN()
		End If
	End Sub
	''' <summary>
	''' Starts a new entry. It applies the pipe or rack settings, clears the result boxes, labels
	''' and conditions, and runs KURIA when DD(66, 2) is する. It then bumps the counter and sends
	''' focus to ComboBox10, the start of the Enter chain. It also resets the form size to 640 by
	''' 528 and tints the two result boxes pale yellow.
	''' </summary>
	Private Sub TUGINOKEISAN()
		Call SETTEICHEK() '配管・ラック　設定

		TextBox6.Text = ""
		TextBox10.Text = ""
		TextBox11.Text = ""
		TextBox13.Text = ""
		TextBox14.Text = ""
		Label19.Text = ""
		Label20.Text = ""
		Label24.Text = ""
		Label36.Visible = False
		Label37.Visible = False
		Label34.Visible = False
		Label35.Visible = False
		Label5.Visible = False

		Label11.Visible = False
		Label21.Visible = False

		JOKENA = ""
		JOKENB = ""
		JOKENC = ""
		ComboBox6.Text = "" '条件(1)クリアー
		ComboBox7.Text = "" '条件(2)クリアー
		TextBox2.Text = "データを入力して下さい。"

		If DD(66, 2) = "する" Then
			Call KURIA()
		End If
		TextBox1.Text = CDbl(TextBox1.Text) + 1
		ComboBox10.Focus()
		Me.Width = 640
		Me.Height = 528
		TextBox10.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
		TextBox11.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
	End Sub
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		StatusBar1.Panels(0).Text = "データを変更して再計算出来ます。" 'ステータス
		Call KEISAN()
	End Sub

	Private Sub Button1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button1.KeyPress
		'Enterキーで計算をする
		If e.KeyChar = Chr(Keys.Enter) Then
			StatusBar1.Panels(0).Text = "データを変更して再計算出来ます。" 'ステータス
			' Focus moves to Button2 before KEISAN runs, so the next Enter press starts a new
			' entry through Button2_KeyPress.
			Button2.Focus()
			Call KEISAN()
		End If
	End Sub
#End Region


End Class
