Public Class Form9Tests

    Private Shared ReadOnly Table As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "data", "table.dxf"))

    ''' <summary>Runs the action, which must show one new workbook, and gives its first sheet.</summary>
    Private Shared Function Output(action As Action) As Object
        Dim before = Directory.GetFiles(".", "Book*.xls").Length
        action()
        Dim books = Directory.GetFiles(".", "Book*.xls")
        Assert.Equal(before + 1, books.Length)
        Dim newest = books.OrderBy(Function(f) Val(Mid(Path.GetFileName(f), 5))).Last()
        Return New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(Path.GetFullPath(newest)).Worksheets(1)
    End Function

    ''' <summary>The first column of the sheet, down to its first empty cell.</summary>
    Private Shared Function ColumnA(sheet As Object) As String()
        Dim texts As New List(Of String)
        Do While sheet.Cells(texts.Count + 1, 1).Value IsNot Nothing
            texts.Add(sheet.Cells(texts.Count + 1, 1).Value)
        Loop
        Return texts.ToArray()
    End Function

    Private Shared Sub Load(form As Form9)
        AnswerFile(Table)
        form.Button1.PerformClick()
    End Sub

    Private Shared Sub Close(form As Form9)
        Answer("Yes")
        form.Close()
        Assert.True(Answered)
    End Sub

    <Fact>
    Public Sub LoadTakesVersionLimitsAndScale()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            Assert.Equal("「編集開始」をクリック", form.StatusBar1.Panels(0).Text)
            Assert.Equal("検出サイズはA3 縮尺は1/100", form.StatusBar1.Panels(1).Text)
            Assert.Contains("読込みデータ数207 ", form.Label1.Text)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub LoadConvertsAtOnceInDrawingMode()
        Using form As New Form9()
            form.Show()
            Dim sheet = Output(Sub() Load(form))
            Assert.Equal({"室名", "台数", "事務室", "'1/2", "倉庫", "3", "台", "倉庫"}, ColumnA(sheet))
            Assert.Equal("このデータはDXF R12J", form.StatusBar1.Panels(0).Text)
            Close(form)
        End Using
    End Sub

    ''' <summary>The cells of the sheet's first rows and columns, row by row, "" for an empty cell.</summary>
    Private Shared Function Grid(sheet As Object, rows As Integer, columns As Integer) As String()
        Return Enumerable.Range(1, rows).Select(Function(r) String.Join("|", Enumerable.Range(1, columns).Select(Function(c) CStr(sheet.Cells(r, c).Value)))).ToArray()
    End Function

    <Fact>
    Public Sub ConvertsTableIntoItsCells()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            form.RadioButton1.Checked = True
            Dim sheet = Output(Sub() form.MenuItem5.PerformClick())
            Assert.Equal({"室名|台数|", "事務室|'1/2|", "倉庫|3台|", "||"}, Grid(sheet, 4, 3))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ListsRoomNamesOnly()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            form.RadioButton3.Checked = True
            Dim sheet = Output(Sub() form.MenuItem56.PerformClick())
            Assert.Equal({"事務室", "倉庫", "倉庫"}, ColumnA(sheet))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub JoiningOptionsJoinTheTextsOfOneCell()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            form.RadioButton1.Checked = True
            Dim joined = Function(item As MenuItem) As String
                             item.PerformClick()
                             Return Output(Sub() form.MenuItem5.PerformClick()).Cells(3, 2).Value
                         End Function
            Assert.Equal("3 台", joined(form.MenuItem18))
            AnswerInput("・")
            Assert.Equal("3・台", joined(form.MenuItem23))
            Assert.Equal("3" & vbCrLf & "台", joined(form.MenuItem36))
            Assert.Equal("台", joined(form.MenuItem16))
            Assert.Equal("3台", joined(form.MenuItem14))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub PaperSizeBoundsTheGrid()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            form.RadioButton1.Checked = True
            form.MenuItem27.PerformClick()
            Dim sheet = Output(Sub() form.MenuItem5.PerformClick())
            Assert.Equal({"倉庫|3台|", "||"}, Grid(sheet, 2, 3))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub OutputLayoutsAndDroppingEqualTexts()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            form.MenuItem84.PerformClick()
            Assert.Equal({"室名|台数|事務室|'1/2|倉庫|3|台|倉庫|", "||||||||"}, Grid(Output(Sub() form.MenuItem5.PerformClick()), 2, 9))
            AnswerInput("3")
            form.MenuItem64.PerformClick()
            form.MenuItem12.PerformClick()
            Assert.Equal({"室名|台数|事務室", "'1/2|3|台", "倉庫||"}, Grid(Output(Sub() form.MenuItem5.PerformClick()), 3, 3))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsShownHiddenAndReset()
        Using form As New Form9()
            form.Show()
            form.MenuItem13.PerformClick()
            Assert.True(form.TextBox1.Visible)
            Assert.Equal(544, form.Height)
            form.MenuItem15.PerformClick()
            form.MenuItem84.PerformClick()
            Assert.Contains("操作モード---------------------- 手動", form.TextBox1.Text)
            Assert.Contains("文字の出力方法----------------- 横方向", form.TextBox1.Text)
            form.MenuItem73.PerformClick()
            Assert.Contains("操作モード---------------------- 自動", form.TextBox1.Text)
            Assert.Contains("文字の出力方法----------------- 縦１列", form.TextBox1.Text)
            Assert.False(form.TextBox1.Visible)
            form.MenuItem75.PerformClick()
            form.Button4.PerformClick()
            Assert.False(form.TextBox1.Visible)
            Assert.Equal(210, form.Height)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ClearedMemoryHasNothingToConvert()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            Answer("Yes", "OK")
            form.MenuItem63.PerformClick()
            form.MenuItem5.PerformClick()
            Assert.Equal({"メモリーを消去しますか？", "DXFデータをまだ読込んでいません。"}, Messages.Skip(Messages.Count - 2))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksFirst()
        Dim form As New Form9()
        form.Show()
        Answer("No")
        form.Button3.PerformClick()
        Assert.True(form.Visible)
        Answer("Yes")
        form.MenuItem6.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal("お疲れ様でした、終了しますか？", Messages.Last())
    End Sub

    <Fact>
    Public Sub HelpWindowsOpen()
        Using form As New Form9()
            form.Show()
            form.MenuItem78.PerformClick()
            form.MenuItem79.PerformClick()
            form.MenuItem80.PerformClick()
            For Each pair In {({"Form12", form.MenuItem78.Text}), ({"Form13", form.MenuItem79.Text}), ({"Form14", form.MenuItem80.Text})}
                Dim help = Application.OpenForms(pair(0))
                Assert.Equal(pair(1), help.Text)
                Assert.Contains("DXFはR12Jを推奨", help.Controls.OfType(Of Label)().Single().Text)
                help.Close()
            Next
            Close(form)
        End Using
    End Sub

End Class
