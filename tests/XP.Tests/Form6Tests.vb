''' <summary>
''' Tests Form6, an item browser over the GAZOU.kaz table. The tests cover listing names, looking up
''' an item's code, row number, text and picture, filtering by category, sketching on the picture,
''' editing and adding rows, importing from Excel, printing, and opening the other tools. Open shows
''' a form on a freshly laid folder, and Close answers the close question Yes and checks that it was
''' asked. Tests that save something close the form and reopen it with Open(False), so the saved
''' table is read back instead of being replaced.
''' </summary>
Public Class Form6Tests
    Private Const Cover = "C:\Denkiya\FIGHT.jpg"

    ''' <summary>Opens Form6 on the shipped table (or the one laid by the test).</summary>
    Private Function Open(Optional lay As Boolean = True) As Form6
        If lay Then LayDenkiya()
        Dim form As New Form6()
        form.Show()
        Return form
    End Function

    Private Sub Close(form As Form6)
        Answer("Yes")
        form.Close()
        form.Dispose()
        Assert.True(Answered)
    End Sub

    Private Function Items(form As Form6) As List(Of String)
        ' The items are copied into a list so that they can be indexed and compared with arrays.
        Return form.ComboBox1.Items.Cast(Of String).ToList()
    End Function

    <Fact>
    Public Sub OpensWithoutTable()
        File.Delete("C:\Denkiya\GAZOU.kaz")
        ' The OK answers the missing-table message raised while the form loads, and the Yes
        ' answers the close question.
        Answer("OK", "Yes")
        Using form As New Form6()
            form.Show()
            Assert.Equal("データベースファイルが見つかりません。", Messages.Last())
            form.Close()
        End Using
        Assert.True(Answered)
    End Sub

    <Fact>
    Public Sub OpenLoadsTableCoverAndList()
        Dim form = Open()
        Assert.Equal("データベースの読込完了(C)", form.StatusBar1.Panels(1).Text)
        Assert.NotNull(form.PictureBox1.Image)
        ' Rows 11 to the row before END: 25 items and 20 free rows.
        Assert.Equal(45, form.ComboBox1.Items.Count)
        Assert.Equal("P型1級受信機", Items(form)(0))
        Assert.Equal("消火栓表示灯", Items(form)(24))
        Assert.Equal("", Items(form)(25))
        Close(form)
    End Sub

    <Fact>
    Public Sub ShowsChosenItem()
        Dim form = Open()
        form.ComboBox1.Text = "炎感知器"
        ' Label1 shows the item's category and position code, and Label2 shows its row number.
        form.Button1.PerformClick()
        Assert.Equal("2- 6", form.Label1.Text)
        Assert.Equal("22", form.Label2.Text)
        Assert.StartsWith("炎から出る紫外線", form.TextBox1.Text)
        Assert.NotNull(form.PictureBox1.Image)
        ' With the picture file named after code 2- 5 removed, the lookup reports that no image
        ' exists and clears the picture.
        File.Delete("C:\Denkiya\2- 5.jpg")
        form.ComboBox1.Text = "光電式分離型感知器"
        form.Button1.PerformClick()
        Assert.Equal("2- 5", form.Label1.Text)
        Assert.Equal("該当画像なし", form.TextBox1.Text)
        Assert.Null(form.PictureBox1.Image)
        ' A name that is not in the table searches to the end and reports no match.
        form.ComboBox1.Text = "存在しない機器"
        form.Button1.PerformClick()
        Assert.Equal("最後まで検索しました。該当なし", form.TextBox1.Text)
        Close(form)
    End Sub

    <Fact>
    Public Sub NextAndBackStayInCategory()
        Dim form = Open()
        form.MenuItem6.PerformClick() ' 誘導灯
        form.ComboBox1.Text = "避難口誘導灯"
        form.Button1.PerformClick()
        ' Stepping back from the first item of the filtered category reports a return to the
        ' start.
        form.Button2.PerformClick()
        Assert.Equal("最初に戻りました。", form.TextBox1.Text)
        Dim codes As New List(Of String)
        For i = 1 To 4
            form.Button3.PerformClick()
            codes.Add(form.Label1.Text)
        Next
        ' Moving forward stops at 4- 4: the fourth press repeats that code and reports the end of
        ' the category.
        Assert.Equal({"4- 2", "4- 3", "4- 4", "4- 4"}, codes)
        Assert.Equal("最後まで検索しました。", form.TextBox1.Text)
        Assert.Equal("誘導標識", form.ComboBox1.Text)
        form.Button2.PerformClick()
        Assert.Equal("4- 3", form.Label1.Text)
        Assert.Equal("客席誘導灯", form.ComboBox1.Text)
        ' In 全て the rows follow one another across categories.
        form.MenuItem11.PerformClick()
        ' With every category shown, stepping back from 4- 3 passes 4- 2 and 4- 1 and then crosses
        ' into 3- 5.
        form.Button2.PerformClick()
        Assert.Equal("4- 2", form.Label1.Text)
        form.Button2.PerformClick()
        form.Button2.PerformClick()
        Assert.Equal("3- 5", form.Label1.Text)
        Close(form)
    End Sub

    <Fact>
    Public Sub CategoryFilterListsOnlyThatCategory()
        Dim form = Open()
        form.MenuItem49.PerformClick() ' context menu 誘導灯
        Assert.Equal({"避難口誘導灯", "通路誘導灯", "客席誘導灯", "誘導標識"}, Items(form))
        Assert.True(form.MenuItem6.Checked And form.MenuItem49.Checked)
        Assert.False(form.MenuItem11.Checked Or form.MenuItem44.Checked)
        Dim counts As New List(Of Integer)
        ' The main-menu and context-menu items for each category give the same counts, and the two
        ' every-category items each list all 45 rows.
        For Each item In {form.MenuItem3, form.MenuItem4, form.MenuItem5, form.MenuItem8, form.MenuItem46, form.MenuItem47, form.MenuItem48, form.MenuItem50, form.MenuItem11, form.MenuItem44}
            item.PerformClick()
            counts.Add(form.ComboBox1.Items.Count)
        Next
        Assert.Equal({6, 6, 5, 4, 6, 6, 5, 4, 45, 45}, counts)
        ' Switching back to every category resets the text to the first item.
        Assert.Equal("P型1級受信機", form.ComboBox1.Text)
        Close(form)
    End Sub

    Private Function Pixel(form As Form6, x As Integer, y As Integer) As Drawing.Color
        Dim box = form.PictureBox1
        Using picture As New Drawing.Bitmap(box.Width, box.Height)
            box.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, box.Width, box.Height))
            Return picture.GetPixel(x, y)
        End Using
    End Function

    <Fact>
    Public Sub SketchesDotsWithPenSizeAndColour()
        Dim form = Open()
        Dim move = GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' A move with no button held draws nothing, so (62, 62) stays white.
        move.Invoke(form.PictureBox1, {New MouseEventArgs(MouseButtons.None, 0, 60, 60, 0)})
        ' The left button draws a 5-pixel medium dot around (20, 20), so (22, 22) is red and (26,
        ' 26) is white.
        move.Invoke(form.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 0, 20, 20, 0)})
        ' Medium red from the start: a dot 5 pixels wide.
        Assert.Equal(Drawing.Color.Red.ToArgb(), Pixel(form, 22, 22).ToArgb())
        Assert.Equal(Drawing.Color.White.ToArgb(), Pixel(form, 26, 26).ToArgb())
        Assert.Equal(Drawing.Color.White.ToArgb(), Pixel(form, 62, 62).ToArgb())
        ' The thick pen reaches (26, 26), and the main and context menu items stay checked in
        ' step.
        form.MenuItem23.PerformClick() ' 太線
        form.MenuItem40.PerformClick() ' context 青
        Assert.True(form.MenuItem34.Checked And form.MenuItem27.Checked)
        Assert.False(form.MenuItem22.Checked Or form.MenuItem33.Checked Or form.MenuItem26.Checked Or form.MenuItem37.Checked)
        Assert.Equal(Drawing.Color.Blue.ToArgb(), Pixel(form, 26, 26).ToArgb())
        ' The thin pen reaches (21, 21) but not (23, 23).
        form.MenuItem32.PerformClick() ' context 細線
        form.MenuItem28.PerformClick() ' 緑
        Assert.Equal(Drawing.Color.Green.ToArgb(), Pixel(form, 21, 21).ToArgb())
        Assert.Equal(Drawing.Color.White.ToArgb(), Pixel(form, 23, 23).ToArgb())
        form.MenuItem42.PerformClick() ' context 絵画をクリア
        Assert.Equal(Drawing.Color.White.ToArgb(), Pixel(form, 21, 21).ToArgb())
        Close(form)
    End Sub

    <Fact>
    Public Sub EditedItemIsSavedInItsRow()
        Dim form = Open()
        form.ComboBox1.Text = "中継器"
        ' The item is looked up first, so the renamed text and the new description are saved into
        ' that item's own row by MenuItem16.
        form.Button1.PerformClick()
        form.ComboBox1.Text = "アナログ式中継器"
        form.TextBox1.Text = "感知器の信号を中継する。"
        form.MenuItem16.PerformClick()
        Assert.Equal("データベースの変更保存完了(C)", form.StatusBar1.Panels(1).Text)
        Close(form)
        ' The saved table keeps the 454000-byte length, the same size the import test writes.
        Assert.Equal(454000, New FileInfo("C:\Denkiya\GAZOU.kaz").Length)
        form = Open(False)
        Assert.Equal(45, form.ComboBox1.Items.Count)
        ' The renamed item keeps its place at index 5, and the items after it are not shifted.
        Assert.Equal("アナログ式中継器", Items(form)(5))
        Assert.Equal("炎感知器", Items(form)(11))
        form.ComboBox1.Text = "アナログ式中継器"
        form.Button1.PerformClick()
        Assert.Equal({"1- 6", "16", "感知器の信号を中継する。"}, {form.Label1.Text, form.Label2.Text, form.TextBox1.Text})
        Close(form)
    End Sub

    <Fact>
    Public Sub AddedItemLandsInFreeRowOfItsCategory()
        Dim form = Open()
        Answer("OK")
        ' Adding an item without a category filter selected is refused with a message.
        form.MenuItem19.PerformClick()
        Assert.Equal("メニューより登録する分類を指定して下さい。", Messages.Last())
        form.MenuItem47.PerformClick() ' context 感知器
        form.ComboBox1.Text = "炎感知器"
        form.Button1.PerformClick()
        form.ComboBox1.Text = "熱煙複合式感知器"
        form.TextBox1.Text = "熱と煙の両方を検出する感知器。"
        form.MenuItem19.PerformClick()
        ' In the detector category the new item takes code 2- 7 and the free row 36.
        Assert.Equal({"2- 7", "36"}, {form.Label1.Text, form.Label2.Text})
        form.MenuItem16.PerformClick()
        Close(form)
        ' Its picture is named after its code.
        File.Copy("C:\Denkiya\2- 6.jpg", "C:\Denkiya\2- 7.jpg", True)
        form = Open(False)
        form.MenuItem4.PerformClick()
        ' The detector category now lists 7 items, and the new one is last.
        Assert.Equal(7, form.ComboBox1.Items.Count)
        Assert.Equal("熱煙複合式感知器", Items(form)(6))
        form.ComboBox1.Text = "熱煙複合式感知器"
        form.Button1.PerformClick()
        Assert.Equal({"2- 7", "36", "熱と煙の両方を検出する感知器。"}, {form.Label1.Text, form.Label2.Text, form.TextBox1.Text})
        form.ComboBox1.Text = "炎感知器"
        form.Button1.PerformClick()
        Assert.StartsWith("炎から出る紫外線", form.TextBox1.Text)
        ' The next addition takes the next free row.
        form.ComboBox1.Text = "熱アナログ式感知器"
        form.MenuItem19.PerformClick()
        ' The second addition takes code 2- 8 and row 37.
        Assert.Equal({"2- 8", "37"}, {form.Label1.Text, form.Label2.Text})
        Close(form)
    End Sub

    <Fact>
    Public Sub AddedReceiverTakesNextNumber()
        Dim form = Open()
        form.MenuItem3.PerformClick() ' 受信機・発信機・他: 6 items
        form.ComboBox1.Text = "R型受信機"
        form.MenuItem19.PerformClick()
        ' The category holds 6 items, so the new receiver is numbered 1- 7.
        Assert.Equal("1- 7", form.Label1.Text)
        Close(form)
    End Sub

    <Fact>
    Public Sub ImportsTableFromExcel()
        LayDenkiya()
        ' A table made only of spaces still loads, as 990 blank entries.
        File.WriteAllBytes("C:\Denkiya\GAZOU.kaz", Enumerable.Repeat(CByte(32), 454000).ToArray())
        Dim form = Open(False)
        Assert.Equal(990, form.ComboBox1.Items.Count)
        ' The file dialog's answer is set before MenuItem20 opens it.
        AnswerFile(Path.Combine(DenkiyaFolder, "GAZOU.xls"))
        form.MenuItem20.PerformClick()
        Assert.Equal("エクセルを読込完了", form.StatusBar1.Panels(1).Text)
        form.MenuItem44.PerformClick()
        Assert.Equal(45, form.ComboBox1.Items.Count)
        form.MenuItem16.PerformClick()
        Close(form)
        form = Open(False)
        Assert.Equal("P型1級受信機", Items(form)(0))
        form.ComboBox1.Text = "消火栓表示灯"
        form.Button1.PerformClick()
        Assert.Equal({"5- 4", "35"}, {form.Label1.Text, form.Label2.Text})
        Close(form)
    End Sub

    <Fact>
    Public Sub PrintsPictureThroughPrintDialog()
        Dim form = Open()
        ' Cancel answers the dialog opened by MenuItem54; OK then lets MenuItem52 print.
        Answer("Cancel")
        form.MenuItem54.PerformClick()
        Assert.True(Answered)
        Answer("OK")
        Assert.NotNull(PrintedBy(Sub() form.MenuItem52.PerformClick()))
        Assert.True(Answered)
        ' The page gets the picture at (50, 50).
        Dim print = GetType(Drawing.Printing.PrintDocument).GetMethod("OnPrintPage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using page As New Drawing.Bitmap(100, 100)
            Using g = Drawing.Graphics.FromImage(page)
                g.Clear(Drawing.Color.Black)
                print.Invoke(form.PrintDocument1, {New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(0, 0, 100, 100), New Drawing.Rectangle(0, 0, 100, 100), Nothing)})
            End Using
            Assert.Equal(Drawing.Color.Black.ToArgb(), page.GetPixel(48, 48).ToArgb())
            Assert.Equal(Drawing.Color.White.ToArgb(), page.GetPixel(52, 52).ToArgb())
        End Using
        ' An item without a picture prints a blank page.
        File.Delete("C:\Denkiya\2- 5.jpg")
        form.ComboBox1.Text = "光電式分離型感知器"
        form.Button1.PerformClick()
        Answer("OK")
        Assert.NotNull(PrintedBy(Sub() form.MenuItem52.PerformClick()))
        Close(form)
    End Sub

    <Fact>
    Public Sub OpensDictionaryCalculatorManualAndBoxes()
        Dim form = Open()
        form.MenuItem14.PerformClick()
        ' MenuItem14 opens a single Form7, whose status bar reports that its table has been read.
        Dim dictionary = Application.OpenForms.OfType(Of Form7).Single()
        Assert.Equal("ＤＢ読込完了(C:)", dictionary.StatusBar1.Panels(0).Text)
        Answer("Yes")
        dictionary.Close()
        Dim calculator = CalculatorStartedBy(Sub() form.MenuItem17.PerformClick())
        Assert.NotNull(calculator)
        calculator.Kill()
        Dim printed As New StringWriter()
        Dim output = Console.Out
        ' Console output is redirected so that the path MenuItem51 writes can be checked; it ends
        ' with the manual's file name.
        Console.SetOut(printed)
        form.MenuItem51.PerformClick()
        Console.SetOut(output)
        Assert.EndsWith("C:\Denkiya\MANUAL.doc", printed.ToString().Trim())
        ' Three OKs answer the three information boxes, checked through their last three messages.
        Answer("OK", "OK", "OK")
        form.MenuItem12.PerformClick()
        form.MenuItem15.PerformClick()
        form.MenuItem13.PerformClick()
        Assert.Contains("バージョン　Ver1.0", Messages(Messages.Count - 3))
        Assert.Contains("担当：山　田", Messages(Messages.Count - 2))
        Assert.Contains("jaldavex有限会社", Messages.Last())
        ' No to the exit question keeps the form visible; Yes then hides it.
        Answer("No")
        form.MenuItem2.PerformClick()
        Assert.True(form.Visible)
        Assert.Equal("終了しますか？", Messages.Last())
        Answer("Yes")
        form.MenuItem2.PerformClick()
        Assert.False(form.Visible)
        Assert.True(Answered)
        form.Dispose()
    End Sub
End Class
