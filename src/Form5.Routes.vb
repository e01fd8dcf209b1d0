' Switches the form between its calculation modes and handles its other menu commands. Each mode
' has two menu items that both lead to one layout routine. That routine calls BOTANCLR, stores a
' mode name in GAZOUWA, copies another picture box's image into PictureBox1, and moves Label2 and
' Label5 to Label10 to new coordinates for that diagram. The other handlers open a manual in Word,
' start the calculator, show information boxes behind a dim-and-restore of the form, toggle a
' reference panel by resizing the form, and ask before an Excel export. Combo boxes 1 to 17 open
' their lists as soon as they receive focus.
Partial Public Class Form5
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Friend WithEvents MenuItem60 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem65 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem64 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem68 As System.Windows.Forms.MenuItem
#End Region
    ''' <summary>
    ''' Holds the result code of the Excel-export question. Only MenuItem77_Click writes and reads
    ''' it, so no state carries over between calls.
    ''' </summary>
    Private ret As Integer

    ''' <summary>
    ''' Sets up the horizontal left-bend layout from PictureBox3's image, with Label9 listing the
    ''' pipes in 1-2-3 order. BOTANCLR runs before any field is set, so anything it changes is
    ''' overwritten by the assignments below and not the other way round.
    ''' </summary>
    Private Sub HIDALIMAGARI()

        Call BOTANCLR()
        GAZOUWA = "水平左曲り"
        PictureBox1.Image = Nothing
        PictureBox1.Image = PictureBox3.Image
        Label9.Text = "1本目2本目3本目"
        Label2.Location = New Point(328, 164)
        Label5.Location = New Point(112, 73)
        Label6.Location = New Point(296, 91)
        Label7.Location = New Point(16, 245)
        Label8.Location = New Point(200, 320)
        Label9.Location = New Point(264, 300)
        Label10.Location = New Point(24, 120)
        Me.Text = "水平左曲り計算 by jaldavex(有)"
        StatusBar1.Panels(0).Text = "水平左曲り計算"
    End Sub

    ''' <summary>
    ''' MenuItem43 and MenuItem60 choose the same mode, so either handler checks both items and
    ''' calls MIGIMAGARI. Testing the item's own Checked flag makes choosing the active mode again
    ''' do nothing, so ZENBUCLR does not clear the inputs. Nothing here unchecks the items of other
    ''' modes.
    ''' </summary>
    Private Sub MenuItem43_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem43.Click

        If MenuItem43.Checked = False Then
            Call ZENBUCLR()
            MenuItem43.Checked = True
            MenuItem60.Checked = True
            Call MIGIMAGARI()
        End If
    End Sub
    ''' <summary>
    ''' Twin of MenuItem43_Click_1. Both must keep the same effect, or the two menus would disagree
    ''' about which mode is active.
    ''' </summary>
    Private Sub MenuItem60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem60.Click

        If MenuItem60.Checked = False Then
            Call ZENBUCLR()
            MenuItem43.Checked = True
            MenuItem60.Checked = True
            Call MIGIMAGARI()
        End If
    End Sub
    ''' <summary>
    ''' Right-bend layout from PictureBox4. Label9 lists the pipes as 3-2-1, the reverse of the
    ''' left-bend order. Most label x positions swap sides; for example, Label2 is at x=328 in the
    ''' left bend and x=15 here.
    ''' </summary>
    Private Sub MIGIMAGARI()

        Call BOTANCLR()
        GAZOUWA = "水平右曲り"
        PictureBox1.Image = Nothing
        PictureBox1.Image = PictureBox4.Image
        Label9.Text = "3本目2本目1本目"
        Label2.Location = New Point(15, 160)
        Label5.Location = New Point(200, 73)
        Label6.Location = New Point(30, 90)
        Label7.Location = New Point(290, 250)
        Label8.Location = New Point(200, 320)
        Label9.Location = New Point(16, 309)
        Label10.Location = New Point(320, 115)
        Me.Text = "水平右曲り計算 by jaldavex(有)"
        StatusBar1.Panels(0).Text = "水平右曲り計算"
    End Sub

    ''' <summary>
    ''' Straight-run mode, reached from MenuItem44 or MenuItem62, follows the same paired-item
    ''' pattern as the bend modes.
    ''' </summary>
    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click

        If MenuItem44.Checked = False Then
            Call ZENBUCLR()
            MenuItem44.Checked = True
            MenuItem62.Checked = True
            Call SUTOLEATO()
        End If
    End Sub
    Private Sub MenuItem62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem62.Click

        If MenuItem62.Checked = False Then
            Call ZENBUCLR()
            MenuItem62.Checked = True
            MenuItem44.Checked = True
            Call SUTOLEATO()
        End If
    End Sub
    ''' <summary>
    ''' Straight-run layout from PictureBox5. Label8 sits at x=100 here, against x=200 in both
    ''' horizontal bends, and Label10 moves up to y=70.
    ''' </summary>
    Private Sub SUTOLEATO()

        Call BOTANCLR()
        GAZOUWA = "直進"
        PictureBox1.Image = Nothing
        PictureBox1.Image = PictureBox5.Image
        Label9.Text = "1本目2本目3本目"
        Label2.Location = New Point(328, 180)
        Label5.Location = New Point(100, 80)
        Label6.Location = New Point(270, 100)
        Label7.Location = New Point(60, 260)
        Label8.Location = New Point(100, 320)
        Label9.Location = New Point(275, 320)
        Label10.Location = New Point(20, 70)
        Me.Text = "ストレート計算 by jaldavex(有)"
        StatusBar1.Panels(0).Text = "ストレート計算"

    End Sub
    ''' <summary>
    ''' Rise mode, reached from MenuItem45 or MenuItem64. Both items are checked before TACHIAGE
    ''' rebuilds the layout.
    ''' </summary>
    Private Sub MenuItem45_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem45.Click

        If MenuItem45.Checked = False Then
            Call ZENBUCLR()
            MenuItem45.Checked = True
            MenuItem64.Checked = True
            Call TACHIAGE()
        End If
    End Sub
    Private Sub MenuItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem64.Click

        If MenuItem64.Checked = False Then
            Call ZENBUCLR()
            MenuItem45.Checked = True
            MenuItem64.Checked = True
            Call TACHIAGE()
        End If
    End Sub
    ''' <summary>
    ''' Rise layout from PictureBox6. Label2 goes to the lower left at (40,280), while in the
    ''' horizontal modes it sits at mid-height near one side edge.
    ''' </summary>
    Private Sub TACHIAGE()

        Call BOTANCLR()
        GAZOUWA = "立上げ"
        PictureBox1.Image = Nothing
        PictureBox1.Image = PictureBox6.Image
        Label9.Text = "1本目2本目3本目"
        Label2.Location = New Point(40, 280)
        Label5.Location = New Point(100, 190)
        Label6.Location = New Point(270, 140)
        Label7.Location = New Point(270, 220)
        Label8.Location = New Point(250, 320)
        Label9.Location = New Point(20, 300)
        Label10.Location = New Point(180, 70)
        Me.Text = "立上げ計算 by jaldavex(有)"
        StatusBar1.Panels(0).Text = "立上げ計算"

    End Sub
    ''' <summary>
    ''' Fall mode, reached from MenuItem46 or MenuItem65, guarded by the same own-Checked-flag test.
    ''' </summary>
    Private Sub MenuItem46_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem46.Click

        If MenuItem46.Checked = False Then
            Call ZENBUCLR()
            MenuItem46.Checked = True
            MenuItem65.Checked = True
            Call TACHISAGE()
        End If
    End Sub
    Private Sub MenuItem65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem65.Click

        If MenuItem65.Checked = False Then
            Call ZENBUCLR()
            MenuItem46.Checked = True
            MenuItem65.Checked = True
            Call TACHISAGE()
        End If
    End Sub
    ''' <summary>
    ''' Fall layout from PictureBox7. Label2 moves to the top left at (20,70), roughly opposite its
    ''' place in the rise layout.
    ''' </summary>
    Private Sub TACHISAGE()

        Call BOTANCLR()
        GAZOUWA = "立下げ"
        PictureBox1.Image = Nothing
        PictureBox1.Image = PictureBox7.Image
        Label9.Text = "1本目2本目3本目"
        Label2.Location = New Point(20, 70)
        Label5.Location = New Point(100, 200)
        Label6.Location = New Point(280, 260)
        Label7.Location = New Point(270, 180)
        Label8.Location = New Point(20, 320)
        Label9.Location = New Point(50, 130)
        Label10.Location = New Point(280, 320)
        Me.Text = "立下げ計算 by jaldavex(有)"
        StatusBar1.Panels(0).Text = "立下げ計算"

    End Sub
    ''' <summary>
    ''' Twisted left-bend mode, reached from MenuItem47 or MenuItem67.
    ''' </summary>
    Private Sub MenuItem47_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click

        If MenuItem47.Checked = False Then
            Call ZENBUCLR()
            MenuItem47.Checked = True
            MenuItem67.Checked = True
            Call NEHIDALI()
        End If
    End Sub
    Private Sub MenuItem67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem67.Click

        If MenuItem67.Checked = False Then
            Call ZENBUCLR()
            MenuItem67.Checked = True
            MenuItem47.Checked = True
            Call NEHIDALI()
        End If
    End Sub
    ''' <summary>
    ''' Twisted left-bend layout. It takes PictureBox9, while the twisted right bend takes
    ''' PictureBox8, so the picture box numbers do not follow the menu order.
    ''' </summary>
    Private Sub NEHIDALI()

        Call BOTANCLR()
        GAZOUWA = "ねじり左曲り"
        PictureBox1.Image = Nothing
        PictureBox1.Image = PictureBox9.Image
        Label9.Text = "1本目2本目3本目"
        Label2.Location = New Point(320, 180)
        Label5.Location = New Point(220, 80)
        Label6.Location = New Point(130, 80)
        Label7.Location = New Point(100, 200)
        Label8.Location = New Point(20, 320)
        Label9.Location = New Point(260, 300)
        Label10.Location = New Point(20, 140)
        Me.Text = "ねじり左曲り計算 by jaldavex(有)"
        StatusBar1.Panels(0).Text = "ねじり左曲り計算"

    End Sub
    ''' <summary>
    ''' Twisted right-bend mode, reached from MenuItem48 or MenuItem68.
    ''' </summary>
    Private Sub MenuItem48_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click

        If MenuItem48.Checked = False Then
            Call ZENBUCLR()
            MenuItem48.Checked = True
            MenuItem68.Checked = True
            Call NEMIGI()
        End If
    End Sub
    Private Sub MenuItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem68.Click

        If MenuItem68.Checked = False Then
            Call ZENBUCLR()
            MenuItem68.Checked = True
            MenuItem48.Checked = True
            Call NEMIGI()
        End If
    End Sub
    ''' <summary>
    ''' Twisted right-bend layout from PictureBox8. Like the horizontal right bend, it shows Label9
    ''' in 3-2-1 order and puts Label10 at the right edge, at x=320.
    ''' </summary>
    Private Sub NEMIGI()

        Call BOTANCLR()
        GAZOUWA = "ねじり右曲り"
        PictureBox1.Image = Nothing
        PictureBox1.Image = PictureBox8.Image
        Label9.Text = "3本目2本目1本目"
        Label2.Location = New Point(20, 190)
        Label5.Location = New Point(110, 80)
        Label6.Location = New Point(200, 80)
        Label7.Location = New Point(230, 200)
        Label8.Location = New Point(20, 320)
        Label9.Location = New Point(20, 300)
        Label10.Location = New Point(320, 140)
        Me.Text = "ねじり右曲り計算 by jaldavex(有)"
        StatusBar1.Panels(0).Text = "ねじり右曲り計算"
    End Sub

    ''' <summary>
    ''' Opens the manual through late-bound Word automation. Select Case True runs the first Case
    ''' whose expression is True, so the C: copy wins when both files exist. If neither exists, no
    ''' branch runs and no status text is set.
    ''' </summary>
    Private Sub MenuItem71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem71.Click

        Dim tradoc As Word.Document
        Dim trawrd As Word.Application


        Select Case True
            Case IO.File.Exists("C:\Denkiya\MANUAL.doc")
                StatusBar1.Panels(1).Text = "取扱い説明書を開きます。(C)"
                ' A Word instance started through automation is not visible, so Visible is set to
                ' True after the document opens.
                trawrd = CreateObject("Word.Application")
                tradoc = trawrd.Documents.Open("C:\Denkiya\MANUAL.doc")
                trawrd.Visible = True


            Case IO.File.Exists("D:\Denkiya\MANUAL.doc")
                StatusBar1.Panels(1).Text = "取扱い説明書を開きます。(D)"
                trawrd = CreateObject("Word.Application")
                tradoc = trawrd.Documents.Open("D:\Denkiya\MANUAL.doc")
                trawrd.Visible = True

        End Select

    End Sub
    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click

        ' Shell returns once the calculator starts. The process id it returns is discarded, so the
        ' form does not wait for the calculator to close.
        Shell("calc.exe", AppWinStyle.NormalFocus)

    End Sub
    ''' <summary>
    ''' Dims the form to 60% opacity while the box is open. MsgBox blocks until the box is
    ''' dismissed. The loop then raises Opacity in 0.01 steps, about 40 assignments with no delay,
    ''' so the restore runs as fast as the repaints allow.
    ''' </summary>
    Private Sub MenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem52.Click

        Dim i As Double
        Me.Opacity = (0.6)
        MsgBox("本ソフトについての問い合わせは" + vbCrLf + vbCrLf + "下記までご連絡ください。(無料)" + vbCrLf + vbCrLf + _
        "携帯電話 : ０００－００００－００００" + vbCrLf + vbCrLf + "メール : info@denki-soft.example" + vbCrLf + vbCrLf + _
        "担当：山　田")
        For i = 0.6 To 1 Step 0.01
            Me.Opacity = (i)
        Next

    End Sub
    ''' <summary>
    ''' Same dim, message and restore sequence as MenuItem52_Click, here showing the product name
    ''' and version text.
    ''' </summary>
    Private Sub MenuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem53.Click

        Dim i As Double
        Me.Opacity = (0.6)
        MsgBox("電気屋のソフトＸＰ" + vbCrLf + vbCrLf + "(P,BOXサイズ計算)" + vbCrLf + vbCrLf + _
               "随時バージョンアップしています" + vbCrLf + vbCrLf + "最新版は当社ホームページより" + vbCrLf + vbCrLf + _
               "バージョン　Ver2.0")
        For i = 0.6 To 1 Step 0.01
            Me.Opacity = (i)
        Next

    End Sub
    ''' <summary>
    ''' Same dim, message and restore sequence again, here with company information.
    ''' </summary>
    Private Sub MenuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem54.Click

        Dim i As Double
        Me.Opacity = (0.6)
        MsgBox("jaldavex有限会社" + vbCrLf + vbCrLf + "当社は電気設備工事の設計図" + vbCrLf + vbCrLf + _
        "施工図作成専門の会社です。" + vbCrLf + vbCrLf + "ホームページ http://www.denki-soft.example" + vbCrLf + vbCrLf + "担当：山　田 000-000-0000")
        For i = 0.6 To 1 Step 0.01
            Me.Opacity = (i)
        Next

    End Sub
    ''' <summary>
    ''' Closes this form. Close raises FormClosing first, and a handler there can cancel it.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Toggles a reference panel by changing the form height at a fixed width of 552. When
    ''' unchecked, the item is checked and the height grows from 416 to 544, then TextBox2 is
    ''' filled. When checked, the item is unchecked, the height shrinks back, GENJO runs, and the
    ''' sub exits before any text is written.
    ''' </summary>
    Private Sub MenuItem75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem75.Click

        If MenuItem75.Checked = False Then
            MenuItem75.Checked = True
            Me.Width = (552)
            Me.Height = (544)
        ElseIf MenuItem75.Checked = True Then
            MenuItem75.Checked = False
            Me.Width = (552)
            Me.Height = (416)
            Call GENJO()
            Exit Sub
        End If
        ' The text is cleared, then rebuilt as a table of nominal size to outer diameter for thick
        ' steel conduit, two pairs per line. For example, (16) maps to 21 mm and (104) maps to
        ' 113.
        TextBox2.Text = ""
        TextBox2.Text = "厚鋼配管の外径寸法" + vbCrLf + "(16)= 21mm     (22)= 27mm" + vbCrLf + "(28)= 33mm" + _
                        "   (36)= 42mm" + vbCrLf + "(42)= 48mm" + "   (54)= 60mm" + vbCrLf + "(70)= 75mm" + _
                        "   (82)= 88mm" + vbCrLf + "(92)= 101mm" + "  (104)= 113"

    End Sub
    Private Sub MenuItem77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem77.Click


        ' Dims the form to 70% opacity while the question is shown.
        Me.Opacity = (0.7)
        ' No is the default button, so pressing Enter answers No and nothing is exported.
        ret = MsgBox("エクセルへ出力しますか?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "エクセルに出力")

        ' This parses as (ret = vbYes) = True, so it is only a Yes test. Opacity returns to 1 on
        ' both paths; on Yes, this happens after EXCELOUT finishes.
        If ret = vbYes = True Then
            Call EXCELOUT()
            Me.Opacity = (1)
        Else
            Me.Opacity = (1)
        End If
    End Sub

    ''' <summary>
    ''' Opening the list on Enter lets the user pick an item with the arrows or mouse right after
    ''' tabbing in. The same one-line handler repeats for each combo box below.
    ''' </summary>
    Private Sub ComboBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.Enter
        ComboBox1.DroppedDown = True
    End Sub
    Private Sub ComboBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox2.Enter
        ComboBox2.DroppedDown = True
    End Sub
    Private Sub ComboBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox3.Enter
        ComboBox3.DroppedDown = True
    End Sub
    Private Sub ComboBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox4.Enter
        ComboBox4.DroppedDown = True
    End Sub
    Private Sub ComboBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox5.Enter
        ComboBox5.DroppedDown = True
    End Sub
    Private Sub ComboBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox6.Enter
        ComboBox6.DroppedDown = True
    End Sub
    Private Sub ComboBox7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox7.Enter
        ComboBox7.DroppedDown = True
    End Sub
    Private Sub ComboBox8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox8.Enter
        ComboBox8.DroppedDown = True
    End Sub
    Private Sub ComboBox9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox9.Enter
        ComboBox9.DroppedDown = True
    End Sub
    Private Sub ComboBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox10.Enter
        ComboBox10.DroppedDown = True
    End Sub
    Private Sub ComboBox11_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox11.Enter
        ComboBox11.DroppedDown = True
    End Sub
    Private Sub ComboBox12_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox12.Enter
        ComboBox12.DroppedDown = True
    End Sub
    Private Sub ComboBox13_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
      ComboBox13.Enter
        ComboBox13.DroppedDown = True
    End Sub
    Private Sub ComboBox14_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox14.Enter
        ComboBox14.DroppedDown = True
    End Sub
    Private Sub ComboBox15_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox15.Enter
        ComboBox15.DroppedDown = True
    End Sub
    Private Sub ComboBox16_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox16.Enter
        ComboBox16.DroppedDown = True
    End Sub
    Private Sub ComboBox17_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox17.Enter
        ComboBox17.DroppedDown = True
    End Sub

    ''' <summary>
    ''' A record of one Integer and five strings. VBFixedString(50) fixes each string at 50
    ''' characters when the structure is written or read with the VB runtime's FilePut and FileGet.
    ''' This gives every record the same length, so records can be reached by number in a
    ''' random-access file.
    ''' </summary>
    Public Structure PBOXDATA

        Public age As Integer
        <VBFixedString(50)> Public NAICHI As String
        <VBFixedString(50)> Public NANI As String
        <VBFixedString(50)> Public NASAN As String
        <VBFixedString(50)> Public NASHI As String
        <VBFixedString(50)> Public NAGO As String

    End Structure

End Class
