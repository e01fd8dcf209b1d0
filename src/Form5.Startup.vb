' Sets up the startup state of a calculation form and holds its menu, closing and result-saving
' handlers. On load, a random-access file of 100 fixed-length records is read into the shared
' DBASE table. SYOKISETTEI then resets the controls, fills the name combo from DBASE and picks the
' mode, power and angle settings, which MONITA turns into the label text. Menu handlers keep one
' dot size and one colour checked by clearing the group first, and KULIA empties the point list
' and redraws. KEKKAHOZON copies the current settings and tier pipes into one column of EXC, and
' closing can export to Excel or be cancelled.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.IO.File
Partial Public Class Form5
	Inherits System.Windows.Forms.Form
	Private ANGLU As String
	''' <summary>
	''' Tier count: SYOKISETTEI sets it to 1, and KEKKAHOZON copies PAIPE columns 1 to DAN into EXC.
	''' </summary>
	Private DAN As Integer
	Private DENGEN As String
	''' <summary>
	''' Set to the shape name in SYOKISETTEI and saved as EXC row 3.
	''' </summary>
	Private GAZOUWA As String
	''' <summary>
	''' Saved as EXC row 22 by KEKKAHOZON.
	''' </summary>
	Private HABA As Integer
	Private HAIKANROOT As String
	Private i As Integer
	Private JOKYO As String
	''' <summary>
	''' Field index 1, 2 or 3 into DBASE, chosen from DBASE(1, 1) in SYOKISETTEI; it stays at its
	''' earlier value if none of the three mode names matches.
	''' </summary>
	Private MOOD As Integer
	Private n As Integer
	Private nx As Integer
	Private ny As Integer
	''' <summary>
	''' Point list that KULIA trims back to a single element at the origin.
	''' </summary>
	Private P3() As System.Drawing.Point
	Private PIC As String
	Private pos As Integer
	Private SETTEI As String
	Private SETTEIA As String
	Private SETTEIB As String
	Private SETTEIC As String
	''' <summary>
	''' SKELW, SKELD and SKELH are saved as EXC rows 4, 5 and 6 in that order.
	''' </summary>
	Private SKELD As Integer
	Private SKELH As Integer
	Private SKELW As Integer
	Private SHOKI As String
	Private entryName As String
	''' <summary>
	''' Record buffer for FileGet; its length, Len(PBOX), is also the record length passed to
	''' FileOpen, so each FileGet reads exactly one record.
	''' </summary>
	Private PBOX As PBOXDATA
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
	Friend WithEvents MenuItem46 As System.Windows.Forms.MenuItem
	Friend WithEvents Button24 As System.Windows.Forms.Button
	Friend WithEvents Button25 As System.Windows.Forms.Button
	Friend WithEvents Button26 As System.Windows.Forms.Button
	Friend WithEvents MenuItem59 As System.Windows.Forms.MenuItem
	Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
	Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
	Friend WithEvents Button31 As System.Windows.Forms.Button
	Friend WithEvents Button32 As System.Windows.Forms.Button
	Friend WithEvents Button33 As System.Windows.Forms.Button
	Friend WithEvents Button34 As System.Windows.Forms.Button
	Friend WithEvents MenuItem42 As System.Windows.Forms.MenuItem
	Friend WithEvents Button35 As System.Windows.Forms.Button
	Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem75 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem69 As System.Windows.Forms.MenuItem
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
	Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
	Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
	Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
	Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
	Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
		
		' Refresh invalidates and repaints at once, so the box is redrawn on each click.
		PictureBox1.Refresh()
		
	End Sub
	Private Sub MenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem51.Click
		KULIA()
	End Sub
	Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
		KULIA()
	End Sub
	''' <summary>
	''' Resets the shared Cnt to 0 and shrinks P3 to one element; ReDim Preserve keeps element 0,
	''' which is then overwritten with (0, 0), and both picture boxes are repainted so the change
	''' shows.
	''' </summary>
	Private Sub KULIA()
		
		Cnt = 0
		ReDim Preserve P3(Cnt)
		P3(Cnt) = New System.Drawing.Point(0, 0)
		
		PictureBox1.Refresh()
		PictureBox2.Refresh()
		
	End Sub
	''' <summary>
	''' The dot sizes are 29, 31 and 32, and 29 has the twin 41 in the picture's menu; 42 and 43 are
	''' route items. This clears the four so that each handler can check exactly one size.
	''' </summary>
	Private Sub SEN()
		MenuItem29.Checked = False
		MenuItem31.Checked = False
		MenuItem32.Checked = False
		MenuItem41.Checked = False
	End Sub
	Private Sub MenuItem29_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
		SEN()
		MenuItem29.Checked = True
		MenuItem41.Checked = True
	End Sub
	''' <summary>
	''' Item 41 mirrors 29, so both handlers check the same pair after SEN.
	''' </summary>
	Private Sub MenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem41.Click
		SEN()
		MenuItem29.Checked = True
		MenuItem41.Checked = True
	End Sub
	Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
		SEN()
		MenuItem31.Checked = True
	End Sub
	''' <summary>
	''' Checks size 31 together with this route item; SEN does not touch 42, so only this handler
	''' changes it.
	''' </summary>
	Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		SEN()
		MenuItem31.Checked = True
		MenuItem42.Checked = True
	End Sub
	Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
		SEN()
		MenuItem32.Checked = True
	End Sub
	''' <summary>
	''' Checks size 32 together with route item 43, in the same way as the handler for 42.
	''' </summary>
	Private Sub MenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		SEN()
		MenuItem32.Checked = True
		MenuItem43.Checked = True
	End Sub
	''' <summary>
	''' The colours are 34, 35, 36, 37 and 38, and only 37 has a twin, 49, in the picture's menu;
	''' 45 to 48 are route items. Clearing all six first keeps only one colour checked.
	''' </summary>
	Private Sub IRO()
		MenuItem34.Checked = False
		MenuItem35.Checked = False
		MenuItem36.Checked = False
		MenuItem37.Checked = False
		MenuItem38.Checked = False
		
		MenuItem49.Checked = False
	End Sub
	Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
		IRO()
		MenuItem38.Checked = True
	End Sub
	''' <summary>
	''' Each of the route handlers 45 to 48 checks its matching colour together with itself after
	''' IRO.
	''' </summary>
	Private Sub MenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		IRO()
		MenuItem38.Checked = True
		MenuItem45.Checked = True
	End Sub
	Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
		IRO()
		MenuItem34.Checked = True
	End Sub
	Private Sub MenuItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		IRO()
		MenuItem34.Checked = True
		MenuItem46.Checked = True
	End Sub
	Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
		IRO()
		MenuItem35.Checked = True
	End Sub
	Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		IRO()
		MenuItem35.Checked = True
		MenuItem47.Checked = True
	End Sub
	Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
		IRO()
		MenuItem36.Checked = True
	End Sub
	Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		IRO()
		MenuItem36.Checked = True
		MenuItem48.Checked = True
	End Sub
	Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
		IRO()
		MenuItem37.Checked = True
		MenuItem49.Checked = True
	End Sub
	''' <summary>
	''' Item 49 mirrors 37, so both handlers leave the same pair checked.
	''' </summary>
	Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click
		IRO()
		MenuItem37.Checked = True
		MenuItem49.Checked = True
	End Sub
	Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		On Error GoTo ERRH
		' The size is set before centring, because the centring lines below subtract Width and
		' Height.
		Width = 552
		Height = 416
		Me.StartPosition = FormStartPosition.CenterScreen
		JOKYO = "OFF"
		SHOKI = "OFF"
		
		' With Option Strict Off the division gives a Double that is rounded into Left; on a
		' 1920-pixel-wide screen, (1920 - 552) / 2 = 684.
		Me.Left = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width) / 2
		Me.Top = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height) / 2
		
		StatusBar1.Panels.Item(0).Text = "説明を表示する。"
		StatusBar1.Panels.Item(1).Text = "コードの状態を表示する。"
		StatusBar1.Panels.Item(0).AutoSize = StatusBarPanelAutoSize.Spring
		StatusBar1.Panels.Item(1).AutoSize = StatusBarPanelAutoSize.Spring
		StatusBar1.Panels.Item(1).Text = "データベースを読込み開始"
		' The drive C file wins when both exist; drive D is tried only when C has none.
		If File.Exists("C:\Denkiya\PBOX.kaz") = True Then
			' File number 1 in random mode, one PBOX per record; the error handler closes the same
			' number.
			FileOpen(1, "C:\Denkiya\PBOX.kaz", OpenMode.Random, , , Len(PBOX))
			For pos = 1 To 100
				FileGet(1, PBOX, pos)
				' Fixed-length string fields come back padded with null characters, so they are
				' removed and then trimmed; an unused field becomes an empty string.
				DBASE(pos, 1) = Trim(VB.Replace(PBOX.NAICHI, vbNullChar, ""))
				DBASE(pos, 2) = Trim(VB.Replace(PBOX.NANI, vbNullChar, ""))
				DBASE(pos, 3) = Trim(VB.Replace(PBOX.NASAN, vbNullChar, ""))
				DBASE(pos, 4) = Trim(VB.Replace(PBOX.NASHI, vbNullChar, ""))
				DBASE(pos, 5) = Trim(VB.Replace(PBOX.NAGO, vbNullChar, ""))
			Next 
			FileClose(1)
			StatusBar1.Panels.Item(1).Text = "データベースを読込み完了(C)"
		ElseIf File.Exists("D:\Denkiya\PBOX.kaz") = True Then 
			FileOpen(1, "D:\Denkiya\PBOX.kaz", OpenMode.Random, , , Len(PBOX))
			For pos = 1 To 100
				FileGet(1, PBOX, pos)
				DBASE(pos, 1) = Trim(VB.Replace(PBOX.NAICHI, vbNullChar, ""))
				DBASE(pos, 2) = Trim(VB.Replace(PBOX.NANI, vbNullChar, ""))
				DBASE(pos, 3) = Trim(VB.Replace(PBOX.NASAN, vbNullChar, ""))
				DBASE(pos, 4) = Trim(VB.Replace(PBOX.NASHI, vbNullChar, ""))
				DBASE(pos, 5) = Trim(VB.Replace(PBOX.NAGO, vbNullChar, ""))
			Next 
			FileClose(1)
			StatusBar1.Panels.Item(1).Text = "データベースを読込み完了(D)"
		ElseIf File.Exists("C:\Denkiya\PBOX.kaz") = False And File.Exists("D:\Denkiya\PBOX.kaz") = False Then 
			' Without a file, DBASE keeps its current contents.
			MsgBox("データベースファイルが見つかりません。", MsgBoxStyle.Exclamation, Nothing)
		End If
		' Runs on every successful path, even with no file, so setup then uses whatever DBASE
		' already holds.
		SYOKISETTEI()
		Exit Sub
ERRH: 
		' Closes file number 1 in case the error happened while the file was open.
		FileClose(1)
		Opacity = 0.6
		' The form is dimmed while the message is shown.
		MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical, Nothing)
		Opacity = 1
	End Sub
	''' <summary>
	''' Puts the form in its first state: hides the extra pictures and labels, shows the spec text,
	''' fills ComboBox1 and sets the mode, power and angle menus from DBASE before MONITA updates
	''' the label. Its own handler catches errors, so a fault here does not reach the load handler.
	''' </summary>
	Private Sub SYOKISETTEI()
		On Error GoTo ERRH
		
		HAIKANROOT = "水平左曲り"
		Label2.Location = New System.Drawing.Point(328, 164)
		Label5.Location = New System.Drawing.Point(112, 73)
		Label6.Location = New System.Drawing.Point(296, 91)
		Label7.Location = New System.Drawing.Point(16, 245)
		
		Label8.Location = New System.Drawing.Point(200, 320)
		Label9.Location = New System.Drawing.Point(264, 300)
		
		Label10.Location = New System.Drawing.Point(24, 120)
		
		PictureBox2.Visible = False
		PictureBox3.Visible = False
		PictureBox4.Visible = False
		PictureBox5.Visible = False
		PictureBox6.Visible = False
		PictureBox7.Visible = False
		PictureBox8.Visible = False
		PictureBox9.Visible = False
		
		MenuItem21.Checked = False
		MenuItem28.Checked = False
		GroupBox2.Visible = False
		
		
		PIC = "ONN"
		
		ComboBox1.Focus()
		ComboBox1.Text = ""
		ComboBox15.Text = "入力禁止"
		ComboBox16.Text = "入力禁止"
		' Implicitly converted to "1"; KEKKAHOZON reads this box back as the EXC column number.
		TextBox1.Text = 1
		TextBox2.Text = "本ソフトの計算仕様" & vbCrLf & "○ 1段に20本迄登録可能" & vbCrLf & "○ 10段迄登録可能" & vbCrLf & "○ 各部分の寸法設定変更が可能" & vbCrLf & "○ 計算結果をエクセルへ出力可能" & vbCrLf & "○ マーキング(メモ描き)が可能"
		TextBox3.Text = "1段目"
		TextBox4.Text = ""
		Label5.Text = ""
		Label6.Text = ""
		Label7.Text = ""
		Label8.Text = ""
		Label5.Visible = False
		Label6.Visible = False
		Label7.Visible = False
		Label8.Visible = False
		Button4.Visible = False
		Button5.Visible = False
		 
		Button31.Visible = False
		Button32.Visible = False
		Button33.Visible = False
		Button34.Visible = False
		Button35.Visible = False
		
		GAZOUWA = "水平左曲り"
		PictureBox1.Image = PictureBox3.Image
		Me.Text = "水平左曲り計算 by サンプル設計(有)"
		StatusBar1.Panels.Item(0).Text = "水平左曲り計算"
		' HON is zeroed at the DAN value held before DAN is reset to 1, which is 0 on the first
		' load.
		HON(DAN) = 0
		DAN = 1
		LISTBOX()
		
		
		MenuItem6.Checked = False
		MenuItem7.Checked = False
		MenuItem8.Checked = False
		MenuItem10.Checked = False
		MenuItem11.Checked = False
		MenuItem12.Checked = False
		MenuItem14.Checked = False
		MenuItem15.Checked = False
		MenuItem19.Checked = False
		MenuItem69.Checked = False
		MenuItem29.Checked = False
		' Defaults are size 31, colour 34 and route item 42.
		MenuItem31.Checked = True
		MenuItem32.Checked = False
		MenuItem34.Checked = True
		MenuItem35.Checked = False
		MenuItem36.Checked = False
		MenuItem37.Checked = False
		MenuItem38.Checked = False
		ZENBUCLR()
		MenuItem42.Checked = True
		MenuItem59.Checked = True
		MenuItem75.Checked = False
		ComboBox1.Items.Clear()
		' Only DBASE rows 1 to 20 supply names, from field 5; blank entries are skipped, so list
		' positions may not match row numbers.
		For i = 1 To 20
			
			entryName = RTrim(DBASE(i, 5))
			If entryName <> "" Then ComboBox1.Items.Add(entryName)
			
		Next 
		
		' The chosen mode's button turns light red (255, 128, 128) and the other two light cyan
		' (192, 255, 255); MOOD 1, 2 and 3 go with Button24, Button25 and Button26.
		If DBASE(1, 1) = "標準" Then
			SETTEI = "標準"
			MOOD = 1
			MenuItem6.Checked = True
			'ボタン知らせ
			Button25.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
			Button26.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
			Button24.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
			LISTBOXHYOUJI()
		ElseIf DBASE(1, 1) = "節約" Then 
			SETTEI = "節約"
			MOOD = 2
			MenuItem7.Checked = True
			'ボタン知らせ
			Button24.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
			Button26.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
			Button25.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
			LISTBOXHYOUJI()
		ElseIf DBASE(1, 1) = "ユーザー" Then 
			SETTEI = "ユーザー"
			MOOD = 3
			MenuItem8.Checked = True
			'ボタン知らせ
			Button25.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
			Button24.BackColor = System.Drawing.Color.FromArgb(192, 255, 255)
			Button26.BackColor = System.Drawing.Color.FromArgb(255, 128, 128)
			LISTBOXHYOUJI()
		End If
		If DBASE(2, 1) = "強電" Then
			DENGEN = "強電"
			MenuItem14.Checked = True
			MenuItem15.Checked = False
		ElseIf DBASE(2, 1) = "弱電" Then 
			DENGEN = "弱電"
			MenuItem15.Checked = True
			MenuItem14.Checked = False
		End If
		' Read from row 4 at the field picked by MOOD, so the angle setting can differ from mode
		' to mode.
		If DBASE(4, MOOD) = "自動設定" Then
			ANGLU = "自動設定"
			MenuItem10.Checked = True
			MenuItem11.Checked = False
			MenuItem12.Checked = False
		ElseIf DBASE(4, MOOD) = "全て取付" Then 
			ANGLU = "全て取付"
			MenuItem11.Checked = True
			MenuItem10.Checked = False
			MenuItem12.Checked = False
		ElseIf DBASE(4, MOOD) = "全てなし" Then 
			ANGLU = "全てなし"
			MenuItem12.Checked = True
			MenuItem11.Checked = False
			MenuItem10.Checked = False
		End If
		MONITA()
		StatusBar1.Panels.Item(0).Text = "配管を登録後「計算」をクリックする"
		Exit Sub
