' Ten cable-type buttons each run a routine that follows the same steps. It calls SHOKIDENATU,
' checks the wiring system in DD(2, 2) against the cable's core count, and reads DD(52, 2) to take
' either the general (一般) or the fire-resistant (耐火) branch. That branch records the type, loads a
' block of DD rows into ComboBox4 as the size list, sets the status bar, and repaints all ten
' buttons through MIZUIRO or KIIRO. The routine then marks the pressed button salmon. A label
' click cycles the load unit, and a menu item opens a manual document in Word.
Option Strict Off
Option Explicit On
Partial Public Class Form3
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
	''' <summary>
	''' These are declared WithEvents so the Handles clauses below can bind their Click events.
	''' Button3 to Button12 are the buttons that KIIRO and MIZUIRO relabel, ComboBox4 receives the
	''' size list, and MenuItem18 to MenuItem21 are among the items MOODOFF clears.
	''' </summary>
	Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
	Friend WithEvents Button8 As System.Windows.Forms.Button
	Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Friend WithEvents Button7 As System.Windows.Forms.Button
	Friend WithEvents Button6 As System.Windows.Forms.Button
	Friend WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents Button11 As System.Windows.Forms.Button
	Friend WithEvents Button12 As System.Windows.Forms.Button
	Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
	Friend WithEvents Button9 As System.Windows.Forms.Button
	Friend WithEvents Button10 As System.Windows.Forms.Button
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
#End Region 
	''' <summary>
	''' Gives all ten type buttons pale yellow (255,255,192) and the fire-resistant labels. Button6
	''' shows "---" because CVFNO loads no fire-resistant list. Button7 reads "6KV" in both label
	''' sets.
	''' </summary>
	Private Sub KIIRO()
		Button3.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button3.Text = "FPD"
		Button4.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button4.Text = "FPT"
		Button5.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button5.Text = "FPQ"
		Button6.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button6.Text = "---"
		Button7.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button7.Text = "6KV"
		Button8.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button8.Text = "FP-1C"
		Button9.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button9.Text = "FP-2C"
		Button10.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button10.Text = "FP-3C"
		Button11.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button11.Text = "FP-4C"
		Button12.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(192, Byte))
		Button12.Text = "H I V"
	End Sub
	''' <summary>
	''' The general-cable twin of KIIRO: all ten type buttons light blue with the general labels.
	''' </summary>
	Private Sub MIZUIRO()
		Button3.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button3.Text = "CVD"
		Button4.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button4.Text = "CVT"
		Button5.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button5.Text = "CVQ"
		Button6.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button6.Text = "CVF"
		Button7.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button7.Text = "6KV"
		Button8.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button8.Text = "CV-1C"
		Button9.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button9.Text = "CV-2C"
		Button10.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button10.Text = "CV-3C"
		Button11.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button11.Text = "CV-4C"
		Button12.BackColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(255, Byte), CType(255, Byte))
		Button12.Text = "IV"
	End Sub
	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
		CVDFPD()
	End Sub
	Private Sub CVDFPD()
		SHOKIDENATU()
		' Two-core cable is refused for 3φ3W, 1φ3W and 3φ4W, so of the systems tested in this file
		' only 1φ2W and DC2W pass. SHOKIDENATU has already run even when this check refuses.
		If DD(2, 2) = "3φ3W" Or DD(2, 2) = "1φ3W" Or DD(2, 2) = "3φ4W" Then
			MsgBox("２芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		' The size text is blanked before the branch, so it stays empty when DD(52, 2) is empty
		' and no list is loaded.
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			' General types are written to DD(63, 2) and fire-resistant ones to DD(64, 2), so
			' picking one family leaves the other family's last type in place.
			DD(63, 2) = "CVD"
			ComboBox4.Items.Clear()
			' Rows 181 to 199 give 19 entries. Column 1 is added as it stands here, while the
			' fire-resistant branch trims each entry first.
			For i = 181 To 199
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶＤケーブルの計算をします。"
			' The repaint must come before the highlight at the end, because MIZUIRO resets every
			' button's color, including this one.
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "FPD"
			ComboBox4.Items.Clear()
			For i = 321 To 339
				ComboBox4.Items.Add(Trim(DD(i, 1)))
			Next 
			StatusBar1.Panels(0).Text = "ＦＰＤケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		
		' Runs on every path past the wiring check, including the empty-family prompt, so the
		' button turns salmon (255,128,128) even when no type was recorded.
		Button3.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
	End Sub
	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		CVTFPT()
	End Sub
	Private Sub CVTFPT()
		SHOKIDENATU()
		' Three-core cable is refused for 1φ2W, DC2W and 3φ4W, while 3φ3W and 1φ3W pass. CVFNO and
		' CV3CFP3C use the same test.
		If DD(2, 2) = "1φ2W" Or DD(2, 2) = "DC2W" Or DD(2, 2) = "3φ4W" Then
			MsgBox("３芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "CVT"
			ComboBox4.Items.Clear()
			For i = 201 To 219
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶＴケーブルの計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "FPT"
			ComboBox4.Items.Clear()
			For i = 341 To 359
				ComboBox4.Items.Add(Trim(DD(i, 1)))
			Next 
			StatusBar1.Panels(0).Text = "ＦＰＴケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		Button4.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
	End Sub
	Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
		CVQFPQ()
	End Sub
	Private Sub CVQFPQ()
		SHOKIDENATU()
		' Together the two checks refuse 3φ3W, 1φ3W, DC2W and 1φ2W with the same message, which
		' leaves 3φ4W as the tested system that four-core accepts. CV4CFP4C repeats the pair.
		If DD(2, 2) = "3φ3W" Or DD(2, 2) = "1φ3W" Then
			MsgBox("４芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		If DD(2, 2) = "DC2W" Or DD(2, 2) = "1φ2W" Then
			MsgBox("４芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "CVQ"
			ComboBox4.Items.Clear()
			For i = 221 To 239
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶＱケーブルの計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "FPQ"
			ComboBox4.Items.Clear()
			' Unlike the FPD and FPT lists, these 19 entries are added without Trim.
			For i = 361 To 379
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＦＰＱケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		
		Button5.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
	End Sub
	Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
		CVFNO()
	End Sub
	Private Sub CVFNO()
		SHOKIDENATU()
		If DD(2, 2) = "1φ2W" Or DD(2, 2) = "DC2W" Or DD(2, 2) = "3φ4W" Then
			MsgBox("３芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "CVF"
			ComboBox4.Items.Clear()
			' The general CVF block is shorter: rows 421 to 429 give 9 sizes instead of 19.
			For i = 421 To 429
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶＦケーブルの計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			' There is no fire-resistant list here. DD(64, 2) records "NO", ComboBox4 keeps
			' whatever items it had, and the status bar reports that no cable is registered.
			DD(64, 2) = "NO"
			StatusBar1.Panels(0).Text = "ケーブルが登録されていません。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		Button6.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
		' Option Strict Off converts the number 1 to the text "1". This runs on every path past
		' the wiring check.
		ComboBox5.Text = 1
	End Sub
	Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
		KVCVTFPT()
	End Sub
	''' <summary>
	''' Unlike the other type routines, this one skips SHOKIDENATU and the core-count check. Instead
	''' it copies the wiring system from DD(3, 2) into DD(2, 2) and Label27, fills ComboBox12 and
	''' ComboBox5 from DD(5, 2) and DD(8, 2), and fixes the voltage at 6600.
	''' </summary>
	Private Sub KVCVTFPT()
		ComboBox12.Text = ""
		ComboBox12.Visible = True
		DD(2, 2) = DD(3, 2)
		Label27.Text = DD(3, 2)
		ComboBox12.Text = DD(5, 2)
		ComboBox5.Text = DD(8, 2)
		' MOODOFF clears MenuItem18 through MenuItem22 first, so after the next line MenuItem18 is
		' the only one of the five that is checked.
		MOODOFF()
		MenuItem18.Checked = True
		' Option Strict Off turns the integer 6600 into the text "6600".
		ComboBox1.Text = 6600
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "6KVCVT"
			ComboBox4.Items.Clear()
			For i = 431 To 449
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "６ｋＶ　ＣＶＴケーブルの計算をします。"
			MIZUIRO()

		ElseIf DD(52, 2) = "耐火" Then
			DD(64, 2) = "6KVFPT"
			ComboBox4.Items.Clear()
			For i = 451 To 469
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "６ｋＶ　ＦＰＴケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		Button7.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
		' This overwrites the DD(8, 2) value set near the top, and the routine has no early exit,
		' so ComboBox5 always ends at "1".
		ComboBox5.Text = 1
	End Sub
	Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
		CV1CFP1C()
	End Sub
	''' <summary>
	''' Single-core cable has no wiring check, so every system reaches the list load.
	''' </summary>
	Private Sub CV1CFP1C()
		SHOKIDENATU()
		
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "CV-1C"
			ComboBox4.Items.Clear()
			For i = 101 To 119
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶ－１Ｃケーブルの計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "FP-1C"
			ComboBox4.Items.Clear()
			For i = 241 To 259
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＦＰ－１Ｃケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		
		Button8.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
	End Sub
	Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
		CV2CFP2C()
	End Sub
	Private Sub CV2CFP2C()
		SHOKIDENATU()
		If DD(2, 2) = "3φ3W" Or DD(2, 2) = "1φ3W" Or DD(2, 2) = "3φ4W" Then
			MsgBox("２芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "CV-2C"
			ComboBox4.Items.Clear()
			For i = 121 To 139
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶ－２Ｃケーブルの計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "FP-2C"
			ComboBox4.Items.Clear()
			For i = 261 To 279
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＦＰ－２Ｃケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		Button9.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
	End Sub
	Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
		CV3CFP3C()
	End Sub
	Private Sub CV3CFP3C()
		SHOKIDENATU()
		If DD(2, 2) = "1φ2W" Or DD(2, 2) = "DC2W" Or DD(2, 2) = "3φ4W" Then
			MsgBox("３芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "CV-3C"
			ComboBox4.Items.Clear()
			For i = 141 To 159
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶ－３Ｃケーブルの計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "FP-3C"
			ComboBox4.Items.Clear()
			For i = 281 To 299
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＦＰ－３Ｃケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		Button10.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
	End Sub
	Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
		CV4CFP4C()
	End Sub
	Private Sub CV4CFP4C()
		SHOKIDENATU()
		If DD(2, 2) = "3φ3W" Or DD(2, 2) = "1φ3W" Then
			MsgBox("４芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		If DD(2, 2) = "1φ2W" Or DD(2, 2) = "DC2W" Then
			MsgBox("４芯のケーブルは使用できません。", MsgBoxStyle.Exclamation)
			Exit Sub
		End If
		ComboBox4.Text = ""
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "CV-4C"
			ComboBox4.Items.Clear()
			For i = 161 To 179
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＣＶ－４Ｃケーブルの計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "FP-4C"
			ComboBox4.Items.Clear()
			For i = 301 To 319
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＦＰ－４Ｃケーブルの計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		Button11.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
	End Sub
	Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
		IVHIV()
	End Sub
	Private Sub IVHIV()
		SHOKIDENATU()
		
		ComboBox4.Text = ""
		' When DD(65, 2) holds "RACK", PIPE runs before the list is loaded; any other value skips
		' it.
		If DD(65, 2) = "RACK" Then PIPE()
		If DD(52, 2) = "一般" Then
			DD(63, 2) = "IV"
			ComboBox4.Items.Clear()
			For i = 381 To 399
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＩＶ電線の計算をします。"
			MIZUIRO()
		ElseIf DD(52, 2) = "耐火" Then 
			DD(64, 2) = "HIV"
			ComboBox4.Items.Clear()
			For i = 401 To 419
				ComboBox4.Items.Add(DD(i, 1))
			Next 
			StatusBar1.Panels(0).Text = "ＨＩＶ電線の計算をします。"
			KIIRO()
		ElseIf DD(52, 2) = "" Then 
			MsgBox("一般/耐火を設定してください。", MsgBoxStyle.OkOnly)
		End If
		Button12.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(128, Byte), CType(128, Byte))
		' ComboBox5 is taken from DD(68, 2) here, rather than set to 1 as CVFNO and KVCVTFPT do.
		ComboBox5.Text = DD(68, 2)
	End Sub
	Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click
		KILIKAE()
	End Sub
	''' <summary>
	''' Cycles the load unit in DD(73, 2) from KW to KVA to A and back to KW, relabelling Label9
	''' each time. ComboBox12 and Label10 are shown only for KW, and ComboBox12 is blanked when
	''' hidden. A value outside the three leaves everything unchanged.
	''' </summary>
	Private Sub KILIKAE()
		If DD(73, 2) = "KW" Then
			DD(73, 2) = "KVA"
			Label9.Text = "負荷(KVA)"
			Label10.Visible = False
			ComboBox12.Text = ""
			ComboBox12.Visible = False
		ElseIf DD(73, 2) = "KVA" Then 
			DD(73, 2) = "A"
			Label9.Text = "負荷(A)"
			Label10.Visible = False
			ComboBox12.Text = ""
			ComboBox12.Visible = False
		ElseIf DD(73, 2) = "A" Then 
			DD(73, 2) = "KW"
			Label9.Text = "負荷(KW)"
			Label10.Visible = True
			ComboBox12.Visible = True
			' When Label27 reads DC2W, the KW step is undone at once. From A the unit goes to KW
			' and straight on to KVA, so a DC2W system only alternates between KVA and A.
			If Label27.Text = "DC2W" Then
				DD(73, 2) = "KVA"
				Label9.Text = "負荷(KVA)"
				Label10.Visible = False
				ComboBox12.Text = ""
				ComboBox12.Visible = False
			End If
		End If
	End Sub
	''' <summary>
	''' The C: drive path is tried before the D: drive; if neither file exists, nothing happens and
	''' no message is shown. CreateObject starts Word late-bound, which Option Strict Off lets the
	''' typed variables accept. The status text goes to panel 1, whereas the type routines write to
	''' panel 0.
	''' </summary>
	Private Sub TORISETU()
		Dim WDapp As Word.Application
		Dim WDdoc As Word.Document
		If System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = True Then
			StatusBar1.Panels(1).Text = "取扱い説明書を開きます。(C)"
			WDapp = CreateObject("Word.Application")
			WDdoc = WDapp.Documents.Open(FileName:=("C:\Denkiya\MANUAL.doc"))
			WDapp.Visible = True
		ElseIf System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = True Then 
			StatusBar1.Panels(1).Text = "取扱い説明書を開きます。(D)"
			WDapp = CreateObject("Word.Application")
			WDdoc = WDapp.Documents.Open(FileName:=("D:\Denkiya\MANUAL.doc"))
			WDapp.Visible = True
		End If
	End Sub
	Public Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
		TORISETU()
	End Sub
	''' <summary>
	''' Unchecks MenuItem18 through MenuItem22 and does nothing else. KVCVTFPT calls it and then
	''' checks MenuItem18 itself.
	''' </summary>
	Private Sub MOODOFF()
		MenuItem18.Checked = False
		MenuItem19.Checked = False
		MenuItem20.Checked = False
		MenuItem21.Checked = False
		MenuItem22.Checked = False
	End Sub

End Class
