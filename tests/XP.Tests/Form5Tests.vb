''' <summary>
''' Drives Form5 through simulated clicks and checks what it shows: labels, menu checks, the route
''' picture, message boxes and exported workbooks. Controls and menu items are reached by name
''' through reflection. Each test opens a fresh form with Open, which first lays the data folder
''' unless the test is reopening to read back what the previous form saved. Each test ends with
''' Shut, which supplies the answer to the close prompt and asserts that the prompt was answered.
''' Calculation tests register conduits with buttons, press Button1 and compare the four result
''' labels that Result joins.
''' </summary>
Public Class Form5Tests

    ''' <summary>Opens the form on the shipped PBOX.kaz, as the program does.</summary>
    Private Function Open(Optional lay As Boolean = True) As Form5
        ' Laying is skipped when a test reopens the form, so the table and settings saved by the
        ' previous form are the ones loaded.
        If lay Then LayDenkiya()
        Dim form As New Form5()
        form.Show()
        ' DoEvents processes the window messages queued by Show before any assertion reads the
        ' form.
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Closes the form, answering its export question.</summary>
    Private Sub Shut(form As Form5, Optional reply As String = "No")
        ' The reply has to be set before Close, because closing asks the export question; Answered
        ' then confirms that the question was actually asked.
        Answer(reply)
        form.Close()
        form.Dispose()
        Assert.True(Answered)
    End Sub

    ''' <summary>Clicks the named controls or menu items in turn ("Button14 Button3 MenuItem45").</summary>
    Private Sub Click(form As Form5, names As String)
        ' Names are split on single spaces, so two spaces in a row yield an empty name and the
        ' property lookup in Item fails.
        For Each name In names.Split(" "c)
            Item(form, name).PerformClick()
        Next
    End Sub

    Private Function Item(form As Form5, name As String) As Object
        ' VB exposes WithEvents controls as non-public instance properties, so they are fetched
        ' that way. The result is typed Object, which lets PerformClick and Checked bind late for
        ' buttons and menu items alike.
        Return GetType(Form5).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    ''' <summary>Runs the action, which must show one new workbook, and gives its first sheet (the file is removed).</summary>
    Private Function Output(action As Action) As Object
        ' The workbook is deleted once its first sheet has been read, so exported files do not
        ' pile up in the working folder.
        Dim book = BookShownBy(action)
        Dim sheet = FirstSheet(book)
        File.Delete(book)
        Return sheet
    End Function

    ''' <summary>Marks a dot at (20, 20), as a move with the left button held over the picture does.</summary>
    Private Sub Mark(form As Form5)
        ' OnMouseMove is protected on Control, so it is invoked through reflection to raise the
        ' picture's MouseMove handler without a real pointer.
        Dim move = GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance)
        move.Invoke(form.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 0, 20, 20, 0)})
    End Sub

    ''' <summary>The colour the picture shows now at (x, 22).</summary>
    Private Function Pixel(form As Form5, x As Integer) As Integer
        ' The capture is the same size as the control, so any x passed in must be smaller than
        ' PictureBox1.Width.
        Using shot As New Bitmap(form.PictureBox1.Width, form.PictureBox1.Height)
            form.PictureBox1.DrawToBitmap(shot, New Rectangle(0, 0, shot.Width, shot.Height))
            Return shot.GetPixel(x, 22).ToArgb()
        End Using
    End Function

    Private Function Result(form As Form5) As String
        ' Labels 5 to 8 hold W, D, H and the bracing angle in that order, so the joined text
        ' matches strings such as "W=350 D=350 H=100 補強ｱﾝｸﾞﾙ=0".
        Return form.Label5.Text & " " & form.Label6.Text & " " & form.Label7.Text & " " & form.Label8.Text
    End Function

    <Fact>
    Public Sub OpensWithTheParameters()
        Dim form = Open()
        ' The defaults are the standard mode, the heavy-current class and automatic angle setting,
        ' one per line after the heading.
        Assert.Equal("現在の計算モードは" & vbCrLf & "標準計算" & vbCrLf & "強電計算" & vbCrLf & "アングル自動設定", form.Label29.Text)
        Assert.True(form.MenuItem6.Checked And form.MenuItem14.Checked And form.MenuItem10.Checked)
        Assert.Equal("50", form.ComboBox13.Text)
        Assert.Equal(3, form.ComboBox2.Items.Count)
        ' The starting route is the horizontal left bend, which is the picture held by PictureBox3
        ' in the route table further down.
        Assert.Same(form.PictureBox3.Image, form.PictureBox1.Image)
        Assert.True(form.MenuItem42.Checked And form.MenuItem59.Checked)
        Assert.Equal("データベースを読込み完了(C)", form.StatusBar1.Panels(1).Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub RegistersConduitsTierByTierAndUndoes()
        Dim form = Open()
        ' Buttons 6, 21 and 22 add conduits 19, 92 and 104 to tier 1, and TextBox4 joins them with
        ' '+'.
        Click(form, "Button6 Button21 Button22")
        Assert.Equal("19+92+104", form.TextBox4.Text)
        ' Button3 moves on to tier 2 and Button14 registers a 22 there.
        Click(form, "Button3 Button14")
        Assert.Equal("2段目", form.TextBox3.Text)
        Assert.Equal("現在の登録状況" & vbCrLf & "1段目=19+92+104" & vbCrLf & "2段目=22", form.TextBox2.Text)
        Click(form, "Button23")
        Assert.Equal("1段目", form.TextBox3.Text)
        ' After Button23 steps back to tier 1, MenuItem24 removes that tier's last conduit, 104,
        ' and the summary no longer lists tier 2.
        Click(form, "MenuItem24")
        Assert.Equal("現在の登録状況" & vbCrLf & "1段目=19+92", form.TextBox2.Text)
        ' Tiers 2 to 10 each receive one conduit, so the Button3 press after the loop asks for an
        ' eleventh tier.
        For tier = 2 To 10
            Click(form, "Button3 Button7")
        Next
        ' The OK is queued before the click because the limit message is raised during that click.
        Answer("OK")
        Click(form, "Button3")
        Assert.Equal("登録段数は10段迄です。", Messages.Last())
        Assert.Equal("10段目", form.TextBox3.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub EachRouteShowsItsPictureAndTitle()
        Dim form = Open()
        ' Each tuple holds the item to click, its paired item in the other menu, the picture
        ' expected and the route name used in the title. The list ends on the left bend, which
        ' puts the form back on its starting route.
        Dim routes = {
            ("MenuItem43", "MenuItem60", form.PictureBox4, "水平右曲り"),
            ("MenuItem62", "MenuItem44", form.PictureBox5, "ストレート"),
            ("MenuItem45", "MenuItem64", form.PictureBox6, "立上げ"),
            ("MenuItem65", "MenuItem46", form.PictureBox7, "立下げ"),
            ("MenuItem47", "MenuItem67", form.PictureBox9, "ねじり左曲り"),
            ("MenuItem68", "MenuItem48", form.PictureBox8, "ねじり右曲り"),
            ("MenuItem59", "MenuItem42", form.PictureBox3, "水平左曲り")}
        For Each route In routes
            Click(form, route.Item1)
            Assert.Same(route.Item3.Image, form.PictureBox1.Image)
            ' The title is the route name followed by a fixed calculation suffix.
            Assert.Equal(route.Item4 & "計算 by jaldavex(有)", form.Text)
            Assert.True(Item(form, route.Item2).Checked)
            ' Exactly two of the fourteen route items may be checked, the clicked one and its
            ' pair, which proves that every other route item was cleared.
            Assert.Equal(2, {42, 43, 44, 45, 46, 47, 48, 59, 60, 62, 64, 65, 67, 68}.Count(Function(i) Item(form, "MenuItem" & i).Checked))
        Next
        ' Clicking the paired items from the other menu must select the same pictures.
        For Each route In routes
            Click(form, route.Item2)
            Assert.Same(route.Item3.Image, form.PictureBox1.Image)
        Next
        ' A route item is not also a marking colour: red stays the colour.
        Assert.True(form.MenuItem34.Checked)
        Assert.False(form.MenuItem38.Checked)
        Shut(form)
    End Sub

    ''' <summary>
    ''' Each row gives the route and current-class items, then the conduits, with Button3 starting a
    ''' new tier. For example, MenuItem42 with Button14 and Button15 in a single tier gives W=350
    ''' D=350 H=100 with no angle. The last row also selects the saving mode with MenuItem7.
    ''' </summary>
    <Theory>
    <InlineData("MenuItem42 MenuItem14", "Button14 Button15", "W=350 D=350 H=100 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem60 MenuItem15", "Button6 Button7 Button3 Button8", "W=200 D=200 H=300 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem43 MenuItem14", "Button18 Button6 Button3 Button19", "W=650 D=650 H=400 補強ｱﾝｸﾞﾙ=30")>
    <InlineData("MenuItem44 MenuItem14", "Button16 Button17", "W=250 D=400 H=150 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem62 MenuItem15", "Button6 Button7 Button3 Button20", "W=250 D=600 H=400 補強ｱﾝｸﾞﾙ=30")>
    <InlineData("MenuItem45 MenuItem14", "Button15", "W=150 D=300 H=300 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem64 MenuItem14", "Button14 Button3 Button15 Button3 Button18", "W=250 D=850 H=850 補強ｱﾝｸﾞﾙ=40")>
    <InlineData("MenuItem65 MenuItem14", "Button14 Button3 Button15 Button3 Button18", "W=250 D=600 H=600 補強ｱﾝｸﾞﾙ=30")>
    <InlineData("MenuItem48 MenuItem14", "Button7 Button9", "W=350 D=350 H=250 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem7 MenuItem44 MenuItem15", "Button7 Button7", "W=140 D=130 H=70 補強ｱﾝｸﾞﾙ=0")>
    Public Sub CalculatesEachRouteAndClass(setting As String, pipes As String, expected As String)
        Dim form = Open()
        Click(form, setting)
        Click(form, pipes)
        Click(form, "Button1")
        Assert.Equal(expected, Result(form))
        Shut(form)
    End Sub

    ''' <summary>A tier's largest conduit is found among all of that tier's conduits, however many the last tier holds.</summary>
    <Theory>
    <InlineData("MenuItem45 MenuItem15", "W=300 D=350 H=350 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem67 MenuItem15", "W=300 D=350 H=300 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem68 MenuItem14", "W=950 D=1100 H=400 補強ｱﾝｸﾞﾙ=50")>
    Public Sub TakesEachTiersLargestConduit(setting As String, expected As String)
        Dim form = Open()
        ' Tier 1 holds Button13 and Button22, while tier 2 holds only Button13, so the largest
        ' conduit of a last tier with a single member must still be found.
        Click(form, setting & " Button13 Button22 Button3 Button13 Button1")
        Assert.Equal(expected, Result(form))
        Shut(form)
    End Sub

    ''' <summary>A rise stacks each tier's bend on the tiers before it, as a drop does on the tiers after it.</summary>
    <Theory>
    <InlineData("MenuItem45", "Button22 Button3 Button6")>
    <InlineData("MenuItem46", "Button6 Button3 Button22")>
    Public Sub RiseAndDropStackOnlyTheTiersPassed(route As String, pipes As String)
        Dim form = Open()
        ' The rise and the drop receive the same conduits in reverse tier order and must give the
        ' same size, because each stacks on the opposite side.
        Click(form, route & " " & pipes & " Button1")
        Assert.Equal("W=350 D=950 H=950 補強ｱﾝｸﾞﾙ=50", Result(form))
        Shut(form)
    End Sub

    ''' <summary>The widest tier is searched among this data no.'s tiers only, not an earlier one's.</summary>
    <Theory>
    <InlineData("MenuItem42", "W=200 D=200 H=250 補強ｱﾝｸﾞﾙ=0")>
    <InlineData("MenuItem47", "W=200 D=350 H=150 補強ｱﾝｸﾞﾙ=0")>
    Public Sub WidestTierIsThisDataNumbers(route As String, expected As String)
        Dim form = Open()
        ' The first data no. includes a tier of three Button22 conduits; Button2 then moves to the
        ' next data no. and registers smaller tiers, so the result must not take its width from
        ' the first data no.
        Click(form, route & " Button6 Button3 Button6 Button3 Button22 Button22 Button22 Button1 Button2")
        Click(form, "Button6 Button3 Button6 Button1")
        Assert.Equal(expected, Result(form))
        Shut(form)
    End Sub

    <Fact>
    Public Sub BendsElevenConduitsAndMoreInOneTier()
        Dim form = Open()
        ' Twelve conduits go into a single tier, one more than eleven, checking that a tier
        ' holding more than eleven is still bent.
        For i = 1 To 12
            Click(form, "Button6")
        Next
        Click(form, "Button1")
        Assert.Equal("W=950 D=950 H=200 補強ｱﾝｸﾞﾙ=50", Result(form))
        Shut(form)
    End Sub

    <Fact>
    Public Sub AngleRuleFollowsTheMenu()
        Dim form = Open()
        ' With MenuItem11 a single Button7 conduit gets a 30 angle; MenuItem12 removes angles
        ' altogether, which also gives a smaller W.
        Click(form, "MenuItem11 Button7 Button1")
        Assert.Equal("W=300 D=300 H=150 補強ｱﾝｸﾞﾙ=30", Result(form))
        Click(form, "MenuItem12 Button1")
        Assert.Equal("W=250 D=250 H=100 補強ｱﾝｸﾞﾙ=0", Result(form))
        Assert.EndsWith("アングル全てなし", form.Label29.Text)
        Click(form, "MenuItem10")
        Assert.EndsWith("アングル自動設定", form.Label29.Text)
        Shut(form)
    End Sub

    ''' <summary>The mode comes from the menu or from the settings panel's buttons.</summary>
    <Theory>
    <InlineData("MenuItem7")>
    <InlineData("MenuItem28 Button25")>
    Public Sub AngleRuleFollowsTheMenuInTheActiveMode(mode As String)
        Dim form = Open()
        ' Three Button8 conduits are calculated once in the chosen mode, then again after
        ' MenuItem14 changes the class. Only the second result is checked, so the angle rule
        ' picked with MenuItem11 has to survive that change.
        Click(form, mode & " MenuItem11 Button8 Button8 Button8 Button1 MenuItem14 Button1")
        Assert.Equal("W=370 D=370 H=130 補強ｱﾝｸﾞﾙ=25", Result(form))
        Shut(form)
    End Sub

    <Fact>
    Public Sub MarkingColourLeavesTheRouteAlone()
        Dim form = Open()
        ' MenuItem64 is the pair of the rise item MenuItem45, and MenuItem35 picks blue as the
        ' marking colour without altering the route checks.
        Click(form, "MenuItem64 MenuItem35")
        Assert.True(form.MenuItem45.Checked)
        Assert.False(form.MenuItem47.Checked)
        Mark(form)
        Assert.Equal(Color.Blue.ToArgb(), Pixel(form, 22))
        Click(form, "MenuItem47")
        Assert.Equal("ねじり左曲り計算 by jaldavex(有)", form.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub CalculateRefusesAWrongDataNumberAndAnEmptyBox()
        Dim form = Open()
        ' Pressing calculate with nothing registered gives the register-first message.
        Answer("OK")
        Click(form, "Button1")
        Assert.Equal("配管を登録してから「計算」をクリックして下さい。", Messages.Last())
        ' A data no. that is not numeric is refused, and Label5 stays empty because no result was
        ' written.
        form.TextBox1.Text = "abc"
        Answer("OK")
        Click(form, "Button6 Button1")
        Assert.Equal("データNOは数字を入力して下さい。", Messages.Last())
        Assert.Equal("", form.Label5.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub NextDataNumberClearsTheTiersUpTo100()
        Dim form = Open()
        ' Button2, pressed after a calculation, advances the data no. to 2 and clears the tier
        ' counter, the summary and the result.
        Click(form, "Button6 Button3 Button7 Button1 Button2")
        Assert.Equal("2", form.TextBox1.Text)
        Assert.Equal("1段目", form.TextBox3.Text)
        Assert.Equal("", form.TextBox2.Text + form.Label5.Text)
        ' A data no. of 100 is the last one allowed, so pressing Button2 again reports the limit.
        form.TextBox1.Text = "100"
        Answer("OK")
        Click(form, "Button2")
        Assert.Equal("1回につき100データ迄の計算です。", Messages.Last())
        Shut(form)
    End Sub

    <Fact>
    Public Sub ModesAndClassesShowInTheSummary()
        Dim form = Open()
        ' The saving mode with the weak-current class sets ComboBox13 to 10.
        Click(form, "MenuItem7 MenuItem15")
        Assert.Equal("現在の計算モードは" & vbCrLf & "節約計算" & vbCrLf & "弱電計算" & vbCrLf & "アングル自動設定", form.Label29.Text)
        Assert.Equal("10", form.ComboBox13.Text)
        ' MenuItem28 opens the settings panel. There Button26 switches ComboBox2 to input-disabled
        ' and restores 50, and Button24 returns it to standard.
        Click(form, "MenuItem28 Button26")
        Assert.Equal("入力禁止", form.ComboBox2.Text)
        Assert.Equal("50", form.ComboBox13.Text)
        Click(form, "Button24")
        Assert.Equal("標準", form.ComboBox2.Text)
        Click(form, "MenuItem8 MenuItem14")
        Assert.Equal("現在の計算モードは" & vbCrLf & "ユーザー計算" & vbCrLf & "強電計算" & vbCrLf & "アングル自動設定", form.Label29.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub ParametersRegisteredAndSavedAreFoundAgain()
        Dim form = Open()
        Click(form, "MenuItem21")
        Assert.True(form.GroupBox2.Visible)
        ' Labels have no PerformClick, so the protected OnClick is invoked through reflection.
        form.Label28.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.Label28, {EventArgs.Empty})
        Assert.StartsWith("計算結果をエクセルへ出力の説明", form.TextBox2.Text)
        ' The value is typed in full-width digits and is read back as "20", so registering it
        ' normalises the digits.
        form.ComboBox13.Text = "２０"
        Click(form, "Button27 Button28")
        Assert.False(form.GroupBox2.Visible)
        ' MenuItem18 saves the parameters; the form is then reopened without laying so that the
        ' saved file is the one read.
        Click(form, "MenuItem15 MenuItem18")
        Shut(form)
        form = Open(False)
        Assert.Equal("20", form.ComboBox13.Text)
        Assert.True(form.MenuItem15.Checked)
        Click(form, "Button7 Button1")
        Assert.Equal("W=140 D=140 H=80 補強ｱﾝｸﾞﾙ=0", Result(form))
        ' With the table file deleted, the next save reports it as missing.
        File.Delete("C:\Denkiya\PBOX.kaz")
        Answer("OK")
        Click(form, "MenuItem18")
        Assert.StartsWith("データベースファイルが見つかりません。", Messages.Last())
        Shut(form)
    End Sub

    <Fact>
    Public Sub NameHistoryPutsTheNameOnTop()
        Dim form = Open()
        ' Names A, B and A are used for three successive data numbers. The history then leaves the
        ' current name A out of its items and puts B first, followed by a blank entry.
        For Each name In {"A", "B", "A"}
            form.ComboBox1.Text = name
            Click(form, "Button6 Button1 Button2")
        Next
        Assert.Equal("A", form.ComboBox1.Text)
        Assert.Equal("B", form.ComboBox1.Items(0))
        Assert.Equal("", form.ComboBox1.Items(1))
        Answer("Yes")
        Dim sheet = Output(Sub() Click(form, "MenuItem77"))
        ' Row 2, columns 2 to 4 of the export, hold the name of each data no. in turn.
        Assert.Equal({"A", "B", "A"}, {2, 3, 4}.Select(Function(c) sheet.Cells(2, c).Value))
        Shut(form)
        form = Open(False)
        Assert.Equal({"B", "A"}, form.ComboBox1.Items.Cast(Of String).Take(2))
        Shut(form)
    End Sub

    <Fact>
    Public Sub BlankNamesSavedStayOutOfTheHistory()
        Dim form = Open()
        ' Saving with no names entered must leave the history empty when the form is reopened.
        Click(form, "MenuItem18")
        Shut(form)
        form = Open(False)
        Assert.Empty(form.ComboBox1.Items)
        Shut(form)
    End Sub

    <Fact>
    Public Sub CalculatesWithANewNameAfterImportingTheShippedTable()
        Dim form = Open()
        ' The file dialog's answer is set before MenuItem55 opens it.
        AnswerFile(Path.GetFullPath("C:\Denkiya\PBOX.xls"))
        Click(form, "MenuItem55")
        form.ComboBox1.Text = "新規"
        Click(form, "Button6 Button1")
        Assert.Equal("新規", form.ComboBox1.Items(0))
        Shut(form)
    End Sub

    <Fact>
    Public Sub ImportsTheTableFromExcel()
        Dim form = Open()
        Dim book As NPOI.HSSF.UserModel.HSSFWorkbook
        Using stream = File.OpenRead("C:\Denkiya\PBOX.xls")
            book = New NPOI.HSSF.UserModel.HSSFWorkbook(stream)
        End Using
        ' NPOI indexes are zero-based, so this writes 20 into the third cell of the fourteenth
        ' row; after the import and the switch to saving mode, that value appears in ComboBox13.
        book.GetSheet("Sheet1").GetRow(13).GetCell(2).SetCellValue(20)
        Using stream = File.Create("table.xls")
            book.Write(stream)
        End Using
        AnswerFile(Path.GetFullPath("table.xls"))
        Click(form, "MenuItem55 MenuItem7")
        Assert.Equal("20", form.ComboBox13.Text)
        Assert.Equal("4.25", form.ComboBox4.Text)
        ' The binary table is copied under an .xls name, so opening it as a workbook fails and the
        ' import reports its error.
        File.Copy("C:\Denkiya\PBOX.kaz", "bad.xls", True)
        AnswerFile(Path.GetFullPath("bad.xls"))
        Answer("OK")
        Click(form, "MenuItem55")
        Assert.Equal("エクセルファイルを開くでエラーが発生しました。", Messages.Last())
        Shut(form)
    End Sub

    <Fact>
    Public Sub ExportsEveryTierOfEveryDataNumber()
        Dim form = Open()
        ' Data no. 1 gets ten tiers of conduit 19; data no. 2 gets Button7 and, in a second tier,
        ' Button8.
        Click(form, "Button6")
        For tier = 2 To 10
            Click(form, "Button3 Button6")
        Next
        Click(form, "Button1 Button2 Button7 Button3 Button8 Button1")
        Answer("Yes")
        Dim sheet = Output(Sub() Click(form, "MenuItem77"))
        ' Rows 206 and 23 and 46 are fixed positions in the export layout and are checked as they
        ' stand.
        Assert.Equal("10 段目　1本目", sheet.Cells(206, 1).Value)
        Assert.Equal("19", sheet.Cells(206, 2).Value)
        Assert.Equal("2", sheet.Cells(23, 3).Value)
        Assert.Equal("31", sheet.Cells(46, 3).Value)
        ' Closing with Yes exports again, so that workbook is deleted as well.
        File.Delete(BookShownBy(Sub() Shut(form, "Yes")))
    End Sub

    <Fact>
    Public Sub CloseWithYesExportsOnlyWhenTheSettingSaysSo()
        Dim form = Open()
        Click(form, "MenuItem28")
        ' ComboBox17 is set to the do-not-export choice, and Button27 registers the settings
        ' before the calculation.
        form.ComboBox17.Text = "しない"
        Click(form, "Button27 Button6 Button1")
        ' The workbook count is taken before closing, so an equal count afterwards shows that Yes
        ' exported nothing.
        Dim books = Directory.GetFiles(".", "Book*.xls").Length
        Shut(form, "Yes")
        Assert.Equal(books, Directory.GetFiles(".", "Book*.xls").Length)
    End Sub

    <Fact>
    Public Sub ExplanationDiagramAndItsColourButtons()
        Dim form = Open()
        Click(form, "MenuItem4")
        Assert.Same(form.PictureBox2.Image, form.PictureBox1.Image)
        Click(form, "Button35")
        Assert.Equal(Color.FromArgb(&HC0, &HFF, &HFF), form.Label18.BackColor)
        Click(form, "Button4")
        Assert.Equal(Color.FromArgb(&HC0, &HFF, &HC0), form.Label18.BackColor)
        Assert.Equal(Color.FromArgb(&HC0, &HFF, &HFF), form.Label27.BackColor)
        ' MenuItem56 leaves the diagram: the route picture returns and Button31 is hidden.
        Click(form, "MenuItem56")
        Assert.Same(form.PictureBox3.Image, form.PictureBox1.Image)
        Assert.False(form.Button31.Visible)
        Shut(form)
    End Sub

    <Fact>
    Public Sub SketchesOnThePicture()
        Dim form = Open()
        Mark(form)
        Assert.Equal(Color.Red.ToArgb(), Pixel(form, 22))
        ' After the change of size and colour, the pixel at x 26, outside the first dot, is
        ' yellow. MenuItem40 then clears the mark.
        Click(form, "MenuItem32 MenuItem49")
        Assert.Equal(Color.Yellow.ToArgb(), Pixel(form, 26))
        Click(form, "MenuItem40")
        Assert.NotEqual(Color.Yellow.ToArgb(), Pixel(form, 22))
        Shut(form)
    End Sub

    <Fact>
    Public Sub LowerBandAndDiameterTable()
        Dim form = Open()
        Dim height = form.Height
        ' MenuItem69 opens the lower band, which makes the form taller, and MenuItem19 returns it
        ' to its original height.
        Click(form, "MenuItem69")
        Assert.True(form.Height > height)
        Click(form, "MenuItem19")
        Assert.Equal(height, form.Height)
        Click(form, "MenuItem75")
        Assert.StartsWith("厚鋼配管の外径寸法", form.TextBox2.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub ManualCalculatorBoxesAndExit()
        Dim form = Open()
        Click(form, "MenuItem71")
        Assert.Equal("取扱い説明書を開きます。(C)", form.StatusBar1.Panels(1).Text)
        ' The calculator process is killed so that it does not outlive the test.
        Dim calculator = CalculatorStartedBy(Sub() Click(form, "MenuItem25"))
        Assert.NotNull(calculator)
        calculator.Kill()
        ' Three OKs are queued, one for each information box, and the version text is in the
        ' second-to-last message.
        Answer("OK", "OK", "OK")
        Click(form, "MenuItem52 MenuItem53 MenuItem54")
        Assert.Contains("バージョン　Ver2.0", Messages(Messages.Count - 2))
        Answer("No")
        ' The exit item hides the form even when the export question is answered No.
        Click(form, "MenuItem2")
        Assert.False(form.Visible)
        form.Dispose()
    End Sub

End Class