ERRH: 
		
		FileClose(1)
		Opacity = 0.6
		MsgBox("初期設定読込みでエラーが発生しました。", MsgBoxStyle.Critical, Nothing)
		Opacity = 1
	End Sub
	''' <summary>
	''' Asks whether to export before the window closes, with No as the default button. Any reply
	''' other than Yes or Cancel counts as No.
	''' </summary>
	Private Sub Form5_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		' MsgBox returns a MsgBoxResult; with Option Strict Off it is stored as an Integer and
		' compared against vbYes and vbCancel.
		Dim answer As Integer
		Opacity = 0.6
		answer = MsgBox("計算結果をエクセルに出力しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "エクセルに出力")
		If answer = vbYes Then
            ' Export runs only when DBASE(16, 1) is "する" or empty; otherwise Yes just closes.
            If DBASE(16, 1) = "する" Or DBASE(16, 1) = "" Then
                Call EXCELOUT()
                Opacity = 1
            End If
        ElseIf answer = vbCancel Then 
            ' Setting Cancel keeps the form open.
            e.Cancel = True
            Opacity = 1
        Else
            Opacity = 1
            Exit Sub
		End If
		Opacity = 1
	End Sub
	''' <summary>
	''' Builds the three-line mode text for Label29. DENGEN and ANGLU are read again from DBASE
	''' here, and a value matching no branch leaves that SETTEI string as it was.
	''' </summary>
	Private Sub MONITA()
		If SETTEI = "標準" Then
			SETTEIA = "標準計算"
		ElseIf SETTEI = "節約" Then 
			SETTEIA = "節約計算"
		ElseIf SETTEI = "ユーザー" Then 
			SETTEIA = "ユーザー計算"
		End If
		DENGEN = DBASE(2, 1)
		If DENGEN = "強電" Then
			SETTEIB = "強電計算"
		ElseIf DENGEN = "弱電" Then 
			SETTEIB = "弱電計算"
		End If
		ANGLU = DBASE(4, MOOD)
		If ANGLU = "自動設定" Then
			SETTEIC = "アングル自動設定"
		ElseIf ANGLU = "全て取付" Then 
			SETTEIC = "アングル全て取付"
		ElseIf ANGLU = "全てなし" Then 
			SETTEIC = "アングル全てなし"
		End If
		Label29.Text = "現在の計算モードは" & vbCrLf & SETTEIA & vbCrLf & SETTEIB & vbCrLf & SETTEIC
	End Sub
	Private Sub KEKKAHOZON()
        ' With Option Strict Off the text is converted implicitly, so a non-numeric value raises
        ' InvalidCastException, and it picks the EXC column for this result.
        nx = TextBox1.Text
        ' Rows 1 to 23 hold the record number, name, shape, three sizes, modes and DBASE values
        ' for the current MOOD; rows 15 and 16 take DBASE rows 10 and 9 in that order.
        EXC(1, nx) = nx
        EXC(2, nx) = ComboBox1.Text
        EXC(3, nx) = GAZOUWA
        EXC(4, nx) = SKELW
        EXC(5, nx) = SKELD
        EXC(6, nx) = SKELH
        EXC(7, nx) = SETTEI
        EXC(8, nx) = DENGEN
        EXC(9, nx) = DBASE(3, MOOD)
        EXC(10, nx) = ANGLU
        EXC(11, nx) = DBASE(5, MOOD)
        EXC(12, nx) = DBASE(6, MOOD)
        EXC(13, nx) = DBASE(7, MOOD)
        EXC(14, nx) = DBASE(8, MOOD)
        EXC(15, nx) = DBASE(10, MOOD)
        EXC(16, nx) = DBASE(9, MOOD)
        EXC(17, nx) = DBASE(11, MOOD)
        EXC(18, nx) = DBASE(12, MOOD)
        EXC(19, nx) = DBASE(13, MOOD)
        EXC(20, nx) = DBASE(14, MOOD)
        EXC(21, nx) = DBASE(15, MOOD)
        EXC(22, nx) = HABA
        EXC(23, nx) = DAN
        ' Tier k fills rows 20k + 6 to 20k + 25, so with DAN = 3 the first pipe of tier 3 lands in
        ' row 66. Rows 24 and 25 are not written, and tiers above DAN keep whatever the column
        ' held before.
        If DAN >= 1 Then
            For ny = 1 To 20
                EXC(ny + 25, nx) = PAIPE(ny, 1)
            Next
        End If
        If DAN >= 2 Then
            For ny = 1 To 20
                EXC(ny + 45, nx) = PAIPE(ny, 2)
            Next
        End If
        If DAN >= 3 Then
            For ny = 1 To 20
                EXC(ny + 65, nx) = PAIPE(ny, 3)
            Next
        End If
        If DAN >= 4 Then
            For ny = 1 To 20
                EXC(ny + 85, nx) = PAIPE(ny, 4)
            Next
        End If
        If DAN >= 5 Then
            For ny = 1 To 20
                EXC(ny + 105, nx) = PAIPE(ny, 5)
            Next
        End If
        If DAN >= 6 Then
            For ny = 1 To 20
                EXC(ny + 125, nx) = PAIPE(ny, 6)
            Next
        End If
        If DAN >= 7 Then
            For ny = 1 To 20
                EXC(ny + 145, nx) = PAIPE(ny, 7)
            Next
        End If
        If DAN >= 8 Then
            For ny = 1 To 20
                EXC(ny + 165, nx) = PAIPE(ny, 8)
            Next
        End If
        If DAN >= 9 Then
            For ny = 1 To 20
                EXC(ny + 185, nx) = PAIPE(ny, 9)
            Next
        End If
        If DAN >= 10 Then
            For ny = 1 To 20
                EXC(ny + 205, nx) = PAIPE(ny, 10)
            Next
        End If
    End Sub
End Class
