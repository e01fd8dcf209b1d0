''' <summary>
''' Drives Form4 through xUnit facts and theories, each run inside WithForm, which shows a fresh
''' form, runs the test body, then closes and disposes the form with a reply ready for the export
''' prompt raised on closing. Tests act as a user would: they click menu items and buttons with
''' PerformClick, set combo box text and check radio buttons. They read results back through Result
''' as area/value/count, where "//" means all three boxes are empty. Replies to prompts and file
''' dialogs are set with Answer and AnswerFile before the click that raises them, and the count and
''' last entry of Messages are asserted afterwards. Some tests span two forms and pass lay:=False,
''' so the second form starts from what the first one saved when it closed.
''' </summary>
Public Class Form4Tests

    ''' <summary>Lays the data out, opens the form and hands it to the test; closes it answering the Excel question.</summary>
    Private Sub WithForm(test As Action(Of Form4), Optional lay As Boolean = True, Optional closing As String = "No")
        ' Passing lay:=False skips this step, so a second form in the same test opens on whatever
        ' the previous form left behind on closing.
        If lay Then LayDenkiya()
        Dim form As New Form4()
        Try
            ' The test body runs only after Show, so the form's load-time setup has already run
            ' when the first assertion checks the title, the menus or the lists.
            form.Show()
            test(form)
        Finally
            ' A test can dispose the form itself, as the exit menu in StartsTheCalculatorAndExits
            ' does; the reply and close are then skipped, and the reply that test gave before
            ' exiting plays the closing reply's part.
            If Not form.IsDisposed Then
                ' The reply is set before Close because closing raises the export question; "Yes"
                ' makes the form write a workbook, as ClosingOffersTheExport shows.
                Answer(closing)
                form.Close()
                form.Dispose()
            End If
        End Try
        ' This check runs only after the form is gone, so replies queued for the closing prompt
        ' are included in it.
        Assert.True(Answered)
    End Sub

    ''' <summary>A control or menu item of the form by its name.</summary>
    Private Shared Function Item(f As Form4, name As String) As Object
        ' The member is looked up as a non-public instance property; a name with no such property
        ' makes GetProperty return Nothing, and GetValue then throws rather than returning
        ' Nothing.
        Return GetType(Form4).GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
    End Function

    Private Shared Function Texts(box As ComboBox) As List(Of String)
        ' Each item goes through CStr, so the lists compare against plain strings, such as
        ' {"サンプルビル"} for the site list.
        Return box.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToList()
    End Function

    ''' <summary>Room area / area (or spacing) per detector / number of detectors.</summary>
    Private Shared Function Result(f As Form4) As String
        ' For a 10 m by 10 m room with 70 per detector this gives "100/70/2". In the corridor mode
        ' the area box stays empty, so results start with "/", and "//" means no result is shown
        ' at all.
        Return f.TextBox6.Text & "/" & f.TextBox3.Text & "/" & f.TextBox7.Text
    End Function

    ''' <summary>
    ''' Only the text is set, not the selected index, so a value that isn't in a list, such as width
    ''' "13", still reaches the calculation.
    ''' </summary>
    Private Shared Sub Fill(f As Form4, room As String, width As String, depth As String)
        f.ComboBox5.Text = room
        f.ComboBox9.Text = width
        f.ComboBox10.Text = depth
    End Sub

    ''' <summary>
    ''' This is the back colour a detector-type button takes when its type is chosen, whether chosen
    ''' by search or shown again when a stored result is browsed.
    ''' </summary>
    Private Shared ReadOnly Chosen As Drawing.Color = Drawing.Color.FromArgb(255, 128, 128)

    Private Shared Function Cell(book As String, row As Integer, column As Integer) As Object
        ' The row and column are counted from 1; the export test expects a header in row 2 and the
        ' first record in row 3.
        Return FirstSheet(book).Cells(row, column).Value
    End Function

    Private Shared Sub ClickLabel(label As Label)
        ' Label has no PerformClick, so the protected OnClick is invoked through reflection, and
        ' it raises the label's Click handlers as a real click would.
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(label, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' With the default data laid out, the form opens in the mode whose two menu items, 14 and 44,
    ''' are checked, and ComboBox12 stays hidden until the mode of MenuItem40 shows it.
    ''' </summary>
    <Fact>
    Public Sub OpensWithTheDatabase()
        WithForm(Sub(f)
                     Assert.Equal("一般居室計算 by jaldavex(有)", f.Text)
                     Assert.True(f.MenuItem14.Checked AndAlso f.MenuItem44.Checked)
                     Assert.Equal({"サンプルビル"}, Texts(f.ComboBox4))
                     Assert.Equal("事務所", f.ComboBox5.Items(0))
                     Assert.Contains("10", Texts(f.ComboBox9))
                     Assert.Contains("8", Texts(f.ComboBox10))
                     Assert.False(f.ComboBox12.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ModesFollowTheMenusAndTheirTwins()
        ' Each mode switch is made from a different menu item, and the assertions check that both
        ' it and its twin item end up checked together while the previous pair is cleared. The
        ' room list and labels are also checked to be swapped for the new mode.
        WithForm(Sub(f)
                     f.MenuItem47.PerformClick()
                     Assert.Equal("小区画が1つ計算 by サンプル設計(有)", f.Text)
                     Assert.True(f.MenuItem40.Checked AndAlso f.ComboBox12.Visible AndAlso f.Label2.Visible)
                     Assert.False(f.MenuItem14.Checked OrElse f.MenuItem44.Checked)
                     f.MenuItem37.PerformClick()
                     Assert.Equal("小区画が連続計算", f.StatusBar1.Panels(0).Text)
                     Assert.True(f.MenuItem46.Checked)
                     Assert.False(f.ComboBox12.Visible OrElse f.MenuItem40.Checked)
                     Assert.Contains("小区画", Texts(f.ComboBox5))
                     Assert.DoesNotContain("会議室", Texts(f.ComboBox5))
                     f.MenuItem45.PerformClick()
                     Assert.Equal("細長い部屋計算 by サンプル設計(有)", f.Text)
                     ' In this mode the two dimension labels take other texts, and MenuItem14
                     ' restores "奥行(m)" later in the test.
                     Assert.Equal("間口3m未満", f.Label11.Text)
                     Assert.Equal("歩行距離ｍ", f.Label13.Text)
                     Assert.Contains("廊下", Texts(f.ComboBox5))
                     f.MenuItem14.PerformClick()
                     Assert.Equal("一般居室計算", f.StatusBar1.Panels(0).Text)
                     Assert.Equal("奥行(m)", f.Label13.Text)
                     Assert.Contains("会議室", Texts(f.ComboBox5))
                 End Sub)
    End Sub

    <Fact>
    Public Sub SearchSetsTheTemplateAndCountsAtOnce()
        ' A search (Button3) on a known room name fills in the ceiling band, the beam, the class
        ' and the detector type from its template row, and it also calculates at once while
        ' MenuItem28 is checked (see SettingsToggle).
        WithForm(Sub(f)
                     Fill(f, "倉庫", "10", "10")
                     f.Button3.PerformClick()
                     Assert.Equal("4m未満", f.ComboBox2.Text)
                     Assert.Equal("梁なし", f.ComboBox3.Text)
                     Assert.True(f.RadioButton3.Checked)
                     Assert.Equal(Chosen, f.Button6.BackColor)
                     Assert.False(f.RadioButton1.Visible OrElse f.RadioButton4.Visible)
                     Assert.Equal({"4m未満", "4m-8m未満", "8m以上"}, Texts(f.ComboBox2))
                     ' 10 by 10 gives 100 m², and 100 / 70 is about 1.43, which is rounded up to 2
                     ' detectors.
                     Assert.Equal("100/70/2", Result(f))
                     f.ComboBox10.Focus()
                     ' OnKeyPress is invoked with character 13 (Enter) to stand for pressing Enter
                     ' in the depth box, which should move focus on to the search button.
                     GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.ComboBox10, {New KeyPressEventArgs(ChrW(13))})
                     Assert.True(f.Button3.Focused)
                     ' An empty room name takes row 23, the first template.
                     Fill(f, "", "10", "20")
                     f.Button3.PerformClick()
                     ' 10 by 20 gives 200 m² against 150 per detector, and 1.33 is rounded up to
                     ' 2; the first template's type is not the one search chose for "倉庫", so
                     ' Button6 loses its highlight.
                     Assert.Equal("事務所", f.ComboBox5.Text)
                     Assert.Equal("200/150/2", Result(f))
                     Assert.NotEqual(Chosen, f.Button6.BackColor)
                     Assert.False(f.GroupBox2.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub SearchInTheOtherModesTakesTheirDefaultRows()
        ' Each of the two other modes falls back to its own default row on an empty room name, so
        ' the room name, the beam and the value all change with the mode.
        WithForm(Sub(f)
                     f.MenuItem37.PerformClick()
                     f.RadioButton3.Checked = True
                     Fill(f, "", "10", "10")
                     f.Button3.PerformClick()
                     Assert.Equal("小区画", f.ComboBox5.Text)
                     Assert.Equal("0.4m-1m未満", f.ComboBox3.Text)
                     ' 100 / 15 is about 6.67, rounded up to 7.
                     Assert.Equal("100/15/7", Result(f))
                     f.MenuItem38.PerformClick()
                     Fill(f, "", "2", "40")
                     f.Button3.PerformClick()
                     Assert.Equal("廊下", f.ComboBox5.Text)
                     ' In this mode the count comes from the depth, not from an area: 40 / 30 is
                     ' about 1.33, rounded up to 2.
                     Assert.Equal("/30/2", Result(f))
                 End Sub)
    End Sub

    ''' <summary>Calculates (Button2) after choosing mode, type, class, construction, ceiling and beam by hand.</summary>
    <Theory>
    <InlineData("MenuItem14", "Button5", "RadioButton4", "", "4m未満", "", "10", "10", "", "", "", "100/50/2")>
    <InlineData("MenuItem14", "Button5", "RadioButton2", "", "4m-15m未満", "", "10", "20", "", "", "", "200/75/3")>
    <InlineData("MenuItem14", "Button5", "RadioButton2", "", "15m-20m未満", "0.6m未満", "10", "10", "", "", "", "100/75/2")>
    <InlineData("MenuItem14", "Button6", "RadioButton2", "", "4m未満", "", "10", "10", "", "", "", "100/90/2")>
    <InlineData("MenuItem14", "Button6", "RadioButton3", "RadioButton6", "4m-8m未満", "", "10", "10", "", "", "", "100/25/4")>
    <InlineData("MenuItem14", "Button7", "RadioButton1", "", "4m未満", "", "10", "10", "", "", "", "100/70/2")>
    <InlineData("MenuItem14", "Button7", "RadioButton2", "", "4m-8m未満", "", "10", "10", "", "", "", "100/30/4")>
    <InlineData("MenuItem14", "Button8", "RadioButton3", "RadioButton6", "4m未満", "", "10", "10", "", "", "", "100/15/7")>
    <InlineData("MenuItem14", "Button9", "RadioButton2", "", "4m-8m未満", "", "10", "10", "", "", "", "100/45/3")>
    <InlineData("MenuItem14", "Button10", "", "RadioButton6", "4m-8m未満", "", "10", "10", "", "", "", "100/25/4")>
    <InlineData("MenuItem37", "Button5", "RadioButton3", "", "4m未満", "", "10", "10", "", "", "", "100/60/2")>
    <InlineData("MenuItem37", "Button5", "RadioButton2", "", "4m-15m未満", "", "10", "10", "", "", "", "100/60/2")>
    <InlineData("MenuItem37", "Button5", "RadioButton4", "", "4m未満", "", "10", "10", "", "", "", "100/20/5")>
    <InlineData("MenuItem37", "Button6", "RadioButton2", "", "4m未満", "", "10", "10", "", "", "", "100/20/5")>
    <InlineData("MenuItem37", "Button9", "RadioButton3", "RadioButton6", "4m-8m未満", "", "10", "10", "", "", "", "100/10/10")>
    <InlineData("MenuItem37", "Button7", "RadioButton1", "RadioButton6", "4m未満", "", "10", "10", "", "", "", "100/10/10")>
    <InlineData("MenuItem37", "Button8", "RadioButton2", "", "4m未満", "", "10", "10", "", "", "", "100/13/8")>
    <InlineData("MenuItem37", "Button10", "", "", "4m未満", "", "10", "10", "", "", "", "100/15/7")>
    <InlineData("MenuItem38", "Button5", "RadioButton4", "", "4m未満", "", "2", "40", "", "", "", "/20/2")>
    <InlineData("MenuItem38", "Button6", "RadioButton2", "RadioButton6", "4m未満", "", "2", "25", "", "", "", "/10/3")>
    <InlineData("MenuItem38", "Button9", "RadioButton3", "", "4m-8m未満", "", "2", "26", "", "", "", "/13/2")>
    <InlineData("MenuItem38", "Button7", "RadioButton1", "RadioButton6", "4m未満", "", "2", "20", "", "", "", "/8/3")>
    <InlineData("MenuItem38", "Button8", "RadioButton2", "RadioButton6", "4m未満", "", "2", "20", "", "", "", "/6/4")>
    <InlineData("MenuItem38", "Button7", "RadioButton3", "", "4m未満", "", "2", "20", "", "", "", "//")>
    <InlineData("MenuItem38", "Button10", "", "", "4m未満", "", "2", "26", "", "", "", "/13/2")>
    <InlineData("MenuItem40", "Button6", "RadioButton3", "", "4m未満", "0.4m-1m未満", "2", "2", "4", "", "", "4/70/1")>
    <InlineData("MenuItem40", "Button6", "RadioButton3", "", "4m未満", "0.4m-1m未満", "2", "2", "", "OK", "小区画の面積を入力してください。", "//")>
    <InlineData("MenuItem40", "Button6", "RadioButton3", "", "4m未満", "0.4m-1m未満", "2", "2", "8", "OK", "面積が規定以上です、警戒区域を変更して下さい。", "//")>
    <InlineData("MenuItem14", "Button5", "RadioButton3", "", "4m未満", "", "", "10", "", "OK", "間口又は奥行き寸法を入力して下さい。", "//")>
    <InlineData("MenuItem38", "Button5", "RadioButton3", "", "4m未満", "", "3", "20", "", "OK", "間口は3m未満が対象です。3m以上は一般居室にて計算して下さい。", "//")>
    <InlineData("MenuItem14", "Button5", "RadioButton3", "", "4m未満", "", "30", "30", "", "No", "部屋面積が900㎡です：600㎡を超える場合は警戒区域を分ける必要があります。" & vbCrLf & "計算を続けますか?", "//")>
    <InlineData("MenuItem37", "Button5", "RadioButton3", "", "4m未満", "", "30", "30", "", "Yes", "部屋面積が900㎡です：600㎡を超える場合は警戒区域を分ける必要があります。" & vbCrLf & "計算を続けますか?", "900/60/15")>
    <InlineData("MenuItem14", "Button5", "RadioButton3", "", "4m未満", "", "51", "10", "", "OK", "注意：一辺が５０ｍを超える場合は警戒区域を分ける必要があります。", "//")>
    <InlineData("MenuItem14", "Button5", "RadioButton3", "", "4m未満", "", "2", "30", "", "OK", "間口が3m未満の部屋は細長い部屋にて計算して下さい。", "//")>
    <InlineData("MenuItem14", "Button6", "RadioButton2", "RadioButton6", "4m未満", "", "10", "2", "", "OK", "間口が3m未満の部屋は細長い部屋にて計算して下さい。", "//")>
    <InlineData("MenuItem14", "Button6", "RadioButton3", "", "8m以上", "", "10", "10", "", "OK", "この感知器は8ｍ以上では使用できません。煙感知器を選択して下さい。", "//")>
    <InlineData("MenuItem14", "Button5", "RadioButton2", "", "20m以上", "", "10", "10", "", "OK", "煙感知器は２０ｍ以上では使用できません。他の感知器を選択して下さい。", "//")>
    <InlineData("MenuItem14", "Button6", "RadioButton3", "", "4m未満", "0.4m-1m未満", "10", "10", "", "OK", "梁が規定以上です「小区画が連続」で計算して下さい。", "//")>
    <InlineData("MenuItem14", "Button6", "RadioButton3", "", "4m未満", "1m以上", "10", "10", "", "OK", "梁が規定以上です,部屋の寸法を梁の所にして計算して下さい。", "//")>
    <InlineData("MenuItem37", "Button6", "RadioButton3", "", "4m未満", "梁なし", "10", "10", "", "OK", "梁が規定以下です「一般居室」で計算して下さい。", "//")>
    <InlineData("MenuItem14", "Button5", "RadioButton4", "", "4m-15m未満", "", "10", "10", "", "OK", "３種は、４ｍ以上では使用できません。１種又は２種を選択して下さい。", "//")>
    <InlineData("MenuItem14", "Button7", "RadioButton3", "", "4m-8m未満", "", "10", "10", "", "OK", "２種は、４ｍ以上では使用できません。１種又は特種を選択して下さい。", "100/35/3")>
    <InlineData("MenuItem37", "Button7", "RadioButton3", "", "4m未満", "", "10", "10", "", "OK", "２種は小区画では使用できません。１種に変更しました。", "100/13/8")>
    <InlineData("MenuItem14", "Button6", "", "", "4m未満", "", "10", "10", "", "OK", "感知器の種別を選択して下さい。", "//")>
    <InlineData("MenuItem14", "Button6", "RadioButton4", "", "4m未満", "", "10", "10", "", "OK", "差動スポット型感知器に３種はありません。", "//")>
    <InlineData("MenuItem14", "Button5", "RadioButton1", "", "4m未満", "", "10", "10", "", "OK", "煙感知器に特種はありません。", "//")>
    <InlineData("MenuItem14", "Button6", "RadioButton3", "", "4m未満", "1.5m", "10", "10", "", "OK", "梁の高さを入力して下さい。", "//")>
    <InlineData("MenuItem14", "Button5", "RadioButton2", "", "4m-15m未満", "", "10.02", "15", "", "", "", "150.3/75/3")>
    <InlineData("MenuItem37", "Button5", "RadioButton3", "", "4m未満", "", "6.01", "10", "", "", "", "60.1/60/2")>
    <InlineData("MenuItem38", "Button5", "RadioButton3", "", "4m未満", "", "2", "30.1", "", "", "", "/30/2")>
    <InlineData("MenuItem14", "Button5", "RadioButton3", "", "4m未満", "", "abc", "10", "", "OK", "間口又は奥行き寸法は数字を入力して下さい。", "//")>
    Public Sub CalculatesByTypeClassBandAndMode(mode As String, type As String, cls As String, construction As String, ceiling As String, beam As String,
                                                 width As String, depth As String, small As String, reply As String, message As String, expected As String)
        ' Every expected count in the data is the area, or in the corridor mode the depth, divided
        ' by the middle value and rounded up. For example 10.02 by 15 gives 150.3 m², and 150.3 /
        ' 75 = 2.004 gives 3; 30.1 / 30 in the corridor mode gives 2. Rows with a message either
        ' end with "//" (refused, or "No" to continue) or still show a result when the message
        ' only warns, as with "100/35/3".
        WithForm(Sub(f)
                     CType(Item(f, mode), MenuItem).PerformClick()
                     CType(Item(f, type), Button).PerformClick()
                     ' An empty class or construction name leaves that radio button group
                     ' untouched, which is how the "no class chosen" row reaches its message.
                     If cls <> "" Then CType(Item(f, cls), RadioButton).Checked = True
                     If construction <> "" Then CType(Item(f, construction), RadioButton).Checked = True
                     f.ComboBox2.Text = ceiling
                     If beam <> "" Then f.ComboBox3.Text = beam
                     ' ComboBox12 holds the small-section area and is used only by the MenuItem40
                     ' rows; empty text there gives the "enter the area" message, and "8" is over
                     ' the limit.
                     f.ComboBox12.Text = small
                     f.ComboBox9.Text = width
                     f.ComboBox10.Text = depth
                     ' The count is taken before the click so the assertions can tell that exactly
                     ' one message was shown, or none when the row expects none.
                     Dim seen = Messages.Count
                     ' The reply is set before Button2 is clicked because the message box opens
                     ' during that click; "Yes" and "No" matter only for the 900 m² rows, where
                     ' the answer decides whether calculation goes on.
                     If message <> "" Then Answer(reply)
                     f.Button2.PerformClick()
                     Assert.Equal(If(message = "", seen, seen + 1), Messages.Count)
                     If message <> "" Then Assert.Equal(message, Messages.Last())
                     Assert.Equal(expected, Result(f))
                 End Sub)
    End Sub

    ''' <summary>A run after one with a count, in a class the detector lacks, shows and stores no count.</summary>
    <Theory>
    <InlineData("MenuItem14", "Button5", "", "RadioButton2", "RadioButton1", "10", "10", "100/150/1", "煙感知器に特種はありません。")>
    <InlineData("MenuItem37", "Button5", "", "RadioButton3", "RadioButton1", "10", "10", "100/60/2", "煙感知器に特種はありません。")>
    <InlineData("MenuItem38", "Button5", "", "RadioButton4", "RadioButton1", "2", "40", "/20/2", "煙感知器に特種はありません。")>
    <InlineData("MenuItem38", "Button6", "RadioButton6", "RadioButton2", "RadioButton4", "2", "25", "/10/3", "差動スポット型感知器に３種はありません。")>
    <InlineData("MenuItem38", "Button7", "RadioButton6", "RadioButton1", "RadioButton3", "2", "20", "/8/3", "")>
    Public Sub RunInAClassTheDetectorLacksKeepsNoEarlierResult(mode As String, type As String, construction As String, good As String, bad As String,
                                                             width As String, depth As String, first As String, message As String)
        ' A first run must leave a result, and a second run in the same mode with only the class
        ' changed must then clear all three result boxes. It must also store nothing for that data
        ' number that browsing could show, so the earlier result is gone too.
        WithForm(Sub(f)
                     CType(Item(f, mode), MenuItem).PerformClick()
                     CType(Item(f, type), Button).PerformClick()
                     If construction <> "" Then CType(Item(f, construction), RadioButton).Checked = True
                     CType(Item(f, good), RadioButton).Checked = True
                     f.ComboBox9.Text = width
                     f.ComboBox10.Text = depth
                     f.Button2.PerformClick()
                     Assert.Equal(first, Result(f))
                     CType(Item(f, bad), RadioButton).Checked = True
                     Dim seen = Messages.Count
                     ' The last row expects no message at all, yet it still clears the result,
                     ' which matches the row in CalculatesByTypeClassBandAndMode that expects "//"
                     ' with no message.
                     If message <> "" Then Answer("OK")
                     f.Button2.PerformClick()
                     If message <> "" Then Assert.Equal(message, Messages.Last())
                     Assert.Equal(If(message = "", seen, seen + 1), Messages.Count)
                     Assert.Equal("//", Result(f))
                     ' MenuItem7 turns on browsing and Button1 shows the stored entry, so "//"
                     ' here means the failed run replaced the first result in storage as well as
                     ' on screen.
                     f.MenuItem7.PerformClick()
                     f.Button1.PerformClick()
                     Assert.Equal("//", Result(f))
                 End Sub)
    End Sub

    ''' <summary>The number is checked before the width, which each mode would refuse next.</summary>
    <Theory>
    <InlineData("MenuItem14", "101", "10")>
    <InlineData("MenuItem37", "0", "51")>
    <InlineData("MenuItem38", "0", "3")>
    Public Sub DataNumberOutside1To100StopsTheRun(mode As String, number As String, width As String)
        ' Each width would itself be refused in that mode (51 is over the 50 m side limit, 3 is
        ' too wide for the narrow-room mode), so seeing the number message instead proves the data
        ' number is checked first.
        WithForm(Sub(f)
                     CType(Item(f, mode), MenuItem).PerformClick()
                     f.TextBox1.Text = number
                     Fill(f, "", width, "20")
                     Answer("OK")
                     f.Button3.PerformClick()
                     Assert.Equal("1以上100以下の数値にして下さい。", Messages.Last())
                     Assert.Equal("//", Result(f))
                 End Sub)
    End Sub

    <Fact>
    Public Sub NextCalculationAndTheClears()
        ' Button11 clears only the shown result; Button4 moves on to the next data number and
        ' empties the room and size boxes, while MenuItem33 goes back to number 1 and empties the
        ' site.
        WithForm(Sub(f)
                     Fill(f, "倉庫", "10", "10")
                     f.Button3.PerformClick()
                     f.Button11.PerformClick()
                     Assert.Equal("//", Result(f))
                     f.Button4.PerformClick()
                     Assert.Equal("2", f.TextBox1.Text)
                     Assert.Equal("", f.ComboBox5.Text & f.ComboBox9.Text & f.ComboBox10.Text)
                     f.ComboBox4.Text = "現場A"
                     f.MenuItem33.PerformClick()
                     Assert.Equal("1", f.TextBox1.Text)
                     Assert.Equal("", f.ComboBox4.Text)
                     f.MenuItem7.PerformClick()
                     ' Browsing number 1 still finds "倉庫", so neither clear above removed the
                     ' stored result.
                     f.Button1.PerformClick()
                     Assert.Equal("倉庫", f.ComboBox5.Text)
                     ' The reply is set before MenuItem49 because it asks whether to clear every
                     ' result; with "Yes", browsing afterwards shows empty boxes.
                     Answer("Yes")
                     f.MenuItem49.PerformClick()
                     Assert.Equal("計算結果を全てクリアーしますか？", Messages.Last())
                     f.Button1.PerformClick()
                     Assert.Equal("", f.ComboBox5.Text & f.Label1.Text & f.TextBox7.Text)
                 End Sub)
    End Sub

    <Fact>
    Public Sub BrowsesStoredResultsWithTheirClass()
        WithForm(Sub(f)
                     ' The two searches store results under numbers 1 and 2, because Button4 moves
                     ' the data number on between them.
                     Fill(f, "宿直室", "5", "5")
                     f.Button3.PerformClick()
                     f.Button4.PerformClick()
                     Fill(f, "倉庫", "10", "10")
                     f.Button3.PerformClick()
                     Assert.False(f.Button1.Visible)
                     ' Button1 stays hidden until MenuItem35 turns browsing on, and turning it on
                     ' also checks MenuItem7; turning MenuItem7 off at the end hides Button1
                     ' again.
                     f.MenuItem35.PerformClick()
                     Assert.True(f.Button1.Visible AndAlso f.Button12.Visible AndAlso f.Button13.Visible AndAlso f.MenuItem7.Checked)
                     f.Button13.PerformClick()
                     Assert.Equal("宿直室", f.ComboBox5.Text)
                     Assert.True(f.RadioButton4.Checked)
                     ' 5 by 5 gives 25 m², and 25 / 50 = 0.5 is rounded up to 1; the stored class
                     ' and type come back with the result.
                     Assert.Equal("25/50/1", Result(f))
                     Assert.Equal(Chosen, f.Button5.BackColor)
                     f.Button12.PerformClick()
                     Assert.Equal("倉庫", f.ComboBox5.Text)
                     Assert.True(f.RadioButton3.Checked)
                     Assert.Equal(Chosen, f.Button6.BackColor)
                     f.TextBox1.Text = "1"
                     f.Button1.PerformClick()
                     Assert.Equal("一般居室", f.Label1.Text)
                     ' With the number box empty, Button13 leaves it empty instead of filling in a
                     ' number.
                     f.TextBox1.Text = ""
                     f.Button13.PerformClick()
                     Assert.Equal("", f.TextBox1.Text)
                     f.MenuItem7.PerformClick()
                     Assert.False(f.Button1.Visible)
                 End Sub)
    End Sub

    <Fact>
    Public Sub ExportsTheResultsAndReadsThemBack()
        WithForm(Sub(f)
                     Fill(f, "倉庫", "10", "10")
                     f.Button3.PerformClick()
                     Answer("Yes")
                     ' "Yes" is set first because the export asks for confirmation; the workbook
                     ' is expected to hold a header in row 2 and one row per stored result from
                     ' row 3, with the count in column 12.
                     Dim book = BookShownBy(Sub() f.MenuItem10.PerformClick())
                     Assert.Equal("計算コード", Cell(book, 2, 1))
                     Assert.Equal("倉庫", Cell(book, 3, 3))
                     Assert.Equal("2", Cell(book, 3, 12))
                     Answer("Yes")
                     f.MenuItem49.PerformClick()
                     ' AnswerFile supplies the path the open-file dialog in MenuItem9 returns, so
                     ' reading the file back needs no user input.
                     AnswerFile(Path.GetFullPath(book))
                     f.MenuItem9.PerformClick()
                     Assert.True(f.Button1.Visible)
                     ' The file is deleted before browsing, so the result shown afterwards must
                     ' come from what MenuItem9 already read, not from a later read of the file.
                     File.Delete(book)
                     f.Button1.PerformClick()
                     Assert.Equal("倉庫", f.ComboBox5.Text)
                     Assert.Equal("100/70/2", Result(f))
                 End Sub)
    End Sub

    <Fact>
    Public Sub ClosingWithAnEmptyDataNumberExportsNothing()
        ' Workbook files in the working folder are counted before and after closing, so that "Yes"
        ' to the export question with an empty data number can be shown to write no new file.
        Dim books = Directory.GetFiles(".", "Book*.xls").Length
        WithForm(Sub(f) f.TextBox1.Text = "", closing:="Yes")
        Assert.Equal("計算結果をエクセルに出力しますか？", Messages.Last())
        Assert.Equal(books, Directory.GetFiles(".", "Book*.xls").Length)
    End Sub

    <Fact>
    Public Sub ClosingOffersTheExport()
        ' The export is triggered by the closing reply "Yes" inside WithForm, so the whole form
        ' run is wrapped to capture the workbook it writes.
        Dim book = BookShownBy(Sub() WithForm(Sub(f)
                                                  Fill(f, "倉庫", "10", "10")
                                                  f.Button3.PerformClick()
                                              End Sub, closing:="Yes"))
        Assert.Equal("計算結果をエクセルに出力しますか？", Messages.Last())
        Assert.Equal("倉庫", Cell(book, 3, 3))
        File.Delete(book)
    End Sub

    <Fact>
    Public Sub ImportsTheTableAndOpensADatabase()
        WithForm(Sub(f)
                     ' Copies of the stored table and database are taken before the edit, so
                     ' importing each one restores row 23 to the name it had before.
                     File.Copy("C:\Denkiya\KAHOU.xls", "table.xls", True)
                     File.Copy("C:\Denkiya\KAHOU.kaz", "table.kaz", True)
                     f.MenuItem24.PerformClick()
                     f.TextBox8.Text = "23"
                     f.Button14.PerformClick()
                     f.TextBox9.Text = "応接室"
                     f.Button17.PerformClick()
                     AnswerFile(Path.GetFullPath("table.xls"))
                     ' The table is imported from the copy taken before the edit, so reloading row
                     ' 23 with Button14 shows the old name again, proving the import replaced the
                     ' edited row.
                     f.MenuItem12.PerformClick()
                     f.Button14.PerformClick()
                     Assert.Equal("事務所", f.TextBox9.Text)
                     f.TextBox9.Text = "応接室"
                     f.Button17.PerformClick()
                     AnswerFile(Path.GetFullPath("table.kaz"))
                     f.MenuItem13.PerformClick()
                     f.Button14.PerformClick()
                     Assert.Equal("事務所", f.TextBox9.Text)
                     ' After the database import, the room list is also rebuilt from the restored
                     ' data, so its first item is the old name again.
                     Assert.Equal("事務所", f.ComboBox5.Items(0))
                 End Sub)
    End Sub

    <Fact>
    Public Sub SearchesWithANewWidthAfterTheTableIsImported()
        WithForm(Sub(f)
                     File.Copy("C:\Denkiya\KAHOU.xls", "table.xls", True)
                     AnswerFile(Path.GetFullPath("table.xls"))
                     f.MenuItem12.PerformClick()
                     Fill(f, "倉庫", "13", "10")
                     f.Button3.PerformClick()
                     ' 13 by 10 gives 130 m², and 130 / 70 is about 1.86, rounded up to 2; the
                     ' search still finds the warehouse row after the import.
                     Assert.Equal("130/70/2", Result(f))
                 End Sub)
    End Sub

    <Fact>
    Public Sub OpeningTheAutosavedDatabaseListsOnlyTheSites()
        ' Closing the form autosaves KAHOU.kaz.
        WithForm(Sub(f)
                 End Sub)
        ' The second form skips the layout, so the copy taken here is the database the first form
        ' saved on close, and opening it must list only the one site.
        WithForm(Sub(f)
                     File.Copy("C:\Denkiya\KAHOU.kaz", "table.kaz", True)
                     AnswerFile(Path.GetFullPath("table.kaz"))
                     f.MenuItem13.PerformClick()
                     Assert.Equal({"サンプルビル"}, Texts(f.ComboBox4))
                 End Sub, lay:=False)
    End Sub

    <Fact>
    Public Sub EditedRowIsSavedOnCloseAndFoundOnTheNextOpen()
        WithForm(Sub(f)
                     ' MenuItem24 shows the row editor; TextBox8 takes the row number, and
                     ' Button14 loads that row into the edit fields.
                     f.MenuItem24.PerformClick()
                     Assert.True(f.GroupBox4.Visible)
                     f.TextBox8.Text = "23"
                     f.Button14.PerformClick()
                     Assert.Equal("事務所", f.TextBox9.Text)
                     Assert.Equal("煙感知器", f.ComboBox1.Text)
                     Assert.Equal("部屋名称", f.Label14.Text)
                     ' Button16 moves to the next row and Button15 moves back, so after both the
                     ' editor is on row 23 again.
                     f.Button16.PerformClick()
                     Assert.Equal("会議室", f.TextBox9.Text)
                     f.Button15.PerformClick()
                     Assert.Equal("23", f.TextBox8.Text)
                     f.TextBox9.Text = "応接室"
                     f.ComboBox6.Text = "1種"
                     ' Button17 writes the edited name and class into row 23, and Button18 then
                     ' empties both the number box and the name box.
                     f.Button17.PerformClick()
                     f.Button18.PerformClick()
                     Assert.Equal("", f.TextBox8.Text & f.TextBox9.Text)
                     f.TextBox8.Text = "300"
                     f.Button14.PerformClick()
                     f.Button16.PerformClick()
                     Assert.Equal("301", f.TextBox8.Text)
                     f.TextBox8.Text = "302"
                     f.Button14.PerformClick()
                     f.Button17.PerformClick()
                     ' Button15 from 400 and Button16 from -5 leave the number unchanged, while
                     ' 300 steps on to 301.
                     f.TextBox8.Text = "400"
                     f.Button15.PerformClick()
                     Assert.Equal("400", f.TextBox8.Text)
                     f.TextBox8.Text = "-5"
                     f.Button16.PerformClick()
                     Assert.Equal("-5", f.TextBox8.Text)
                     f.Button19.PerformClick()
                     Assert.False(f.GroupBox4.Visible)
                 End Sub)
        ' The second form skips the layout, so it must see row 23 as saved when the first form
        ' closed: the edited name comes first in the room list and the site list is unchanged.
        WithForm(Sub(f)
                     Assert.Equal("応接室", f.ComboBox5.Items(0))
                     Assert.Equal({"サンプルビル"}, Texts(f.ComboBox4))
                     Fill(f, "応接室", "10", "10")
                     f.Button3.PerformClick()
                     Assert.True(f.RadioButton2.Checked)
                     ' The edited row's class "1種" selects RadioButton2, and 100 / 150 is about
                     ' 0.67, rounded up to 1.
                     Assert.Equal("100/150/1", Result(f))
                 End Sub, lay:=False)
    End Sub

    <Fact>
    Public Sub SettingsToggle()
        WithForm(Sub(f)
                     ' With MenuItem28 cleared, a search no longer calculates by itself, so the
                     ' result stays empty until Button2 is clicked.
                     f.MenuItem5.PerformClick()
                     Assert.False(f.MenuItem28.Checked)
                     Fill(f, "倉庫", "10", "10")
                     f.Button3.PerformClick()
                     Assert.Equal("//", Result(f))
                     f.Button2.PerformClick()
                     Assert.Equal("100/70/2", Result(f))
                     f.MenuItem16.PerformClick()
                     Assert.False(f.Button9.Visible OrElse f.Button10.Visible)
                     ' MenuItem31 checks MenuItem26 and clears MenuItem23 and MenuItem30, which
                     ' raises the area warning limit from 600 m² to 1000 m².
                     f.MenuItem31.PerformClick()
                     Assert.True(f.MenuItem26.Checked)
                     Assert.False(f.MenuItem23.Checked OrElse f.MenuItem30.Checked)
                     Fill(f, "倉庫", "30", "30")
                     f.Button2.PerformClick()
                     ' At 900 m² no prompt appears now, and 900 / 70 is about 12.86, rounded up to
                     ' 13.
                     Assert.Equal("900/70/13", Result(f))
                     ' 30 by 40 gives 1200 m², which is over the new limit, so the prompt appears
                     ' and "No" stops the calculation.
                     Answer("No")
                     Fill(f, "倉庫", "30", "40")
                     f.Button2.PerformClick()
                     Assert.Equal("部屋面積が1200㎡です：1000㎡を超える場合は警戒区域を分ける必要があります。" & vbCrLf & "計算を続けますか?", Messages.Last())
                     f.MenuItem23.PerformClick()
                     Assert.True(f.MenuItem30.Checked)
                     Assert.False(f.MenuItem26.Checked OrElse f.MenuItem31.Checked)
                 End Sub)
    End Sub

    <Fact>
    Public Sub OpensTheOtherWindowsTheManualAndTheBoxes()
        WithForm(Sub(f)
                     ' The data file is deleted before each window opens, so the window raises the
                     ' message answered by the "OK" set just before.
                     File.Delete("C:\Denkiya\GAZOU.kaz")
                     Answer("OK")
                     f.MenuItem17.PerformClick()
                     Assert.Equal("受信機・他を開きます。", f.Label1.Text)
                     Answer("Yes")
                     ' Closing each window raises its own prompts, so their replies are set first:
                     ' one for Form6 and two for Form7.
                     Application.OpenForms.OfType(Of Form6)().Single().Close()
                     File.Delete("C:\Denkiya\JITEN.kaz")
                     Answer("OK")
                     f.MenuItem25.PerformClick()
                     Assert.Equal("豆辞典を開きます。", f.Label1.Text)
                     Answer("Yes", "OK")
                     Application.OpenForms.OfType(Of Form7)().Single().Close()
                     f.MenuItem27.PerformClick()
                     Assert.Equal("取扱い説明書を開きます。(C)", f.StatusBar1.Panels(1).Text)
                     ' Eight replies cover eight messages: one each for MenuItem19, MenuItem21 and
                     ' MenuItem20, and one for each of the five help labels.
                     Answer("OK", "OK", "OK", "OK", "OK", "OK", "OK", "OK")
                     f.MenuItem19.PerformClick()
                     Assert.Contains("バージョン　Ver2.0", Messages.Last())
                     f.MenuItem21.PerformClick()
                     f.MenuItem20.PerformClick()
                     Assert.Contains("問い合わせ", Messages.Last())
                     For Each help In {f.Label11, f.Label13, f.Label20, f.Label4, f.Label3}
                         ClickLabel(help)
                     Next
                     ' Counting back five from the last message lands on the one shown for
                     ' Label11, the first label clicked.
                     Assert.StartsWith("原則:一の警戒区域", Messages(Messages.Count - 5))
                     Assert.StartsWith("部屋名称は必ず入力", Messages.Last())
                     Assert.True(Answered)
                 End Sub)
    End Sub

    <Fact>
    Public Sub StartsTheCalculatorAndExits()
        WithForm(Sub(f)
                     ' The process is killed at once so the test leaves no calculator running.
                     Dim calculator = CalculatorStartedBy(Sub() f.MenuItem48.PerformClick())
                     Assert.NotNull(calculator)
                     calculator.Kill()
                     Answer("No")
                     ' "No" is set before exiting because exiting closes the form and raises the
                     ' export question; once the form is disposed, WithForm skips its own close.
                     f.MenuItem2.PerformClick()
                     Assert.True(f.IsDisposed)
                 End Sub)
    End Sub

End Class
