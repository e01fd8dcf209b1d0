' Lets the user draw freehand dots on a picture box, and moves a 500-row by 10-column table of
' settings between an Excel workbook, a random-access record file and the window's controls.
' Dragging with the left button adds points to P3, and the Paint handler redraws every stored
' point using the dot size and colour chosen from two groups of menu items where only one item in
' each group is checked. On load, the record file is read from the C: drive, or from the D: drive
' if C: has none, into DD row by row, and SHOKISETTEI then applies chosen rows to menu checks,
' labels and history lists. JIDOUHOZON writes DD back to the same file record by record. The Excel
' import fills DD from Sheet1 but writes neither the file nor the controls.
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
#Region " (]?ú?·?邩?µ?~?· "

    ''' <summary>
    ''' Shared class-level counter: Paint uses it as its loop variable, and the Excel import sets
    ''' it.
    ''' </summary>
    Dim i As Single
    ''' <summary>
    ''' Loop counters for the Excel import (ny rows, nx columns) and the record index for file reads
    ''' and writes, kept at class level.
    ''' </summary>
    Dim nx As Integer
    Dim ny As Integer
    Dim pos As Integer
    ''' <summary>
    ''' Every handler here has a parameter named e, which hides this field, so inside those handlers
    ''' e always means the event arguments.
    ''' </summary>
    Dim e As Single
    ''' <summary>
    ''' Drawn points live at indexes 1 to Cnt; index 0 is never filled by MouseMove.
    ''' </summary>
    Private P3() As Point
    ''' <summary>
    ''' Single record buffer reused for every FileGet and FilePut; Len(DENATU) fixes the record
    ''' length when the file is opened.
    ''' </summary>
    Private DENATU As DENATUDATA
#End Region
#Region "P´Â"


    ''' <summary>
    ''' MenuItem6, 7 and 8 choose dots of 3, 5 or 8 pixels, and MenuItem10 to 14 choose the colour.
    ''' If no size item is checked, nothing is drawn. If no colour item is checked, the brush stays
    ''' black.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim brush As New SolidBrush(Color.Black)
        If MenuItem6.Checked = True Then
            If MenuItem10.Checked = True Then
                brush.Color = Color.Black
            ElseIf MenuItem11.Checked = True Then
                brush.Color = Color.Red
            ElseIf MenuItem12.Checked = True Then
                brush.Color = Color.Blue
            ElseIf MenuItem13.Checked = True Then
                brush.Color = Color.Green
            ElseIf MenuItem14.Checked = True Then
                brush.Color = Color.Yellow
            End If
            ' The point is the ellipse's top-left corner, so each dot sits below and to the right
            ' of where the cursor was.
            For i = 1 To Cnt Step 1
                e.Graphics.FillEllipse(brush, Me.P3(i).X, Me.P3(i).Y, 3, 3)
            Next
        ElseIf MenuItem7.Checked = True Then
            If MenuItem10.Checked = True Then
                brush.Color = Color.Black
            ElseIf MenuItem11.Checked = True Then
                brush.Color = Color.Red
            ElseIf MenuItem12.Checked = True Then
                brush.Color = Color.Blue
            ElseIf MenuItem13.Checked = True Then
                brush.Color = Color.Green
            ElseIf MenuItem14.Checked = True Then
                brush.Color = Color.Yellow
            End If
            For i = 1 To Cnt Step 1
                e.Graphics.FillEllipse(brush, Me.P3(i).X, Me.P3(i).Y, 5, 5)
            Next
        ElseIf MenuItem8.Checked = True Then
            If MenuItem10.Checked = True Then
                brush.Color = Color.Black
            ElseIf MenuItem11.Checked = True Then
                brush.Color = Color.Red
            ElseIf MenuItem12.Checked = True Then
                brush.Color = Color.Blue
            ElseIf MenuItem13.Checked = True Then
                brush.Color = Color.Green
            ElseIf MenuItem14.Checked = True Then
                brush.Color = Color.Yellow
            End If
            For i = 1 To Cnt Step 1
                e.Graphics.FillEllipse(brush, Me.P3(i).X, Me.P3(i).Y, 8, 8)
            Next
        End If
        brush.Dispose()
    End Sub

    ''' <summary>
    ''' Each move event while the left button is held adds one point. For example, Cnt goes from 4
    ''' to 5, the array grows to slots 0..5, and the point goes into slot 5. Refresh then repaints
    ''' every stored point, so each repaint takes longer as Cnt grows.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = MouseButtons.Left Then
            Cnt = Cnt + 1
            ReDim Preserve Me.P3(Cnt)
            Me.P3(Cnt) = New Point(e.X, e.Y)
            Me.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.PictureBox1.Refresh()
    End Sub

#End Region

#Region "?T?C?Y?I?·??÷"
    ''' <summary>
    ''' Clears the three size items; each size handler calls this before checking its own item, so
    ''' only one stays checked.
    ''' </summary>
    Private Sub SEN()
        Me.MenuItem6.Checked = False
        Me.MenuItem7.Checked = False
        Me.MenuItem8.Checked = False
    End Sub


    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        SEN()
        Me.MenuItem6.Checked = True
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        SEN()
        Me.MenuItem7.Checked = True
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        SEN()
        Me.MenuItem8.Checked = True
    End Sub

    ''' <summary>
    ''' Clears the five colour items, in the same pattern as SEN, so the colour handlers leave one
    ''' colour checked.
    ''' </summary>
    Private Sub IRO()
        Me.MenuItem10.Checked = False
        Me.MenuItem11.Checked = False
        Me.MenuItem12.Checked = False
        Me.MenuItem13.Checked = False
        Me.MenuItem14.Checked = False
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        IRO()
        Me.MenuItem10.Checked = True
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        IRO()
        Me.MenuItem11.Checked = True
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        IRO()
        Me.MenuItem12.Checked = True
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        IRO()
        Me.MenuItem13.Checked = True
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        IRO()
        Me.MenuItem14.Checked = True
    End Sub

#End Region


    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        Dim filePath As String
        Dim wb As Object
        Dim xlApp As Excel.Application
        Dim cell As Excel.Range
        ' Any failure in the dialog, in COM calls to Excel or in cell reads jumps to L0.
        On Error GoTo L0

        StatusBar1.Panels(1).Text = "エクセルを開きす。"
        MsgBox("「C」又は「D」ドライブの「DENATU」ファイルを指定して下さい。", MsgBoxStyle.Information)


        i = 2

        With OpenFileDialog1
            .CheckFileExists = True
            .RestoreDirectory = True
            .ReadOnlyChecked = True
            .ShowReadOnly = True
            .Filter = "すべてのファイル(*.*)|*.*|xlsファイル(*.xls)|*.xls"
            ' Index 2 makes the xls filter the default selection.
            .FilterIndex = 2

            Me.Cursor = Cursors.WaitCursor
            If .ShowDialog() = DialogResult.OK Then
                ' This is an exact, case-sensitive match, so a file ending in ".XLS" or ".xlsx" is
                ' skipped with no message.
                If Path.GetExtension(.FileName) = ".xls" Then

                    filePath = .FileName
                    ' Late-bound start of a separate Excel instance, which Quit below shuts down.
                    xlApp = CreateObject("Excel.Application")

                    wb = xlApp.Workbooks.Open(filePath)

                    StatusBar1.Panels(1).Text = "エクセルを開いてます。データ読込み中"


                    ' Reads a fixed block of Sheet1, rows 1 to 500 by columns 1 to 10, one COM
                    ' call per cell (5000 in all), straight into the same row and column of DD.
                    For ny = 1 To 500
                        For nx = 1 To 10
                            cell = wb.Worksheets("Sheet1").Cells(ny, nx)
                            DD(ny, nx) = cell.Value
                        Next
                    Next

                    ' Closes without saving, so the workbook on disk is unchanged.
                    wb.Close(False)
                    xlApp.Quit()

                    StatusBar1.Panels(1).Text = "エクセルの読込みを完了しました。"
                    ' The data read here is held only in DD; neither the record file nor the
                    ' window settings are updated in this method.
                    MsgBox("エクセルデータベースの読込み完了しました。" + ControlChars.CrLf + ControlChars.CrLf + "このソフトを一旦終了して再起動してください。", MsgBoxStyle.Information)

                End If
            End If
        End With
        ' This point is also reached when the dialog is cancelled or the extension does not match.
        xlApp = Nothing
        wb = Nothing
        Me.Cursor = Cursors.Default
        Exit Sub
' Error path: resets the cursor and dims the window to 70% while the message shows, then restores
' full opacity.
L0:
        xlApp = Nothing
        wb = Nothing
        Me.Cursor = Cursors.Default
        Me.Opacity = 0.7
        MsgBox("エクセルファイル読込みでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1

    End Sub

    ''' <summary>
    ''' Writes DD rows 1 to 500 as records 1 to 500 into the first existing file, checking C: before
    ''' D:.
    ''' </summary>
    Private Sub JIDOUHOZON()
        On Error GoTo L0
        StatusBar1.Panels(1).Text = "自動保存開始しました。"

        ' The C: file wins whenever it exists; the D: file is used only when C: has none.
        If File.Exists("C:\Denkiya\DENATU.veltenor") = True Then
            FileOpen(1, "C:\Denkiya\DENATU.veltenor", OpenMode.Random, _
                      OpenAccess.Default, OpenShare.Default, Len(DENATU))
            ' If both of the first two cells of row 1 are blank after trimming, DD is treated as
            ' not loaded, and the file is closed untouched instead of being overwritten with
            ' blanks.
            If Trim(DD(1, 1)) = "" And Trim(DD(1, 2)) = "" Then
                MsgBox("データベースを読込んでいない為自動保存出来ません。(C)", MsgBoxStyle.Information)
                FileClose(1)
                Exit Sub
            End If
            ' Columns 1 to 10 map in order to ROOM and DATAA to DATAI, and row n is written as
            ' record n.
            For pos = 1 To 500
                DENATU.ROOM = Trim(DD(pos, 1))
                DENATU.DATAA = Trim(DD(pos, 2))
                DENATU.DATAB = Trim(DD(pos, 3))
                DENATU.DATAC = Trim(DD(pos, 4))
                DENATU.DATAD = Trim(DD(pos, 5))
                DENATU.DATAE = Trim(DD(pos, 6))
                DENATU.DATAF = Trim(DD(pos, 7))
                DENATU.DATAG = Trim(DD(pos, 8))
                DENATU.DATAH = Trim(DD(pos, 9))
                DENATU.DATAI = Trim(DD(pos, 10))
                FilePut(1, DENATU, pos)
            Next
            StatusBar1.Panels(1).Text = "  データベースを保存完了(C:)"
        ElseIf File.Exists("D:\Denkiya\DENATU.veltenor") = True Then
            FileOpen(1, "D:\Denkiya\DENATU.veltenor", OpenMode.Random, _
                     OpenAccess.Default, OpenShare.Default, Len(DENATU))
            If Trim(DD(1, 1)) = "" And Trim(DD(1, 2)) = "" Then
                MsgBox("データベースを読込んでいない為自動保存出来ません。(D)", MsgBoxStyle.Information)
                FileClose(1)
                Exit Sub
            End If
            For pos = 1 To 500
                DENATU.ROOM = Trim(DD(pos, 1))
                DENATU.DATAA = Trim(DD(pos, 2))
                DENATU.DATAB = Trim(DD(pos, 3))
                DENATU.DATAC = Trim(DD(pos, 4))
                DENATU.DATAD = Trim(DD(pos, 5))
                DENATU.DATAE = Trim(DD(pos, 6))
                DENATU.DATAF = Trim(DD(pos, 7))
                DENATU.DATAG = Trim(DD(pos, 8))
                DENATU.DATAH = Trim(DD(pos, 9))
                DENATU.DATAI = Trim(DD(pos, 10))
                FilePut(1, DENATU, pos)
            Next
            StatusBar1.Panels(1).Text = "  データベースを保存完了(D:)"
        Else
            ' Neither file exists, so no file number has been opened and nothing needs closing.
            MsgBox("データベースファイルが見つかりません。" + ControlChars.CrLf + ControlChars.CrLf + "メニューのファイル→データベースを開くよりをファイルを指定してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        FileClose(1)
        Exit Sub
L0:
        ' Closes file number 1 on any error, including one that occurs partway through the write
        ' loop.
        FileClose(1)
        Me.Cursor = Cursors.Default
        Me.Opacity = 0.7
        MsgBox("自動保存でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1

    End Sub


    ''' <summary>
    ''' Sets a fixed window size, then loads DD using the same C:-before-D: rule as the save.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Me.Width = 640
        Me.Height = 528
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "電圧降下計算・ケーブルラック by lornenor・エンジニアリング(有)"
        StatusBar1.Panels(1).Text = "データベースを読込開始"
        If File.Exists("C:\Denkiya\DENATU.veltenor") = True Then
            FileOpen(1, "C:\Denkiya\DENATU.veltenor", OpenMode.Random, _
                    OpenAccess.Default, OpenShare.Default, Len(DENATU))
            ' Each record n fills row n of DD. Trim removes the padding left by fixed-length
            ' record fields.
            For pos = 1 To 500
                FileGet(1, DENATU, pos)
                DD(pos, 1) = Trim(DENATU.ROOM)
                DD(pos, 2) = Trim(DENATU.DATAA)
                DD(pos, 3) = Trim(DENATU.DATAB)
                DD(pos, 4) = Trim(DENATU.DATAC)
                DD(pos, 5) = Trim(DENATU.DATAD)
                DD(pos, 6) = Trim(DENATU.DATAE)
                DD(pos, 7) = Trim(DENATU.DATAF)
                DD(pos, 8) = Trim(DENATU.DATAG)
                DD(pos, 9) = Trim(DENATU.DATAH)
                DD(pos, 10) = Trim(DENATU.DATAI)
            Next
            FileClose(1)
            StatusBar1.Panels(1).Text = "データベースを読込完了(C:)"
            ' The window is configured from DD only after a successful read, so a missing file
            ' leaves DD unfilled and the controls unset.
            SHOKISETTEI()
        ElseIf File.Exists("D:\Denkiya\DENATU.veltenor") = True Then
            FileOpen(1, "D:\Denkiya\DENATU.veltenor", OpenMode.Random, _
                    OpenAccess.Default, OpenShare.Default, Len(DENATU))
            For pos = 1 To 500
                FileGet(1, DENATU, pos)
                DD(pos, 1) = Trim(DENATU.ROOM)
                DD(pos, 2) = Trim(DENATU.DATAA)
                DD(pos, 3) = Trim(DENATU.DATAB)
                DD(pos, 4) = Trim(DENATU.DATAC)
                DD(pos, 5) = Trim(DENATU.DATAD)
                DD(pos, 6) = Trim(DENATU.DATAE)
                DD(pos, 7) = Trim(DENATU.DATAF)
                DD(pos, 8) = Trim(DENATU.DATAG)
                DD(pos, 9) = Trim(DENATU.DATAH)
                DD(pos, 10) = Trim(DENATU.DATAI)
            Next
            FileClose(1)
            StatusBar1.Panels(1).Text = "データベースを読込完了(D:)"
            SHOKISETTEI()
        Else
            MsgBox("データベースファイルが見つかりません。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Exit Sub
L0:
        FileClose(1)
        Me.Opacity = 0.7
        MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1

    End Sub

    ''' <summary>
    ''' Brings the window into line with the settings read into DD.
    ''' </summary>
    Private Sub SHOKISETTEI()
        '電源方式
        If DD(2, 2) = DD(3, 2) Then MenuItem18_Click(Nothing, Nothing)
        ' Row 3, columns 2 to 6, holds the candidate values for row 2, column 2. Each column that
        ' matches runs its menu handler with Nothing arguments, in the order listed.
        If DD(2, 2) = DD(3, 3) Then MenuItem19_Click(Nothing, Nothing)
        If DD(2, 2) = DD(3, 4) Then MenuItem20_Click(Nothing, Nothing)
        If DD(2, 2) = DD(3, 5) Then MenuItem22_Click(Nothing, Nothing)
        If DD(2, 2) = DD(3, 6) Then MenuItem21_Click(Nothing, Nothing)
        '周波数
        If DD(51, 2) = "50" Then
            MenuItem91.Checked = True
        Else
            MenuItem91.Checked = False
        End If
        If DD(51, 2) = "60" Then
            MenuItem92.Checked = True
        Else
            MenuItem92.Checked = False
        End If
        Label22.Text = DD(51, 2) + "Hz"
        '保護
        If DD(57, 2) <> "露出保護" Then
            MenuItem121.Checked = True
        Else
            MenuItem121.Checked = False
        End If
        MenuItem121_Click(Nothing, Nothing)
        '一般・耐火
        If DD(52, 2) = "耐火" Then MenuItem94_Click(Nothing, Nothing) Else MenuItem93_Click(Nothing, Nothing)
        '自家用・東電
        If DD(60, 2) = "自家用" Then
            MenuItem44.Checked = True
        Else
            MenuItem44.Checked = False
        End If
        If DD(60, 2) = "東電" Then
            MenuItem45.Checked = True
        Else
            MenuItem45.Checked = False
        End If
        'ラック・配管
        If DD(65, 2) = "RACK" Then RACK()
        ' Row 65 runs RACK or PIPE only on an exact match; any other value runs neither.
        If DD(65, 2) = "PIPE" Then PIPE()
        '画面のリセット、表示
        If DD(66, 2) = "する" Then
            MenuItem57.Checked = True
        Else
            MenuItem57.Checked = False
        End If
        ' Rows 69 to 71 check their items only when the value is exactly "表示".
        If DD(69, 2) = "表示" Then
            MenuItem128.Checked = True
        Else
            MenuItem128.Checked = False
        End If
        If DD(70, 2) = "表示" Then
            MenuItem103.Checked = True
        Else
            MenuItem103.Checked = False
        End If
        If DD(71, 2) = "表示" Then
            MenuItem127.Checked = True
        Else
            MenuItem127.Checked = False
        End If
        ' The sense is reversed here: MenuItem104 is checked when row 72 is not "表示", and then its
        ' click handler is run with that state.
        If DD(72, 2) <> "表示" Then
            MenuItem104.Checked = True
        Else
            MenuItem104.Checked = False
        End If
        MenuItem104_Click(Nothing, Nothing)
        '負荷単位
        If DD(73, 2) = "KW" Then
            ' Row 73 holds the load unit. Each of the three items is checked only on an exact
            ' match.
            MenuItem89.Checked = True
        Else
            MenuItem89.Checked = False
        End If
        If DD(73, 2) = "KVA" Then
            MenuItem90.Checked = True
        Else
            MenuItem90.Checked = False
        End If
        If DD(73, 2) = "A" Then
            MenuItem38.Checked = True
        Else
            MenuItem38.Checked = False
        End If
        Label9.Text = "負荷(" + DD(73, 2) + ")"
        ' The extra label and combo box are shown only for the "KW" unit.
        If DD(73, 2) = "KW" Then
            Label10.Visible = True
            ComboBox12.Visible = True
        Else
            Label10.Visible = False
            ComboBox12.Visible = False
        End If
        '入力履歴
        For nn = 81 To 95
            ' Rows 81 to 95 (15 rows), columns 1 to 4, fill four combo boxes. Items.Add appends,
            ' so running this method again adds the entries a second time.
            ComboBox10.Items.Add(DD(nn, 1))
            ComboBox3.Items.Add(DD(nn, 2))
            ComboBox11.Items.Add(DD(nn, 3))
            ComboBox8.Items.Add(DD(nn, 4))
        Next
        'ペン
        MenuItem7.Checked = True
        ' Pen defaults of 5-pixel dots (MenuItem7, set just above) and blue (MenuItem12) are
        ' checked directly, without SEN or IRO, so other items in each group stay checked if they
        ' were already.
        MenuItem12.Checked = True
        TextBox1.Text = "1"
    End Sub


End Class
