''' <summary>
''' Drives Form7, a term dictionary kept in C:\Denkiya\JITEN.kaz, through its buttons and menu items
''' and checks the record number in Label1, the term in TextBox3 and the description in TextBox2.
''' Open lays out the Denkiya folder only when asked, so a test can reopen the form and see what the
''' previous Close saved. Message boxes are answered ahead of time with Answer, in the order they
''' come up, and Messages keeps the texts shown, so each answer is queued before the click that
''' raises its box. The tests treat the file as 424-byte records: 424000 bytes load as 1000 entries.
''' </summary>
Public Class Form7Tests
    Private Function Open(Optional lay As Boolean = True) As Form7
        ' Skipped on reopening, so the dictionary written by the last Close is what loads.
        If lay Then LayDenkiya()
        Dim form As New Form7()
        form.Show()
        Return form
    End Function

    ''' <summary>Closes the form with Yes, which saves the dictionary.</summary>
    Private Sub Close(form As Form7)
        ' The Yes is queued before Close because the box it answers comes up while closing;
        ' Answered is checked once the form is gone.
        Answer("Yes")
        form.Close()
        form.Dispose()
        Assert.True(Answered)
    End Sub

    Private Function Search(form As Form7, word As String) As String
        form.TextBox1.Text = word
        form.Button1.PerformClick()
        ' Gives the hit's record number and term in one string, e.g. "3:漏電遮断器".
        Return form.Label1.Text & ":" & form.TextBox3.Text
    End Function

    <Fact>
    Public Sub OpensWithoutDictionary()
        File.Delete("C:\Denkiya\JITEN.kaz")
        ' Three answers in order: OK for the notice that JITEN is missing, Yes for the close
        ' question, and OK for the notice that the database file is missing, which is the last
        ' message after closing.
        Answer("OK", "Yes", "OK")
        Using form As New Form7()
            form.Show()
            Assert.Equal("「 JITEN 」ファイルが見つかりません。", Messages.Last())
            form.Close()
        End Using
        Assert.True(Answered)
        Assert.Equal("データベースファイルが見つかりません。", Messages.Last())
    End Sub

    <Fact>
    Public Sub OpenLoadsDictionary()
        Dim form = Open()
        Assert.Equal("ＤＢ読込完了(C:)", form.StatusBar1.Panels(0).Text)
        ' 1000 is the 424000-byte file read as 424-byte records.
        Assert.Equal("1000読込完了(C:)", form.StatusBar1.Panels(1).Text)
        Assert.False(form.TextBox2.Visible)
        Close(form)
    End Sub

    <Fact>
    Public Sub SearchShowsFirstTermContainingWord()
        Dim form = Open()
        ' 漏電 first appears in record 3, so the search stops there and shows that description.
        Assert.Equal("3:漏電遮断器", Search(form, "漏電"))
        Assert.StartsWith("地絡電流を検出すると", form.TextBox2.Text)
        Assert.True(form.TextBox2.Visible)
        ' Both halves of a long description are joined.
        Assert.Equal("21:自動火災報知設備", Search(form, "火災"))
        Assert.EndsWith("一辺の長さは50m以下とする。", form.TextBox2.Text)
        ' The length pins the whole joined text, not just its start and end.
        Assert.Equal(124, form.TextBox2.Text.Length)
        ' Enter in the search box moves to the search button, and Enter there searches.
        form.TextBox1.Text = "ＶＶＦ"
        ' OnKeyPress is protected on Control, so reflection is used to raise KeyPress as a real
        ' Enter key would.
        Dim press = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        press.Invoke(form.TextBox1, {New KeyPressEventArgs(ControlChars.Cr)})
        Assert.True(form.Button1.Focused)
        press.Invoke(form.Button1, {New KeyPressEventArgs(ControlChars.Cr)})
        Assert.Equal("34", form.Label1.Text)
        ' A word found in no entry leaves 該当なし (no match) where the term would be.
        Assert.Equal("該当なし", Search(form, "電動機").Split(":"c)(1))
        ' The empty search raises a notice, so its OK is queued first.
        Answer("OK")
        Search(form, "")
        Assert.Equal("検索する文字を入力してください。", Messages.Last())
        Close(form)
    End Sub

    <Fact>
    Public Sub NextAndPreviousHits()
        Dim form = Open()
        ' The search itself lands on record 2, the first term containing 遮断器.
        Search(form, "遮断器")
        Dim hits As New List(Of String)
        For i = 1 To 3
            form.Button2.PerformClick()
            hits.Add(form.Label1.Text & form.TextBox3.Text)
        Next
        For i = 1 To 4
            form.Button3.PerformClick()
            hits.Add(form.Label1.Text & form.TextBox3.Text)
        Next
        ' Next from record 2 gives 3, 4 and then the end notice; Previous from there walks back 4,
        ' 3, 2 and then the back-to-start notice, seven readings for seven clicks.
        Assert.Equal({"3漏電遮断器", "4配線用遮断器", "最後まで検索しました。", "4配線用遮断器", "3漏電遮断器", "2遮断器", "最初に戻りました。"}, hits)
        Close(form)
    End Sub

    <Fact>
    Public Sub NewEntryGoesToFirstFreeRowAndIsSaved()
        Dim form = Open()
        ' MenuItem2 shows the last entry in use, record 36.
        form.MenuItem2.PerformClick()
        Assert.Equal("36:デマンド", form.Label1.Text & ":" & form.TextBox3.Text)
        ' A new entry takes the first free row, 37, filled with placeholder text.
        form.MenuItem4.PerformClick()
        Assert.Equal("37", form.Label1.Text)
        Assert.Equal("ここに入力,２０文字以内", form.TextBox3.Text)
        form.TextBox3.Text = "サージ防護デバイス"
        ' Two different 60-character runs make any lost or swapped half of the 120-character
        ' description show after the reload.
        form.TextBox2.Text = StrDup(60, "雷") & StrDup(60, "サ")
        form.MenuItem7.PerformClick()
        Assert.Equal("ＤＢ保存完了(C:)", form.StatusBar1.Panels(0).Text)
        Close(form)
        ' Reopened without laying the folder again, so the search reads what the save wrote.
        form = Open(False)
        Assert.Equal("37:サージ防護デバイス", Search(form, "サージ"))
        Assert.Equal(StrDup(60, "雷") & StrDup(60, "サ"), form.TextBox2.Text)
        ' With 37 now taken, the next free row is 38.
        form.MenuItem4.PerformClick()
        Assert.Equal("38", form.Label1.Text)
        Close(form)
        ' Adding an entry does not grow the file; it stays 1000 records of 424 bytes.
        Assert.Equal(424000, New FileInfo("C:\Denkiya\JITEN.kaz").Length)
    End Sub

    <Fact>
    Public Sub ExitAfterShowingLastOrClearingKeepsEntries()
        Dim form = Open()
        Search(form, "変圧器")
        ' Button4 empties the search box, term and number and hides the description.
        form.Button4.PerformClick()
        Assert.Equal({"", "", "", "False"}, {form.TextBox1.Text, form.TextBox3.Text, form.Label1.Text, form.TextBox2.Visible.ToString()})
        Close(form)
        form = Open(False)
        Assert.Equal("1:変圧器", Search(form, "変圧器"))
        form.MenuItem2.PerformClick()
        Close(form)
        form = Open(False)
        ' Record 37 is still the first free row, so the exit after MenuItem2 kept all 36 entries.
        form.MenuItem4.PerformClick()
        Assert.Equal("37", form.Label1.Text)
        Assert.Equal("36:デマンド", Search(form, "デマンド"))
        form.Button2.PerformClick()
        Assert.Equal("最後まで検索しました。", form.TextBox3.Text)
        ' No to the exit question from MenuItem3 keeps the form open.
        Answer("No")
        form.MenuItem3.PerformClick()
        Assert.True(form.Visible)
        Close(form)
    End Sub

    <Fact>
    Public Sub ExitAfterBackAtFirstOrNextPastEndKeepsEntries()
        Dim form = Open()
        Assert.Equal("1:変圧器", Search(form, "変圧器"))
        form.Button3.PerformClick()
        ' Previous at the first hit gives a different notice (already at the start) from stepping
        ' back past the first hit.
        Assert.Equal("最初に戻っています。", form.TextBox3.Text)
        Close(form)
        form = Open(False)
        Assert.Equal("1:変圧器", Search(form, "変圧器"))
        ' Next is clicked past the last 変圧器 hit before saving.
        form.Button2.PerformClick()
        form.Button2.PerformClick()
        Answer("OK")
        form.MenuItem7.PerformClick()
        Assert.Equal("ＤＢ保存完了(C:)", form.StatusBar1.Panels(0).Text)
        ' The save showed no box, so the OK is taken by the empty search's notice.
        Search(form, "")
        Close(form)
    End Sub

    <Fact>
    Public Sub ExitAfterFailedLoadWritesOnlyRecordsRead()
        LayDenkiya()
        ' Only the first 40 records are kept, so the load breaks at record 41 and shows the
        ' form-load error.
        File.WriteAllBytes("C:\Denkiya\JITEN.kaz", File.ReadAllBytes("C:\Denkiya\JITEN.kaz").Take(424 * 40).ToArray())
        Answer("OK")
        Dim form = Open(False)
        Assert.Equal("フォームロードでエラーが発生しました。", Messages.Last())
        ' Record 36 lies within the 40 read, so it is still found.
        Assert.Equal("36:デマンド", Search(form, "デマンド"))
        Close(form)
        ' The exit save writes back just the 40 records read, 16960 bytes.
        Assert.Equal(424 * 40, New FileInfo("C:\Denkiya\JITEN.kaz").Length)
        Answer("OK")
        form = Open(False)
        ' The Excel import from JITEN.xls refills the dictionary, and the next Close writes all
        ' 1000 records again.
        AnswerFile(Path.Combine(DenkiyaFolder, "JITEN.xls"))
        Answer("OK")
        form.MenuItem8.PerformClick()
        Close(form)
        Assert.Equal(424000, New FileInfo("C:\Denkiya\JITEN.kaz").Length)
    End Sub

    <Fact>
    Public Sub ImportsDictionaryFromExcel()
        LayDenkiya()
        ' 424000 spaces load as 1000 blank records, so nothing matches until the import.
        File.WriteAllBytes("C:\Denkiya\JITEN.kaz", Enumerable.Repeat(CByte(32), 424000).ToArray())
        Dim form = Open(False)
        Assert.Equal("該当なし", Search(form, "力率").Split(":"c)(1))
        AnswerFile(Path.Combine(DenkiyaFolder, "JITEN.xls"))
        Answer("OK")
        form.MenuItem8.PerformClick()
        Assert.Equal("エクセルＤＢ読込み完了", Messages.Last())
        Assert.Equal("9:力率", Search(form, "力率"))
        Close(form)
        form = Open(False)
        Assert.Equal("9:力率", Search(form, "力率"))
        ' After import and reopen the first free row is 37 again, matching the dictionary Open
        ' lays out.
        form.MenuItem4.PerformClick()
        Assert.Equal("37", form.Label1.Text)
        Close(form)
    End Sub
End Class
