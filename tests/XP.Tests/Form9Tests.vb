''' <summary>
''' Drives Form9, which reads a DXF drawing and writes its texts to an Excel workbook, and checks
''' the first sheet of each workbook it shows. Most tests start from data/table.dxf, a small table
''' of room names and counts, or from a copy made by Changed or WithEntities, written in code page
''' 932 like the original. Clicking MenuItem15 after Show gives manual mode, in which loading only
''' reads the file and MenuItem5 converts; without it, Load converts at once. Options such as join
''' rule, layout or paper size are set by menu clicks between conversions, and each Output call
''' takes the workbook that one click showed.
''' </summary>
Public Class Form9Tests

    ''' <summary>
    ''' Three levels up from the build output folder to the test project, then data/table.dxf.
    ''' </summary>
    Private Shared ReadOnly Table As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "data", "table.dxf"))

    ''' <summary>Runs the action, which must show one new workbook, and gives its first sheet (the file is removed).</summary>
    Private Shared Function Output(action As Action) As Object
        Dim book = BookShownBy(action)
        Dim sheet = FirstSheet(book)
        ' The workbook file is deleted once its sheet has been taken.
        File.Delete(book)
        Return sheet
    End Function

    ''' <summary>The first column of the sheet, down to its first empty cell.</summary>
    Private Shared Function ColumnA(sheet As Object) As String()
        Dim texts As New List(Of String)
        ' Cells and Value are late-bound on the sheet object; reading row texts.Count + 1 means
        ' each pass looks one row below the last text taken.
        Do While sheet.Cells(texts.Count + 1, 1).Value IsNot Nothing
            texts.Add(sheet.Cells(texts.Count + 1, 1).Value)
        Loop
        Return texts.ToArray()
    End Function

    Private Shared Sub Load(form As Form9, Optional dxf As String = Nothing)
        ' Falls back to the table DXF when no file is given; the file is answered before Button1
        ' asks for it.
        AnswerFile(If(dxf, Table))
        form.Button1.PerformClick()
    End Sub

    ''' <summary>A copy of the table DXF with one piece of it replaced.</summary>
    Private Shared Function Changed(piece As String, replacement As String) As String
        ' Code page 932 on both read and write keeps the Japanese texts unchanged in the copy.
        Dim cp932 = Text.Encoding.GetEncoding(932)
        ' Relative to the working folder and overwritten by each call, so a test works with one
        ' variant at a time.
        Dim copy = Path.GetFullPath("variant.dxf")
        ' Replace changes every occurrence of piece, not just the first.
        File.WriteAllText(copy, File.ReadAllText(Table, cp932).Replace(piece, replacement), cp932)
        Return copy
    End Function

    ''' <summary>A copy of the table DXF with these entities added, each given as its lines parted by spaces.</summary>
    Private Shared Function WithEntities(ParamArray entities As String()) As String
        ' The file ends with ENDSEC, a 0 group code line and EOF; new entities go in just before
        ' this ENDSEC, after the 0 line that already comes before it.
        Dim ending = "ENDSEC" & vbCrLf & "  0" & vbCrLf & "EOF"
        Return Changed(ending, String.Join(vbCrLf & "  0" & vbCrLf, entities.Select(Function(entity) entity.Replace(" ", vbCrLf))) & vbCrLf & "  0" & vbCrLf & ending)
    End Function

    Private Shared Function TableOf(form As Form9, dxf As String, rows As Integer, columns As Integer) As String()
        form.Show()
        ' MenuItem15 is clicked only while checked, so it ends up unchecked whatever state the
        ' form is in.
        If form.MenuItem15.Checked Then form.MenuItem15.PerformClick()
        Load(form, dxf)
        form.RadioButton1.Checked = True
        Return Grid(Output(Sub() form.MenuItem5.PerformClick()), rows, columns)
    End Function

    Private Shared Sub Close(form As Form9)
        ' Exit asks a question first, and the queued Yes lets the form close.
        Answer("Yes")
        form.Close()
        Assert.True(Answered)
    End Sub

    <Fact>
    Public Sub LoadTakesVersionLimitsAndScale()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            AnswerFile(Table)
            ' MenuItem4 loads without starting the edit; the status then asks for 編集開始 and reports
            ' the paper size and scale found in the file.
            form.MenuItem4.PerformClick()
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
            ' Without manual mode the texts come out in one column in drawing order, the two 倉庫
            ' texts kept and 3 and 台 apart.
            Assert.Equal({"室名", "台数", "事務室", "'1/2", "倉庫", "3", "台", "倉庫"}, ColumnA(sheet))
            Assert.Equal("このデータはDXF R12J", form.StatusBar1.Panels(0).Text)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub LoadEndsWhereTheFileEnds()
        ' The end marker with trailing spaces, then no end marker at all.
        For Each ending In {"EOF  ", ""}
            Using form As New Form9()
                form.Show()
                ' A data-over message would take the "OK"; else the help box below takes it.
                AnswerFile(Changed("EOF" & vbCrLf, ending))
                Answer("OK")
                Dim sheet = Output(Sub() form.Button1.PerformClick())
                Assert.Equal({"室名", "台数", "事務室", "'1/2", "倉庫", "3", "台", "倉庫"}, ColumnA(sheet))
                ' MenuItem42 opens the help box, which takes the queued OK when no data-over
                ' message did.
                form.MenuItem42.PerformClick()
                Assert.StartsWith("操作説明", Messages.Last())
                Close(form)
            End Using
        Next
    End Sub

    ''' <summary>The cells of the sheet's first rows and columns, row by row, "" for an empty cell.</summary>
    Private Shared Function Grid(sheet As Object, rows As Integer, columns As Integer) As String()
        ' String.Join writes a null value as nothing, so an empty cell shows as an empty field
        ' between bars, e.g. "||" for an empty row of three.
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
            ' In table mode the drawn lines decide the cells: 3 and 台 fall in one cell and join to
            ' 3台, and the row under the table is empty.
            Assert.Equal({"室名|台数|", "事務室|'1/2|", "倉庫|3台|", "||"}, Grid(sheet, 4, 3))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ListsRoomNamesOnly()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            AnswerFile(Table)
            ' MenuItem55 loads the queued file; with RadioButton3, MenuItem56 outputs only room
            ' names, leaving out the headings and counts.
            form.MenuItem55.PerformClick()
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
            ' Each call applies one join option and returns row 3, column 2, the cell that holds
            ' both 3 and 台.
            Dim joined = Function(item As MenuItem) As String
                             item.PerformClick()
                             Return Output(Sub() form.MenuItem5.PerformClick()).Cells(3, 2).Value
                         End Function
            Assert.Equal("3 台", joined(form.MenuItem18))
            ' MenuItem23 asks for its separator, so the input is queued first.
            AnswerInput("・")
            Assert.Equal("3・台", joined(form.MenuItem23))
            Assert.Equal("3" & vbCrLf & "台", joined(form.MenuItem36))
            ' MenuItem16 keeps only 台, while MenuItem14 joins with no separator.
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
            ' With MenuItem27's paper size only the 倉庫 row stays in the grid, followed by an empty
            ' row.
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
            ' MenuItem84 lays all eight texts across row 1, so column 9 is empty.
            Assert.Equal({"室名|台数|事務室|'1/2|倉庫|3|台|倉庫|", "||||||||"}, Grid(Output(Sub() form.MenuItem5.PerformClick()), 2, 9))
            AnswerInput("3")
            ' The queued 3 is taken by MenuItem64 and matches the three columns per row that
            ' follow; MenuItem12 drops the second 倉庫, so seven texts fill rows of 3, 3 and 1.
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
            form.MenuItem15.PerformClick()
            form.MenuItem84.PerformClick()
            ' The settings text reflects MenuItem15 as manual mode and MenuItem84 as horizontal
            ' output.
            Assert.Contains("操作モード---------------------- 手動", form.TextBox1.Text)
            Assert.Contains("文字の出力方法----------------- 横方向", form.TextBox1.Text)
            ' MenuItem73 puts both back to automatic and one vertical column and hides the
            ' settings.
            form.MenuItem73.PerformClick()
            Assert.Contains("操作モード---------------------- 自動", form.TextBox1.Text)
            Assert.Contains("文字の出力方法----------------- 縦１列", form.TextBox1.Text)
            Assert.False(form.TextBox1.Visible)
            form.MenuItem75.PerformClick()
            Assert.True(form.TextBox1.Visible)
            Assert.Contains("操作モード---------------------- 自動", form.TextBox1.Text)
            form.Button4.PerformClick()
            Assert.False(form.TextBox1.Visible)
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ClearedMemoryHasNothingToConvert()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form)
            ' Yes for the clear-memory question, then OK for the notice that no DXF data is loaded
            ' when MenuItem5 runs.
            Answer("Yes", "OK")
            form.MenuItem63.PerformClick()
            form.MenuItem5.PerformClick()
            ' Skip(Count - 2) takes the last two messages in the order they were shown.
            Assert.Equal({"メモリーを消去しますか？", "DXFデータをまだ読込んでいません。"}, Messages.Skip(Messages.Count - 2))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksFirst()
        Dim form As New Form9()
        form.Show()
        ' No to Button3's exit question keeps the form; Yes to MenuItem6's closes and disposes it.
        Answer("No")
        form.Button3.PerformClick()
        Assert.True(form.Visible)
        Answer("Yes")
        form.MenuItem6.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal("お疲れ様でした、終了しますか？", Messages.Last())
    End Sub

    <Fact>
    Public Sub CirclesDoubleLinesAndPolylinesInTheTable()
        ' Adds two touching 300-radius circles at x 6000 and 7000 beside 倉庫, circles of radius
        ' 2000 and 50, a vertical line at x 10200, and two closed rectangles with texts inside, an
        ' LWPOLYLINE from x 15000 to 20000 and a POLYLINE built from VERTEX entities and SEQEND
        ' from x 30000 to 35000.
        Dim drawing = WithEntities("CIRCLE 8 0 10 6000.0 20 19000.0 40 300.0", "CIRCLE 8 0 10 7000.0 20 19000.0 40 300.0", "CIRCLE 8 0 10 6000.0 20 23000.0 40 2000.0",
                                   "CIRCLE 8 0 10 11000.0 20 21000.0 40 50.0", "LINE 8 0 10 10200.0 20 18000.0 11 10200.0 21 24000.0",
                                   "LWPOLYLINE 8 0 90 4 70 1 10 15000.0 20 18000.0 10 20000.0 20 18000.0 10 20000.0 20 24000.0 10 15000.0 20 24000.0",
                                   "POLYLINE 8 0 66 1 70 1", "VERTEX 8 0 10 30000.0 20 18000.0", "VERTEX 8 0 10 35000.0 20 18000.0", "VERTEX 8 0 10 35000.0 20 24000.0",
                                   "VERTEX 8 0 10 30000.0 20 24000.0", "SEQEND 8 0", "TEXT 8 0 10 15500.0 20 22500.0 1 備考", "TEXT 8 0 10 30500.0 20 22500.0 1 予備",
                                   "TEXT 8 0 10 15500.0 20 20500.0 1 (5)")
        Using form As New Form9()
            ' The circle pair marks 倉庫 with ◎, and the rectangle texts land in columns 3 and 5
            ' with column 4 empty.
            Assert.Equal({"室名|台数|備考||予備", "事務室|'1/2|'(5)||", "倉庫◎|3台|||", "||||"}, TableOf(form, drawing, 4, 5))
            ' MenuItem47 changes the circle mark output, after which cell A1 reads 室名○.
            form.MenuItem47.PerformClick()
            Assert.Equal("室名○", Output(Sub() form.MenuItem5.PerformClick()).Cells(1, 1).Value)
            form.MenuItem17.PerformClick()
            Assert.Equal({"室名", "事務室", "倉庫"}, ColumnA(Output(Sub() form.MenuItem5.PerformClick())))
            form.MenuItem44.PerformClick()
            Assert.Equal({"室名||台数|備考||予備", "事務室||'1/2|'(5)||", "倉庫||3台|||"}, Grid(Output(Sub() form.MenuItem5.PerformClick()), 3, 6))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub NegativeCoordinatesAskToGoOn()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            Load(form, WithEntities("LINE 8 0 10 -1000.0 20 100.0 11 -1000.0 21 24000.0"))
            form.RadioButton1.Checked = True
            Answer("No")
            form.MenuItem5.PerformClick()
            ' The line's start and end both have x -1000, hence two negative coordinates; No stops
            ' the conversion and asks for a fresh load.
            Assert.Equal("2個マイナス座標を検出しました作業を続けますか？", Messages.Last())
            Assert.Equal("始めからやり直してください。DXF読込みをクリック", form.Label1.Text)
            ' Yes lets the same conversion go on, and the negative line adds nothing to the grid.
            Answer("Yes")
            Assert.Equal({"室名|台数|", "事務室|'1/2|", "倉庫|3台|"}, Grid(Output(Sub() form.MenuItem5.PerformClick()), 3, 3))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ZeroScaleFailsTheLoad()
        Using form As New Form9()
            form.Show()
            ' $DIMSCALE, group code 40 in the header, goes from 100.0 to 0.0; 100.0 matches the
            ' 1/100 scale reported on a normal load.
            AnswerFile(Changed("$DIMSCALE" & vbCrLf & " 40" & vbCrLf & "100.0", "$DIMSCALE" & vbCrLf & " 40" & vbCrLf & "0.0"))
            Answer("OK")
            form.Button1.PerformClick()
            Assert.StartsWith("DXFファイルを指定して開くでエラー", Messages.Last())
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub ShortLinesAndTextsOnTopOfEachOther()
        Using form As New Form9()
            ' A vertical line from y 20000 to 24000 at x 7500, and a second 倉庫 near the first.
            Dim drawing = WithEntities("LINE 8 0 10 7500.0 20 20000.0 11 7500.0 21 24000.0", "TEXT 8 0 10 5500.0 20 18500.0 1 倉庫")
            ' The short line splits off an empty column 2.
            Assert.Equal({"室名||台数|", "事務室||'1/2|", "倉庫||3台|"}, TableOf(form, drawing, 3, 4))
            ' MenuItem19 is clicked twice, first with 50mm and then with an empty answer; after
            ' MenuItem77 the short line no longer splits a column and both 倉庫 texts share one
            ' cell.
            AnswerInput("50mm")
            form.MenuItem19.PerformClick()
            AnswerInput("")
            form.MenuItem19.PerformClick()
            form.MenuItem77.PerformClick()
            Assert.Equal({"室名|台数|", "事務室|'1/2|", "倉庫倉庫|3台|"}, Grid(Output(Sub() form.MenuItem5.PerformClick()), 3, 3))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub RoomNameRules()
        Using form As New Form9()
            form.Show()
            form.MenuItem15.PerformClick()
            ' Four more texts at x 30000, from y 10000 down to 7000: 1階, ＥＶホール, 室外機 and a
            ' 15-character name ending in 室.
            Load(form, WithEntities("TEXT 8 0 10 30000.0 20 10000.0 1 1階", "TEXT 8 0 10 30000.0 20 9000.0 1 ＥＶホール", "TEXT 8 0 10 30000.0 20 8000.0 1 室外機",
                                    "TEXT 8 0 10 30000.0 20 7000.0 1 あいうえおかきくけこさしすせ室"))
            form.RadioButton3.Checked = True
            ' By default only ＥＶホール of the four added texts counts as a room name.
            Assert.Equal({"事務室", "倉庫", "倉庫", "ＥＶホール"}, ColumnA(Output(Sub() form.MenuItem5.PerformClick())))
            form.MenuItem50.PerformClick()
            AnswerInput("20")
            form.MenuItem67.PerformClick()
            Assert.Equal("20文字に設定しました。", form.StatusBar1.Panels(1).Text)
            ' With the limit set to 20 characters by MenuItem50 and MenuItem67, 1階 and the
            ' 15-character name are added while 室外機 stays out, the new names following their y
            ' order from the top.
            Assert.Equal({"事務室", "倉庫", "倉庫", "1階", "ＥＶホール", "あいうえおかきくけこさしすせ室"}, ColumnA(Output(Sub() form.MenuItem5.PerformClick())))
            Close(form)
        End Using
    End Sub

    <Fact>
    Public Sub HelpWindowsOpen()
        Using form As New Form9()
            form.Show()
            form.MenuItem78.PerformClick()
            form.MenuItem79.PerformClick()
            form.MenuItem80.PerformClick()
            For Each name In {"Form12", "Form13", "Form14"}
                ' Each of the three items opens its own form, found by name among the open forms,
                ' with a single label naming R12J.
                Dim help = Application.OpenForms(name)
                Assert.Contains("DXFはR12Jを推奨", help.Controls.OfType(Of Label)().Single().Text)
                help.Close()
            Next
            Close(form)
        End Using
    End Sub

End Class
