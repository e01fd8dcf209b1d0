Public Class Form3Tests

    ''' <summary>Opens the form, on the shipped table unless told to keep the one in place.</summary>
    Private Shared Function Open(Optional lay As Boolean = True) As Form3
        ' Skipping LayDenkiya keeps the files already in place, which a reopen after a close or a
        ' deleted table needs.
        If lay Then LayDenkiya()
        Dim form As New Form3()
        form.Show()
        Return form
    End Function

    ''' <summary>Closes the form, answering No to the export question.</summary>
    Private Shared Sub Shut(form As Form3)
        Answer("No")
        form.Close()
        ' Dispose follows Close so the form is gone even if the close was held; Answered must be
        ' true, so the close did ask its question.
        form.Dispose()
        Assert.True(Answered)
    End Sub

    ''' <summary>Clicks a control that has no PerformClick (a label, a picture).</summary>
    Private Shared Sub Tap(control As Control)
        ' OnClick is protected, so reflection raises the Click event on controls that lack
        ' PerformClick.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Enters a load and a length and presses 計算.</summary>
    Private Shared Sub Calc(form As Form3, load As String, length As String, Optional size As String = "")
        form.ComboBox11.Text = load
        form.ComboBox3.Text = length
        ' An empty size is typed as well, so that a size left by an earlier calculation does not
        ' carry over into this one.
        form.ComboBox4.Text = size
        form.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub OpensFromTheTable()
        Dim form = Open()
        ' After loading, the form shows the start-up values read from the table, and MenuItem2 is
        ' checked.
        Assert.Equal("データベースを読込完了(C:)", form.StatusBar1.Panels(1).Text)
        Assert.Equal("3φ3W", form.Label27.Text)
        Assert.Equal("200", form.ComboBox1.Text)
        Assert.Equal("1", form.ComboBox5.Text)
        Assert.True(form.MenuItem2.Checked)
        Assert.Equal("CVT", form.Button4.Text)
        Assert.Equal("1", form.TextBox1.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub CalculatesASize()
        Dim form = Open()
        form.ComboBox11.Text = "10"
        form.ComboBox3.Text = "50"
        ' Enter (character 13) pressed on Button1 must calculate just as a click does; a load of
        ' 10 over a length of 50 gives 36.08 and CVT14, the baseline that later tests vary.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.Button1, {New KeyPressEventArgs(Chr(13))})
        Assert.Equal("36.08", form.TextBox11.Text)
        Assert.Equal("CVT14", form.ComboBox4.Text)
        Assert.Equal("86", form.TextBox10.Text)
        Assert.Equal({"1.658", "0.1037", "1.661"}, {form.Label19.Text, form.Label20.Text, form.Label24.Text})
        Assert.Equal({"4.338", "2.16"}, {form.ComboBox6.Text, form.ComboBox7.Text})
        Assert.Equal({"3.96", "1.98"}, {form.TextBox13.Text, form.TextBox14.Text})
        Assert.Equal({"50AF", "45AT", "IV3.5", "IV5.5"}, {form.Label36.Text, form.Label37.Text, form.Label34.Text, form.Label35.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub OpensWithoutTheTableWithAMessage()
        LayDenkiya()
        ' Without the table the form still opens, after an OK answer to the missing-file box.
        File.Delete("C:\Denkiya\DENATU.veltenor")
        Answer("OK")
        Dim form = Open(False)
        Assert.Equal("データベースファイルが見つかりません。", Messages.Last())
        Answer("OK")
        Shut(form)
    End Sub

    <Fact>
    Public Sub SettingsMenusAndButtons()
        Dim form = Open()
        form.MenuItem20.PerformClick()
        ' MenuItem20 switches the system and the defaults it shows, and Button4 is then refused
        ' with a box because the three-core cable does not fit that system.
        Assert.Equal({"1φ2W", "100", "0.9"}, {form.Label27.Text, form.ComboBox1.Text, form.ComboBox12.Text})
        Answer("OK")
        form.Button4.PerformClick()
        Assert.Equal("３芯のケーブルは使用できません。", Messages.Last())
        form.Button9.PerformClick()
        Assert.Equal("CV2-2C", form.ComboBox4.Items(0))
        form.MenuItem90.PerformClick()
        ' MenuItem90 changes the load unit and hides ComboBox12; tapping Label9 switches the unit
        ' back.
        Assert.Equal("負荷(KVA)", form.Label9.Text)
        Assert.False(form.ComboBox12.Visible)
        Tap(form.Label9)
        Assert.Equal("負荷(A)", form.Label9.Text)
        form.MenuItem92.PerformClick()
        Assert.Equal("60Hz", form.Label22.Text)
        form.MenuItem1.PerformClick()
        Assert.True(form.MenuItem52.Checked)
        Assert.Equal("0.7", form.ComboBox5.Text)
        form.MenuItem45.PerformClick()
        ' And is not short-circuiting, but both operands are Booleans, so the result matches
        ' AndAlso.
        Assert.True(form.MenuItem45.Checked And Not form.MenuItem44.Checked)
        form.Button19.PerformClick()
        ' Button19 is pressed twice; after the second press MenuItem94 is checked, the cable
        ' button reads FP-2C and TextBox6 shows. Button20 returns the cable button to CV-2C.
        form.Button19.PerformClick()
        Assert.True(form.MenuItem94.Checked)
        Assert.Equal("FP-2C", form.Button9.Text)
        Assert.True(form.TextBox6.Visible)
        form.MenuItem122.PerformClick()
        Assert.True(form.ComboBox9.Visible And form.PictureBox4.Visible)
        form.Button20.PerformClick()
        Assert.Equal("CV-2C", form.Button9.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub CurrentAndDropFollowTheSystemAndUnit()
        Dim form = Open()
        form.MenuItem90.PerformClick()
        ' With MenuItem90 in effect, 10 and 50 give 28.86 instead of the 36.08 of the default
        ' unit.
        Calc(form, "10", "50")
        Assert.Equal("28.86", form.TextBox11.Text)
        form.MenuItem20.PerformClick()
        form.MenuItem89.PerformClick()
        form.Button9.PerformClick()
        ' After MenuItem20, MenuItem89 and Button9, a load of 1 over 20 gives 11.11 and a two-core
        ' size, with the drop values below.
        Calc(form, "1", "20")
        Assert.Equal({"11.11", "CV3.5-2C", "26.6"}, {form.TextBox11.Text, form.ComboBox4.Text, form.TextBox10.Text})
        Assert.Equal({"2.669", "2.66", "2.26", "2.26"}, {form.ComboBox6.Text, form.ComboBox7.Text, form.TextBox13.Text, form.TextBox14.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub FireResistantUnprotectedGivesKF()
        Dim form = Open()
        ' Button19 and MenuItem122 turn on the fire-resistant inputs. With 840 typed, the
        ' calculation fills ComboBox8 with 15 and picks an FPT size; typing 12 instead gives 1.77,
        ' and 12 joins ComboBox8's list.
        form.Button19.PerformClick()
        form.MenuItem122.PerformClick()
        form.ComboBox9.Text = "840"
        Calc(form, "10", "50")
        Assert.Equal("15", form.ComboBox8.Text)
        Assert.Equal("1.96", form.TextBox6.Text)
        Assert.StartsWith("FPT", form.ComboBox4.Text)
        form.ComboBox8.Text = "12"
        Calc(form, "10", "50")
        Assert.Equal("1.77", form.TextBox6.Text)
        Assert.Contains("12", form.ComboBox8.Items.Cast(Of String)())
        ' MenuItem121 leaves the unprotected case, so TextBox6 is blank and the drop returns to
        ' the 4.338 of the general calculation.
        form.MenuItem121.PerformClick()
        Calc(form, "10", "50")
        Assert.Equal({"", "4.338"}, {form.TextBox6.Text, form.ComboBox6.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub UnprotectedWhileGeneralCalculatesFireResistant()
        Dim form = Open()
        form.MenuItem122.PerformClick()
        form.ComboBox9.Text = "840"
        Calc(form, "10", "50")
        Assert.Equal({"FPT14", "1.96"}, {form.ComboBox4.Text, form.TextBox6.Text})
        ' Cancel on the close question keeps the form, and the next calculation still gives the
        ' fire-resistant values.
        Answer("Cancel")
        form.Close()
        Calc(form, "10", "50")
        Assert.Equal({"15", "1.96"}, {form.ComboBox8.Text, form.TextBox6.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub BackToGeneralExportsNoFireInputs()
        Dim form = Open()
        form.MenuItem122.PerformClick()
        form.ComboBox8.Text = "16"
        form.ComboBox9.Text = "840"
        ' Button20 returns to general before the calculation, so the exported third row (index 2)
        ' holds 0 in cells 19 and 20 instead of the 16 and 840 typed earlier.
        form.Button20.PerformClick()
        Assert.False(form.ComboBox9.Visible)
        Calc(form, "10", "50")
        Dim row = Exported(AddressOf form.MenuItem48.PerformClick).GetSheet("Sheet1").GetRow(2)
        Assert.Equal({"CVT14", "0", "0"}, {row.GetCell(8).StringCellValue, row.GetCell(19).StringCellValue, row.GetCell(20).StringCellValue})
        Shut(form)
    End Sub

    <Fact>
    Public Sub SixtyHertzReadsItsOwnColumns()
        Dim form = Open()
        ' After MenuItem38, a load of 630 over 50 gives CVT325; switching to 60 Hz with MenuItem92
        ' makes the same inputs read the 60 Hz columns and give CVT400.
        form.MenuItem38.PerformClick()
        Calc(form, "630", "50")
        Assert.Equal("CVT325", form.ComboBox4.Text)
        form.MenuItem92.PerformClick()
        Calc(form, "630", "50")
        Assert.Equal("CVT400", form.ComboBox4.Text)
        Assert.Equal({"0.06111", "0.08865", "0.1077"}, {form.Label19.Text, form.Label20.Text, form.Label24.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub ChosenSizeIsCheckedAndShownRedWhenTooSmall()
        Dim form = Open()
        form.MenuItem38.PerformClick()
        form.MenuItem59.PerformClick()
        ' The chosen size CVT8 is kept even though 100 over 20 needs more; TextBox10 turns light
        ' red (255, 128, 128), and the labels follow the load rather than the size.
        Calc(form, "100", "20", "CVT8")
        Assert.Equal("CVT8", form.ComboBox4.Text)
        Assert.Equal("62", form.TextBox10.Text)
        Assert.Equal(System.Drawing.Color.FromArgb(255, 128, 128).ToArgb(), form.TextBox10.BackColor.ToArgb())
        Assert.Equal({"225AF", "200AT", "IV14"}, {form.Label36.Text, form.Label37.Text, form.Label34.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub EditedDropResizesAndBothAreRefused()
        Dim form = Open()
        Calc(form, "10", "50")
        ' Changing ComboBox7 alone and recalculating resizes to CVT38, and changing ComboBox6
        ' alone gives CVT22; changing both at once is refused with a box.
        form.ComboBox7.Text = "1"
        form.Button1.PerformClick()
        Assert.Equal("電圧降下率指定で再計算しました。", form.TextBox2.Text)
        Assert.Equal("CVT38", form.ComboBox4.Text)
        form.ComboBox6.Text = "4"
        form.Button1.PerformClick()
        Assert.Equal("降下電圧指定で再計算しました。", form.TextBox2.Text)
        Assert.Equal("CVT22", form.ComboBox4.Text)
        form.ComboBox6.Text = "1"
        form.ComboBox7.Text = "1"
        Answer("OK")
        form.Button1.PerformClick()
        Assert.Equal("降下電圧と降下率を同時に変更できません。", Messages.Last())
        Shut(form)
    End Sub

    <Fact>
    Public Sub RefusesLoadsTooLargeOrMissing()
        Dim form = Open()
        Answer("OK")
        ' An empty load and a load of 500 over 200 are each refused with a box answered OK.
        Calc(form, "", "50")
        Assert.Equal("負荷を入力して下さい。", Messages.Last())
        Answer("OK")
        Calc(form, "500", "200")
        Assert.StartsWith("負荷が大きい為", Messages.Last())
        Shut(form)
    End Sub

    ''' <summary>Runs an export and takes the workbook the Excel stand-in wrote for it out of the folder.</summary>
    Private Shared Function Exported(export As Action, Optional keepAs As String = Nothing) As HSSFWorkbook
        ' The workbook is read whole into memory before its file is deleted or copied, so the file
        ' can go at once.
        Dim name = BookShownBy(export)
        Dim book As HSSFWorkbook
        Using stream = File.OpenRead(name)
            book = New HSSFWorkbook(stream)
        End Using
        ' With keepAs the file is copied over any earlier copy and still deleted, so no BookN file
        ' is left to raise the next number; saved.xls does not match the Book*.xls pattern.
        If keepAs Is Nothing Then File.Delete(name) Else File.Copy(name, keepAs, True) : File.Delete(name)
        Return book
    End Function

    <Fact>
    Public Sub NextCalculationAndBrowse()
        Dim form = Open()
        Calc(form, "10", "50")
        form.Button2.PerformClick()
        ' Button2 starts the next calculation: the data number moves to 2 and the result is
        ' cleared.
        Assert.Equal({"2", ""}, {form.TextBox1.Text, form.TextBox11.Text})
        Calc(form, "20", "50")
        form.MenuItem80.PerformClick()
        Assert.True(form.GroupBox4.Visible And form.MenuItem79.Checked)
        ' Button22 browses back to record 1 with its inputs and results, and Button21 moves
        ' forward to record 2; Button18 brings back the load after it was blanked.
        form.Button22.PerformClick()
        Assert.Equal({"1", "10", "CVT14", "4.338"}, {form.TextBox1.Text, form.ComboBox11.Text, form.ComboBox4.Text, form.ComboBox6.Text})
        form.Button21.PerformClick()
        Assert.Equal({"2", "20"}, {form.TextBox1.Text, form.ComboBox11.Text})
        form.ComboBox11.Text = ""
        form.Button18.PerformClick()
        Assert.Equal("20", form.ComboBox11.Text)
        form.MenuItem79.PerformClick()
        Assert.False(form.GroupBox4.Visible)
        Shut(form)
    End Sub

    <Fact>
    Public Sub ExportsAndReadsBack()
        Dim form = Open()
        form.ComboBox10.Text = "P-1"
        Calc(form, "10", "50")
        Answer("Yes")
        ' The Yes answers a question the export raises first. The header sits in the second row
        ' and the data in the third, with the name in cell 1, the size in cell 8 and the current
        ' in cell 12.
        Dim sheet = Exported(AddressOf form.MenuItem27.PerformClick).GetSheet("Sheet1")
        Assert.Equal("データNO", sheet.GetRow(1).GetCell(0).StringCellValue)
        Assert.Equal({"P-1", "CVT14", "36.08"}, {sheet.GetRow(2).GetCell(1).StringCellValue, sheet.GetRow(2).GetCell(8).StringCellValue, sheet.GetRow(2).GetCell(12).StringCellValue})
        Dim saved = Path.GetFullPath("saved.xls")
        ' The second export is kept as saved.xls for the read-back; closing with Yes exports a
        ' third time, which Exported takes and deletes.
        Exported(AddressOf form.MenuItem48.PerformClick, saved)
        Answer("Yes")
        Exported(AddressOf form.Close)
        form.Dispose()
        form = Open()
        ' Given Sheet9 as the input and the saved file, MenuItem136 ends with the error box.
        ' MenuItem133 then reads the file, and Button18 brings back load 10 and CVT14.
        AnswerInput("Sheet9")
        AnswerFile(saved)
        Answer("OK")
        form.MenuItem136.PerformClick()
        Assert.Equal("エクセルファイル(計算結果)読込みでエラーが発生しました。", Messages.Last())
        AnswerFile(saved)
        Answer("OK")
        form.MenuItem133.PerformClick()
        Assert.Equal("エクセル計算結果データ読込み完了しました。", Messages.Last())
        form.Button18.PerformClick()
        Assert.Equal({"10", "CVT14"}, {form.ComboBox11.Text, form.ComboBox4.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub ExportRowsAndTheNextCalculationAfterAnExport()
        Dim form = Open()
        ' MenuItem112 shows the row-count entry: a non-number is answered in TextBox2 itself, and
        ' 1 is accepted and hides Button13. The export then has no fourth row (index 3), and the
        ' next calculation clears TextBox2.
        form.MenuItem112.PerformClick()
        Assert.True(form.Button13.Visible And form.Button16.Visible)
        form.TextBox2.Text = "x"
        form.Button13.PerformClick()
        Assert.Equal("ここには数値のみを入力して下さい。", form.TextBox2.Text)
        form.TextBox2.Text = "1"
        form.Button13.PerformClick()
        Assert.False(form.Button13.Visible)
        Calc(form, "10", "50")
        Assert.Null(Exported(AddressOf form.MenuItem48.PerformClick).GetSheet("Sheet1").GetRow(3))
        Calc(form, "20", "50")
        Assert.Equal({"72.16", ""}, {form.TextBox11.Text, form.TextBox2.Text})
        form.MenuItem112.PerformClick()
        Assert.StartsWith("現在1行", form.TextBox2.Text)
        form.Button16.PerformClick()
        Assert.False(form.Button16.Visible)
        Shut(form)
    End Sub

    <Fact>
    Public Sub ImportsTheTableFromAWorkbook()
        LayDenkiya()
        Dim book As HSSFWorkbook
        Using stream = File.OpenRead("C:\Denkiya\DENATU.xls")
            book = New HSSFWorkbook(stream)
        End Using
        ' The copy of the table has 400 put in row index 3, cell 1, so after the import MenuItem18
        ' shows 400 in ComboBox1.
        book.GetSheet("Sheet1").GetRow(3).GetCell(1).SetCellValue(400)
        Using stream = File.Create("import.xls")
            book.Write(stream)
        End Using
        ' Open(False) keeps the laid files; MenuItem33 receives import.xls between two OK answers.
        Dim form = Open(False)
        Answer("OK")
        AnswerFile(Path.GetFullPath("import.xls"))
        Answer("OK")
        form.MenuItem33.PerformClick()
        Assert.StartsWith("エクセルデータベースの読込み完了しました。", Messages.Last())
        form.MenuItem18.PerformClick()
        Assert.Equal("400", form.ComboBox1.Text)
        form.MenuItem60.PerformClick()
        Assert.Equal("このデータベースは電圧降下計算データベース", form.TextBox2.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub SavesSettingsAndHistoriesOnClose()
        Dim form = Open()
        ' Every setting changed here must return after the close and reopen, together with P-1 and
        ' 50 in the input histories.
        form.MenuItem92.PerformClick()
        form.MenuItem45.PerformClick()
        form.MenuItem1.PerformClick()
        form.MenuItem57.PerformClick()
        form.ComboBox10.Text = "P-1"
        Calc(form, "10", "50")
        form.MenuItem90.PerformClick()
        Shut(form)
        form = Open(False)
        Assert.Equal({"60Hz", "負荷(KVA)"}, {form.Label22.Text, form.Label9.Text})
        Assert.True(form.MenuItem45.Checked And form.MenuItem52.Checked And form.MenuItem57.Checked)
        Assert.Contains("P-1", form.ComboBox10.Items.Cast(Of String)())
        Assert.Contains("50", form.ComboBox3.Items.Cast(Of String)())
        Shut(form)
    End Sub

    <Fact>
    Public Sub ReferencePicturesAndBack()
        Dim form = Open()
        Dim views = {(form.MenuItem41, form.PictureBox5), (form.MenuItem40, form.PictureBox8), (form.MenuItem37, form.PictureBox6),
                     (form.MenuItem113, form.PictureBox7), (form.MenuItem125, form.PictureBox9), (form.MenuItem130, form.PictureBox10), (form.MenuItem131, form.PictureBox11)}
        For Each view In views
            ' Each item swaps PictureBox1 to its own picture and hides ComboBox1; every item
            ' except MenuItem130 and MenuItem131 raises a box first, answered OK.
            If view.Item1 IsNot form.MenuItem130 And view.Item1 IsNot form.MenuItem131 Then Answer("OK")
            view.Item1.PerformClick()
            Assert.True(Answered)
            Assert.Same(view.Item2.Image, form.PictureBox1.Image)
            Assert.False(form.ComboBox1.Visible)
        Next
        ' While a picture is shown, Button14 is labelled to close it and restores PictureBox3's
        ' image; MenuItem83 gives it its clear label again.
        Assert.Equal("閉じる", form.Button14.Text)
        form.Button14.PerformClick()
        Assert.Same(form.PictureBox3.Image, form.PictureBox1.Image)
        Assert.True(form.ComboBox1.Visible)
        form.MenuItem83.PerformClick()
        Assert.Equal("クリアー", form.Button14.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub ClosingAPictureKeepsTheInputs()
        Dim form = Open()
        Calc(form, "10", "50")
        ' Closing the picture with Button14 must keep the inputs, the result and Label36, Label34
        ' and Label35 visible.
        form.MenuItem130.PerformClick()
        form.Button14.PerformClick()
        Assert.Equal({"10", "50", "CVT14"}, {form.ComboBox11.Text, form.ComboBox3.Text, form.ComboBox4.Text})
        Assert.True(form.Label36.Visible And form.Label34.Visible And form.Label35.Visible)
        Shut(form)
    End Sub

    <Fact>
    Public Sub SketchesPrintsAndClears()
        Dim form = Open()
        form.MenuItem8.PerformClick()
        form.MenuItem11.PerformClick()
        ' After MenuItem8 and MenuItem11, a drag at (20,20) paints (23,23) red, and MenuItem16
        ' clears it.
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 0, 20, 20, 0)})
        Dim shot = Function()
                       Dim bitmap As New System.Drawing.Bitmap(form.PictureBox1.Width, form.PictureBox1.Height)
                       form.PictureBox1.DrawToBitmap(bitmap, New System.Drawing.Rectangle(0, 0, bitmap.Width, bitmap.Height))
                       Return bitmap.GetPixel(23, 23).ToArgb()
                   End Function
        Assert.Equal(System.Drawing.Color.Red.ToArgb(), shot())
        form.MenuItem16.PerformClick()
        Assert.NotEqual(System.Drawing.Color.Red.ToArgb(), shot())
        Answer("Cancel")
        ' MenuItem139 asks and takes Cancel, and MenuItem138 with OK starts a print that PrintedBy
        ' returns.
        form.MenuItem139.PerformClick()
        Assert.True(Answered)
        Answer("OK")
        Assert.NotNull(PrintedBy(Sub() form.MenuItem138.PerformClick()))
        Dim page As New System.Drawing.Bitmap(400, 400)
        Dim area As New System.Drawing.Rectangle(0, 0, 400, 400)
        ' OnPrintPage is protected and is raised by reflection on a 400 by 400 bitmap; the point
        ' (60,60) on the page must be white.
        GetType(System.Drawing.Printing.PrintDocument).GetMethod("OnPrintPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.PrintDocument1,
            {New System.Drawing.Printing.PrintPageEventArgs(System.Drawing.Graphics.FromImage(page), area, area, Nothing)})
        Assert.Equal(System.Drawing.Color.White.ToArgb(), page.GetPixel(60, 60).ToArgb())
        Shut(form)
    End Sub

    <Fact>
    Public Sub ManualInformationSettingAndExit()
        Dim form = Open()
        form.MenuItem35.PerformClick()
        Assert.Equal("取扱い説明書を開きます。(C)", form.StatusBar1.Panels(1).Text)
        ' Each of the three controls asks before opening the manual; the status panel is blanked
        ' first so each pass proves its own tap set the text.
        For Each target As Control In {form.Label25, form.PictureBox4, form.Label4}
            form.StatusBar1.Panels(1).Text = ""
            Answer("Yes")
            Tap(target)
            Assert.Equal("取扱い説明書を開きますか？", Messages.Last())
            Assert.Equal("取扱い説明書を開きます。(C)", form.StatusBar1.Panels(1).Text)
        Next
        Answer("OK")
        form.MenuItem31.PerformClick()
        Assert.StartsWith("電気屋のソフトＸＰ", Messages.Last())
        form.MenuItem124.PerformClick()
        ' MenuItem124 offers 15 choices, and 30 chosen with Button15 is still shown when the menu
        ' is reopened.
        Assert.Equal(15, form.ComboBox13.Items.Count)
        form.ComboBox13.Text = "30"
        form.Button15.PerformClick()
        Assert.False(form.ComboBox13.Visible)
        form.MenuItem124.PerformClick()
        Assert.Equal("30", form.ComboBox13.Text)
        ' Cancel on MenuItem28 keeps the form, and No lets it close.
        Answer("Cancel")
        form.MenuItem28.PerformClick()
        Assert.False(form.IsDisposed)
        Answer("No")
        form.MenuItem28.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

End Class
