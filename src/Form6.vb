''' <summary>
''' Browses a table of up to 1000 records, each holding a key, a name and a note, and shows each
''' record with a JPEG named after its key. The records are read into DD from GAZOU.kaz on drive C:
''' or D: when the form loads. The combo box lists names for all rows or for one category, picked by
''' the key's first character, and HYOUJI holds that choice for both the list and the stepping. 表示,
''' 次へ and 戻る move DADD, the current row, which the save menus then use. Left-button drags over the
''' picture collect points in P3, drawn as dots in the menu-chosen size and colour.
''' </summary>
Public Class Form6

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Rows 1 to 1000 match record numbers in the file. Columns 1, 2 and 3 hold the key, the name
    ''' and the note. Lists and searches start at row 11, and a key of "END" marks where listing
    ''' stops.
    ''' </summary>
    Dim DD(1000, 3) As String
    Dim NAMAE As String
    ''' <summary>
    ''' "ALL" or one of JUSHIN, KANCHI, HOUSO, YOUDOU or SONOTA, set by the view menus. 次へ and 戻る
    ''' branch on it, and データ追加保存 refuses to run while it is "ALL".
    ''' </summary>
    Dim HYOUJI As String
    Dim ct As Integer
    Dim PICNO As Integer
    ''' <summary>
    ''' Shared loop counter that is also read after the loops end, for example GAZCD shows row n.
    ''' Any loop that leaves n at another value changes which row GAZCD would show.
    ''' </summary>
    Dim n As Integer
    Dim JIKAZU As Integer
    Dim pos As Integer
    Dim lastRec As Integer
    ''' <summary>
    ''' Row currently displayed, 0 before anything is shown. 次へ and 戻る search from one past or one
    ''' before it and store the row they show, so repeated presses keep walking.
    ''' </summary>
    Dim DADD As Integer
    ''' <summary>
    ''' Count of rows in the chosen category, reset to 0 at each データ追加保存.
    ''' </summary>
    Dim KAUNT As Integer
    ''' <summary>
    ''' Target row chosen by データ追加保存. It keeps its previous value, 0 at first, when no row
    ''' qualifies.
    ''' </summary>
    Dim OWARI As Integer
    ''' <summary>
    ''' Key of the displayed row, used unchanged as the JPEG file name in both folders.
    ''' </summary>
    Dim GAZ As String
    ''' <summary>
    ''' Paint reads only slots 1 to Cnt, so an array that is empty or reset by KURIA draws nothing.
    ''' </summary>
    Dim P3() As Point
    Dim Cnt As Long = 0     '配列数をカウント
    '１レコードの定義
    Private GAZOU As GAZOUDATA
    ''' <summary>
    ''' Layout of one random-access record. VBFixedString pads or cuts the strings to 50, 200 and
    ''' 200 characters, so every record has the same length and record number pos always lands on
    ''' the same bytes. age is neither read nor set by this form.
    ''' </summary>
    Structure GAZOUDATA
        Dim age As Integer
        <VBFixedString(50)> Dim ROOM As String
        <VBFixedString(200)> Dim DATAA As String
        <VBFixedString(200)> Dim DATAB As String
    End Structure

    ''' <summary>
    ''' Redraws the sketch after each Refresh. The checked width pair sets the dot size (3, 5 or 8
    ''' pixels) and the checked colour pair sets the brush. With no width checked nothing is drawn;
    ''' with no colour checked the brush stays black. Each dot's top-left corner is the recorded
    ''' mouse position, so dots sit slightly below and right of the cursor.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim Brush As New SolidBrush(Color.Black)
        ' Each setting has two menu items that are checked together, so either item of a pair
        ' selects it. If several widths were checked, the first in the order thin, medium, thick
        ' would win.
        If MenuItem21.Checked Or MenuItem32.Checked = True Then  '細線
            If MenuItem25.Checked Or MenuItem36.Checked = True Then
                Brush.Color = Color.Black
            ElseIf MenuItem26.Checked Or MenuItem37.Checked = True Then
                Brush.Color = Color.Red
            ElseIf MenuItem27.Checked Or MenuItem40.Checked = True Then
                Brush.Color = Color.Blue
            ElseIf MenuItem28.Checked Or MenuItem38.Checked = True Then
                Brush.Color = Color.Green
            ElseIf MenuItem29.Checked Or MenuItem39.Checked = True Then
                Brush.Color = Color.Yellow
            End If
            Dim i As Long
            ' Slots start at 1 because MouseMove raises Cnt before storing the point. A Cnt of 0
            ' skips the loop.
            For i = 1 To Cnt
                e.Graphics.FillEllipse(Brush, P3(i).X, P3(i).Y, 3, 3)
            Next i
        ElseIf MenuItem22.Checked Or MenuItem33.Checked = True Then '中線
            If MenuItem25.Checked Or MenuItem36.Checked = True Then
                Brush.Color = Color.Black
            ElseIf MenuItem26.Checked Or MenuItem37.Checked = True Then
                Brush.Color = Color.Red
            ElseIf MenuItem27.Checked Or MenuItem40.Checked = True Then
                Brush.Color = Color.Blue
            ElseIf MenuItem28.Checked Or MenuItem38.Checked = True Then
                Brush.Color = Color.Green
            ElseIf MenuItem29.Checked Or MenuItem39.Checked = True Then
                Brush.Color = Color.Yellow
            End If
            Dim i As Long
            For i = 1 To Cnt
                e.Graphics.FillEllipse(Brush, P3(i).X, P3(i).Y, 5, 5)
            Next i
        ElseIf MenuItem23.Checked Or MenuItem34.Checked = True Then  '太線
            If MenuItem25.Checked Or MenuItem36.Checked = True Then
                Brush.Color = Color.Black
            ElseIf MenuItem26.Checked Or MenuItem37.Checked = True Then
                Brush.Color = Color.Red
            ElseIf MenuItem27.Checked Or MenuItem40.Checked = True Then
                Brush.Color = Color.Blue
            ElseIf MenuItem28.Checked Or MenuItem38.Checked = True Then
                Brush.Color = Color.Green
            ElseIf MenuItem29.Checked Or MenuItem39.Checked = True Then
                Brush.Color = Color.Yellow
            End If
            Dim i As Long
            For i = 1 To Cnt
                e.Graphics.FillEllipse(Brush, P3(i).X, P3(i).Y, 8, 8)
            Next i
        End If
        Brush.Dispose()
    End Sub

    ''' <summary>
    ''' Only moves with the left button held add points, one per MouseMove event, so fast strokes
    ''' leave gaps between dots. Each point grows P3 with ReDim Preserve and repaints the whole box,
    ''' so a stroke of 500 moves copies the array 500 times.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = MouseButtons.Left Then
            Cnt = Cnt + 1
            ReDim Preserve P3(Cnt)
            P3(Cnt) = New Point(e.X, e.Y)
            PictureBox1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Repaints without changing the stored points.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        PictureBox1.Refresh()
    End Sub

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click
        Call KURIA()
    End Sub


    Private Sub MenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem42.Click
        Call KURIA()
    End Sub

    ''' <summary>
    ''' Clears the sketch. Cnt returns to 0 and P3 keeps a single empty slot that Paint never reads,
    ''' so the repaint shows only the image.
    ''' </summary>
    Private Sub KURIA()
        Cnt = 0 : ReDim Preserve P3(Cnt) : P3(Cnt) = New Point(0, 0) : PictureBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Unchecks all six width items, and each width handler then rechecks its own pair, leaving one
    ''' width selected. Nothing repaints here, so the new size appears at the next Refresh, such as
    ''' the next drag or click.
    ''' </summary>
    Private Sub SEN()
        MenuItem23.Checked = False
        MenuItem21.Checked = False
        MenuItem22.Checked = False
        MenuItem34.Checked = False
        MenuItem32.Checked = False
        MenuItem33.Checked = False
    End Sub

    ''' <summary>
    ''' Thin width. Both items of the pair end up checked whichever one is clicked; the medium and
    ''' thick handlers below follow the same pattern.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Call SEN()
        MenuItem21.Checked = True
        MenuItem32.Checked = True
    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click
        Call SEN()
        MenuItem21.Checked = True
        MenuItem32.Checked = True
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Call SEN()
        MenuItem22.Checked = True
        MenuItem33.Checked = True
    End Sub

    Private Sub MenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem33.Click
        Call SEN()
        MenuItem22.Checked = True
        MenuItem33.Checked = True
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        Call SEN()
        MenuItem23.Checked = True
        MenuItem34.Checked = True
    End Sub

    Private Sub MenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem34.Click
        Call SEN()
        MenuItem23.Checked = True
        MenuItem34.Checked = True
    End Sub


    ''' <summary>
    ''' Colour counterpart of SEN over the ten colour items. A new colour shows from the next
    ''' repaint and applies to every dot already drawn, because Paint draws all points with one
    ''' brush.
    ''' </summary>
    Private Sub IRO()
        MenuItem25.Checked = False
        MenuItem26.Checked = False
        MenuItem27.Checked = False
        MenuItem28.Checked = False
        MenuItem29.Checked = False
        MenuItem36.Checked = False
        MenuItem37.Checked = False
        MenuItem38.Checked = False
        MenuItem39.Checked = False
        MenuItem40.Checked = False
    End Sub

    ''' <summary>
    ''' Black pair. The handlers below do the same for the red, blue, green and yellow pairs.
    ''' </summary>
    Private Sub MenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem25.Click
        Call IRO()
        MenuItem25.Checked = True
        MenuItem36.Checked = True
    End Sub

    Private Sub MenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem36.Click
        Call IRO()
        MenuItem25.Checked = True
        MenuItem36.Checked = True
    End Sub

    Private Sub MenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem26.Click
        Call IRO()
        MenuItem26.Checked = True
        MenuItem37.Checked = True
    End Sub

    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        Call IRO()
        MenuItem26.Checked = True
        MenuItem37.Checked = True
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        Call IRO()
        MenuItem27.Checked = True
        MenuItem40.Checked = True
    End Sub

    Private Sub MenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem40.Click
        Call IRO()
        MenuItem27.Checked = True
        MenuItem40.Checked = True
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        Call IRO()
        MenuItem28.Checked = True
        MenuItem38.Checked = True
    End Sub

    Private Sub MenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem38.Click
        Call IRO()
        MenuItem28.Checked = True
        MenuItem38.Checked = True
    End Sub

    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        Call IRO()
        MenuItem29.Checked = True
        MenuItem39.Checked = True
    End Sub

    Private Sub MenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem39.Click
        Call IRO()
        MenuItem29.Checked = True
        MenuItem39.Checked = True
    End Sub

    ''' <summary>
    ''' Every close, including 終了, passes through here, and answering No cancels it. The form is
    ''' dimmed to 70% while the question is open.
    ''' </summary>
    Private Sub Form6_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Opacity = 0.7 : Dim MSG As Integer : MSG = MsgBox("終了しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "画像検索を終了")
        If MSG = vbYes Then : Me.Opacity = 1 : Else : Me.Opacity = 1 : e.Cancel = True : End If
    End Sub

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error below jumps to L0, which closes file 2 and reports. Rows read before the error
        ' stay in DD, and the menu defaults further down are not set.
        On Error GoTo L0
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "機器の設置基準 by jaldavex(有)"
        StatusBar1.Panels(1).Text = "データベース読込み開始"
        Label1.Text = "" : Label2.Text = ""
        HYOUJI = "ALL"
        ' C: is tried first, and D: only when C: has no GAZOU.kaz. FIGHT.jpg is loaded from the
        ' same folder; if it cannot be opened, the handler runs before any record is read.
        If Dir("C:\Denkiya\GAZOU.kaz") <> Nothing Then
            PictureBox1.Image = Image.FromFile("C:\Denkiya\FIGHT.jpg")
            FileOpen(2, "C:\Denkiya\GAZOU.kaz", OpenMode.Random, , , Len(GAZOU))
            ' The loop always asks for exactly 1000 records and stores each in the DD row of the
            ' same number. Trim strips the fixed-length padding, and "END" rows are copied like
            ' any other.
            pos = 1 : Do : FileGet(2, GAZOU, pos)
                DD(pos, 1) = Trim(GAZOU.ROOM) : DD(pos, 2) = Trim(GAZOU.DATAA) : DD(pos, 3) = Trim(GAZOU.DATAB) : pos += 1 : Loop While pos <= 1000
            FileClose(2) : StatusBar1.Panels(1).Text = ("データベースの読込完了(C)")
        ElseIf Dir("D:\Denkiya\GAZOU.kaz") <> Nothing Then
            PictureBox1.Image = Image.FromFile("D:\Denkiya\FIGHT.jpg")
            FileOpen(2, "D:\Denkiya\GAZOU.kaz", OpenMode.Random, , , Len(GAZOU))
            pos = 1 : Do : FileGet(2, GAZOU, pos)
                DD(pos, 1) = Trim(GAZOU.ROOM) : DD(pos, 2) = Trim(GAZOU.DATAA) : DD(pos, 3) = Trim(GAZOU.DATAB) : pos += 1 : Loop While pos <= 1000
            FileClose(2) : StatusBar1.Panels(1).Text = ("データベースの読込完了(D)")
        Else : MsgBox("データベースファイルが見つかりません。", MsgBoxStyle.Exclamation) : Exit Sub : End If
        ' Starts in the all-rows view with medium width and red colour, each as a checked pair.
        Call CHECKCLIEA() : MenuItem11.Checked = True : MenuItem44.Checked = True : PICNO = 2 : Label1.Text = ""
        MenuItem21.Checked = False : MenuItem22.Checked = True : MenuItem23.Checked = False
        MenuItem25.Checked = False : MenuItem26.Checked = True : MenuItem27.Checked = False
        MenuItem28.Checked = False : MenuItem29.Checked = False : MenuItem32.Checked = False
        MenuItem33.Checked = True : MenuItem34.Checked = False : MenuItem36.Checked = False
        MenuItem37.Checked = True : MenuItem40.Checked = False : MenuItem38.Checked = False
        MenuItem39.Checked = False

        ComboBox1.Focus()
        StatusBar1.Panels(0).Text = "リストより選択後表示を押す。"
        TextBox1.Text = "下のリストより選択してください"
        With ComboBox1 : .Items.Clear() : .Text = "ここで選択してください。" : End With
        ' Lists names from row 11 up to the first "END" key, so rows 1 to 10 never appear. Because
        ' Exit Sub runs at END, the status text below is set only when no END key exists up to row
        ' 1000.
        For n = 11 To 1000 'ターになるまで１を加算
            If "END" = DD(n, 1) Then Exit Sub
            ComboBox1.Items.Add(DD(n, 2))
        Next n
        StatusBar1.Panels(0).Text = "コメントは100文字以内で入力して下さい。"
        Exit Sub
L0:
        FileClose(2) : Me.Opacity = 0.6 : MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Shows row n. The key goes to Label1 and names the image, the row number goes to Label2, the
    ''' note goes to TextBox1, and DADD becomes n. The picture is cleared first, so when neither
    ''' folder has the JPEG the box stays empty and the note is replaced by 該当画像なし. Folders are
    ''' checked with File.Exists, in the same C:-then-D: order as the buttons.
    ''' </summary>
    Private Sub GAZCD()
        PictureBox1.Image = Nothing : GAZ = DD(n, 1)
        Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n
        If System.IO.File.Exists("C:\Denkiya\" & GAZ & ".jpg") = True Then
            PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg")
        ElseIf System.IO.File.Exists("D:\Denkiya\" & GAZ & ".jpg") = True Then
            PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg")
        Else
            TextBox1.Text = "該当画像なし"
        End If
    End Sub

    ''' <summary>
    ''' 表示: finds the first row from 11 whose name equals the combo text exactly and shows it as
    ''' GAZCD does. The scan runs to row 1000 without stopping at END, and a match on an END row
    ''' ends the search with nothing shown. If two rows share a name, only the earlier one is ever
    ''' reached.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error GoTo L0
        For n = 11 To 1000 'ターになるまで１を加算
            If ComboBox1.Text = RTrim(DD(n, 2)) Then
                If "END" = RTrim(DD(n, 1)) Then Exit Sub
                PictureBox1.Image = Nothing : GAZ = DD(n, 1)
                Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n
                ' Both folders are checked with Dir before FromFile, so a missing image gives the
                ' 該当画像なし note instead of an error.
                If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then
                    PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg")
                ElseIf Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then
                    PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg")
                Else : TextBox1.Text = "該当画像なし"
                End If : Exit Sub
            End If
        Next n
        ' Reached only when no row from 11 to 1000 has the combo text as its name.
        TextBox1.Text = "最後まで検索しました。該当なし"
        Exit Sub
L0:
        Me.Cursor = Cursors.Default : Me.Opacity = 0.6 : MsgBox("表示でエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' 次へ: the ALL view steps to the next row, and each category view scans forward for the next
    ''' key starting with its digit. Errors go to L0, which restores the cursor and reports.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error GoTo L0
        If HYOUJI = "ALL" Then
            ' No category test in the ALL view. With DADD still 0 this shows row 1, a row the list
            ' itself never offers.
            n = DADD + 1  '次のターゲット検索
            If "END" = DD(n, 1) Then : TextBox1.Text = "最後まで検索しました。" : Exit Sub : End If
            ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
            If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
            If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
            TextBox1.Text = "該当画像なし" : Exit Sub
        ElseIf HYOUJI = "JUSHIN" Then
            ' Starting after DADD, the first key beginning with "1" is shown and becomes the new
            ' DADD. With DADD 15, key "2- 1" at row 16 and "1- 3" at row 17, row 17 is shown. The
            ' scan stops at an END key, and row 1000 is reported without being tested.
            Dim target As String = "1"  '主装置検索
            For n = DADD + 1 To 1000 'ターになるまで１を加算
                If "END" = DD(n, 1) Then : TextBox1.Text = "最後まで検索しました。" : Exit Sub : End If
                If n = 1000 Then : TextBox1.Text = "1000まで検索しました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "KANCHI" Then
            ' Same forward search as the JUSHIN branch, for keys starting with "2".
            Dim target As String = "2"  '感知器検索
            For n = DADD + 1 To 1000 'ターになるまで１を加算
                If "END" = DD(n, 1) Then : TextBox1.Text = "最後まで検索しました。" : Exit Sub : End If
                If n = 1000 Then : TextBox1.Text = "1000まで検索しました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "HOUSO" Then
            ' Same forward search, for keys starting with "3".
            Dim target As String = "3"
            For n = DADD + 1 To 1000 'ターになるまで１を加算
                If "END" = DD(n, 1) Then : TextBox1.Text = "最後まで検索しました。" : Exit Sub : End If
                If n = 1000 Then : TextBox1.Text = "1000まで検索しました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "YOUDOU" Then
            ' Same forward search, for keys starting with "4".
            Dim target As String = "4"
            For n = DADD + 1 To 1000 'ターになるまで１を加算
                If "END" = DD(n, 1) Then : TextBox1.Text = "最後まで検索しました。" : Exit Sub : End If
                If n = 1000 Then : TextBox1.Text = "1000まで検索しました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "SONOTA" Then
            ' Same forward search, for keys starting with "5".
            Dim target As String = "5"
            For n = DADD + 1 To 1000 'ターになるまで１を加算
                If "END" = DD(n, 1) Then : TextBox1.Text = "最後まで検索しました。" : Exit Sub : End If
                If n = 1000 Then : TextBox1.Text = "1000まで検索しました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n

        End If
        Exit Sub
L0:
        Me.Cursor = Cursors.Default : Me.Opacity = 0.6 : MsgBox("次へでエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' 戻る: mirror of 次へ going backwards. Row 10 is the floor, so row 11 is the earliest row that
    ''' can be shown.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo L0
        If HYOUJI = "ALL" Then
            n = DADD - 1  '前のターゲット検索
            ' Reaching 10 means the previous display was row 11, so the view stays on row 11 and
            ' shows a message.
            If 10 = n Then : TextBox1.Text = "最初に戻りました。" : Exit Sub : End If
            ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
            If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
            If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
            TextBox1.Text = "該当画像なし" : Exit Sub
        ElseIf HYOUJI = "JUSHIN" Then
            Dim target As String = "1"  '主装置検索
            ' Scans down from the row before DADD. Row 10 is included only to report the start, so
            ' rows 1 to 10 are never tested. If DADD is 10 or less the loop body never runs and
            ' nothing changes.
            For n = DADD - 1 To 10 Step -1 'ターになるまで−１を加算
                If n = 10 Then : TextBox1.Text = "最初に戻りました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "KANCHI" Then
            ' Same backward search as the JUSHIN branch, for keys starting with "2"; the HOUSO,
            ' YOUDOU and SONOTA branches use "3", "4" and "5".
            Dim target As String = "2"  '感知器検索
            For n = DADD - 1 To 10 Step -1 'ターになるまで−１を加算
                If n = 10 Then : TextBox1.Text = "最初に戻りました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "HOUSO" Then
            Dim target As String = "3"
            For n = DADD - 1 To 10 Step -1 'ターになるまで−１を加算
                If n = 10 Then : TextBox1.Text = "最初に戻りました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "YOUDOU" Then
            Dim target As String = "4"
            For n = DADD - 1 To 10 Step -1 'ターになるまで−１を加算
                If n = 10 Then : TextBox1.Text = "最初に戻りました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n
        ElseIf HYOUJI = "SONOTA" Then
            Dim target As String = "5"
            For n = DADD - 1 To 10 Step -1 'ターになるまで−１を加算
                If n = 10 Then : TextBox1.Text = "最初に戻りました。" : Exit Sub : End If
                If target = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    ComboBox1.Text = DD(n, 2) : GAZ = DD(n, 1) : Label1.Text = DD(n, 1) : Label2.Text = n : TextBox1.Text = DD(n, 3) : DADD = n : PictureBox1.Image = Nothing
                    If Dir("C:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("C:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    If Dir("D:\Denkiya\" & GAZ & ".jpg") <> Nothing Then PictureBox1.Image = Image.FromFile("D:\Denkiya\" & GAZ & ".jpg") : Exit Sub
                    TextBox1.Text = "該当画像なし" : Exit Sub
                End If
            Next n

        End If
        Exit Sub
L0:
        Me.Cursor = Cursors.Default : Me.Opacity = 0.6 : MsgBox("戻るでエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Call SUBETE()
    End Sub

    Private Sub MenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem44.Click
        Call SUBETE()
    End Sub

    ''' <summary>
    ''' Returns to the all-rows view. It clears the view checks, sets the combo text to row 11's
    ''' name, and relists rows from 11 up to the first END key, where the message is shown.
    ''' </summary>
    Private Sub SUBETE()
        Call CHECKCLIEA() : MenuItem11.Checked = True : MenuItem44.Checked = True : HYOUJI = "ALL" : PICNO = 2 : Label1.Text = ""
        If MenuItem11.Checked = True Then
            With ComboBox1 : .Items.Clear() : .Text = DD(11, 2)
                For n = 11 To 1000 'ターになるまで１を加算
                    If "END" = DD(n, 1) Then
                        TextBox1.Text = "最後まで検索しました。" : Exit Sub
                    End If
                    .Items.Add(DD(n, 2))
                Next n
            End With
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Call JUSHIN()
    End Sub

    Private Sub MenuItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem46.Click
        Call JUSHIN()
    End Sub

    ''' <summary>
    ''' View for keys starting with "1". The first loop takes the first match anywhere in rows 11 to
    ''' 1000, even past END, for the combo text. The second loop lists matches only up to the first
    ''' END key. DADD is left unchanged, so 次へ continues from the last row shown rather than the top
    ''' of the category.
    ''' </summary>
    Private Sub JUSHIN()
        Call CHECKCLIEA() : MenuItem3.Checked = True : MenuItem46.Checked = True : HYOUJI = "JUSHIN"
        With ComboBox1 : .Items.Clear()  'コンボボックスのカレントをセット
            For n = 11 To 1000 'ターになるまで１を加算
                If "1" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then : .Text = DD(n, 2) : Exit For : End If
            Next n
            For n = 11 To 1000 'ターになるまで１を加算
                If "1" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    .Items.Add(DD(n, 2))
                ElseIf "END" = DD(n, 1) Then
                    TextBox1.Text = "最後まで検索しました。" : Exit Sub
                End If
            Next n
        End With
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Call KANCHI()
    End Sub

    Private Sub MenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem47.Click
        Call KANCHI()
    End Sub

    ''' <summary>
    ''' Same as JUSHIN, for keys starting with "2".
    ''' </summary>
    Private Sub KANCHI()
        Call CHECKCLIEA() : MenuItem4.Checked = True : MenuItem47.Checked = True : HYOUJI = "KANCHI"
        With ComboBox1 : .Items.Clear()  'コンボボックスのカレントをセット
            For n = 11 To 1000 'ターになるまで１を加算
                If "2" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then : .Text = DD(n, 2) : Exit For : End If
            Next n
            For n = 11 To 1000 'ターになるまで１を加算
                If "2" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    .Items.Add(DD(n, 2))
                ElseIf "END" = DD(n, 1) Then
                    TextBox1.Text = "最後まで検索しました。" : Exit Sub
                End If
            Next n
        End With
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        Call HOUSO()
    End Sub

    Private Sub MenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem48.Click
        Call HOUSO()
    End Sub

    ''' <summary>
    ''' Same as JUSHIN, for keys starting with "3".
    ''' </summary>
    Private Sub HOUSO()
        Call CHECKCLIEA() : MenuItem5.Checked = True : MenuItem48.Checked = True : HYOUJI = "HOUSO"
        With ComboBox1 : .Items.Clear()  'コンボボックスのカレントをセット
            For n = 11 To 1000 'ターになるまで１を加算
                If "3" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then : .Text = DD(n, 2) : Exit For : End If
            Next n
            For n = 11 To 1000 'ターになるまで１を加算
                If "3" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    .Items.Add(DD(n, 2))
                ElseIf "END" = DD(n, 1) Then
                    TextBox1.Text = "最後まで検索しました。" : Exit Sub
                End If
            Next n
        End With
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Call YOUDOU()
    End Sub

    Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click
        Call YOUDOU()
    End Sub

    ''' <summary>
    ''' Same as JUSHIN, for keys starting with "4".
    ''' </summary>
    Private Sub YOUDOU()
        Call CHECKCLIEA() : MenuItem6.Checked = True : MenuItem49.Checked = True : HYOUJI = "YOUDOU"
        With ComboBox1 : .Items.Clear()  'コンボボックスのカレントをセット
            For n = 11 To 1000 'ターになるまで１を加算
                If "4" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then : .Text = DD(n, 2) : Exit For : End If
            Next n
            For n = 11 To 1000 'ターになるまで１を加算
                If "4" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    .Items.Add(DD(n, 2))
                ElseIf "END" = DD(n, 1) Then
                    TextBox1.Text = "最後まで検索しました。" : Exit Sub
                End If
            Next n
        End With
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Call SONOTA()
    End Sub

    Private Sub MenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem50.Click
        Call SONOTA()
    End Sub

    ''' <summary>
    ''' Same as JUSHIN, for keys starting with "5".
    ''' </summary>
    Private Sub SONOTA()
        Call CHECKCLIEA() : MenuItem8.Checked = True : MenuItem50.Checked = True : HYOUJI = "SONOTA"
        With ComboBox1 : .Items.Clear()  'コンボボックスのカレントをセット
            For n = 11 To 1000 'ターになるまで１を加算
                If "5" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then : .Text = DD(n, 2) : Exit For : End If
            Next n
            For n = 11 To 1000 'ターになるまで１を加算
                If "5" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    .Items.Add(DD(n, 2))
                ElseIf "END" = DD(n, 1) Then
                    TextBox1.Text = "最後まで検索しました。" : Exit Sub
                End If
            Next n
        End With
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        '変更保存
        On Error GoTo L0
        ' DADD is the row last shown by 表示, 戻る or 次へ, or filled by データ追加保存, and 0 before. The
        ' combo text and the first 100 characters of the note replace that row before the whole
        ' table is written.
        DD(DADD, 2) = ComboBox1.Text() : DD(DADD, 3) = (Microsoft.VisualBasic.Left(TextBox1.Text, 100))
        StatusBar1.Panels(1).Text = "データベースの変更保存開始"
        ' All 1000 rows are written back, not only the changed one, into the first of C: or D:
        ' that holds the file.
        If Dir("C:\Denkiya\GAZOU.kaz") <> Nothing Then
            FileOpen(2, "C:\Denkiya\GAZOU.kaz", OpenMode.Random, , , Len(GAZOU))
            ' Each row fills the shared GAZOU buffer before FilePut writes it to the record with
            ' the same number, so row order in DD is record order in the file.
            pos = 1 : Do : GAZOU.ROOM = DD(pos, 1) : GAZOU.DATAA = DD(pos, 2) : GAZOU.DATAB = DD(pos, 3)
                FilePut(2, GAZOU, pos) : pos += 1 : Loop While pos <= 1000 : FileClose(2) : StatusBar1.Panels(1).Text = "データベースの変更保存完了(C)"
        ElseIf Dir("D:\Denkiya\GAZOU.kaz") <> Nothing Then
            FileOpen(2, "D:\Denkiya\GAZOU.kaz", OpenMode.Random, , , Len(GAZOU))
            pos = 1 : Do : GAZOU.ROOM = DD(pos, 1) : GAZOU.DATAA = DD(pos, 2) : GAZOU.DATAB = DD(pos, 3)
                FilePut(2, GAZOU, pos) : pos += 1 : Loop While pos <= 1000 : FileClose(2) : StatusBar1.Panels(1).Text = "データベースの変更保存完了(D)"
        Else : MsgBox("データベースファイルが見つかりません。", MsgBoxStyle.Exclamation) : Exit Sub : End If
        Exit Sub
L0:
        FileClose(2) : Me.Opacity = 0.6 : MsgBox("データ変更保存でエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Prepares a new row in memory only; the file is written later by 変更保存. Needs a category, and
    ''' in the ALL view it asks for one and stops.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        On Error GoTo L0
        If HYOUJI = "ALL" Then
            StatusBar1.Panels(0).Text = "分類を指定して下さい。"
            MsgBox("メニューより登録する分類を指定して下さい。", MsgBoxStyle.OkOnly) : Exit Sub : End If
        KAUNT = 0 : Label1.Text = "" : Label2.Text = "" : StatusBar1.Panels(1).Text = "データ末尾検索中"
        ' The target row is the first row from 1 whose key is exactly 20 characters long. With no
        ' such row, OWARI keeps its old value, 0 on first use.
        For n = 1 To 1000
            JIKAZU = Len(DD(n, 1))
            If 20 = JIKAZU Then : OWARI = n : Label2.Text = OWARI : Exit For : End If
        Next n
        ' Str adds a leading space to a positive number. The count of "1" rows is raised by one:
        ' with 6 rows starting with "1", the new key is "1- 7".
        If HYOUJI = "JUSHIN" Then
            For n = 1 To 1000
                If "1" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then KAUNT = KAUNT + 1
            Next n
            Label1.Text = "1-" & Str(KAUNT + 1) : Label2.Text = OWARI : DD(OWARI, 1) = "1-" & Str(KAUNT + 1)
        End If
        ' The other categories write each count into DD(OWARI, 1) as they go, and the loop then
        ' counts that free row too, so 4 rows starting with "2" give "2- 5". With no matching row,
        ' DD(OWARI, 1) is left as it was.
        If HYOUJI = "KANCHI" Then
            For n = 1 To 1000
                If "2" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    KAUNT = KAUNT + 1 : Label1.Text = "2-" & Str(KAUNT) : Label2.Text = OWARI : DD(OWARI, 1) = "2-" & Str(KAUNT)
                End If
            Next n
        End If
        If HYOUJI = "HOUSO" Then
            For n = 1 To 1000
                If "3" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    KAUNT = KAUNT + 1 : Label1.Text = "3-" & Str(KAUNT) : Label2.Text = OWARI : DD(OWARI, 1) = "3-" & Str(KAUNT)
                End If
            Next n
        End If
        If HYOUJI = "YOUDOU" Then
            For n = 1 To 1000
                If "4" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    KAUNT = KAUNT + 1 : Label1.Text = "4-" & Str(KAUNT) : Label2.Text = OWARI : DD(OWARI, 1) = "4-" & Str(KAUNT)
                End If
            Next n
        End If
        If HYOUJI = "SONOTA" Then
            For n = 1 To 1000
                If "5" = Microsoft.VisualBasic.Left(DD(n, 1), 1) Then
                    KAUNT = KAUNT + 1 : Label1.Text = "5-" & Str(KAUNT) : Label2.Text = OWARI : DD(OWARI, 1) = "5-" & Str(KAUNT)
                End If
            Next n
        End If
        ' The name and the first 50 characters of the note fill the target row, and DADD moves
        ' there so that 変更保存 writes it. 変更保存 then rewrites that row's name and note, taking up to
        ' 100 note characters.
        DD(OWARI, 2) = ComboBox1.Text() : DD(OWARI, 3) = (Microsoft.VisualBasic.Left(TextBox1.Text, 50)) : DADD = OWARI : StatusBar1.Panels(1).Text = "データ末尾検索終了"
        Exit Sub
L0:
        Me.Cursor = Cursors.Default : Me.Opacity = 0.6 : MsgBox("データ追加保存でエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Writes all 1000 rows to the database file the same way 変更保存 does, without first copying the
    ''' combo and note text into a row, and clears the picture before writing.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '追加保存
        On Error GoTo L0
        PictureBox1.Image = Nothing
        StatusBar1.Panels(1).Text = "データ追加保存開始"
        If Dir("C:\Denkiya\GAZOU.kaz") <> Nothing Then
            FileOpen(2, "C:\Denkiya\GAZOU.kaz", OpenMode.Random, , , Len(GAZOU))
            pos = 1 : Do : GAZOU.ROOM = DD(pos, 1) : GAZOU.DATAA = DD(pos, 2) : GAZOU.DATAB = DD(pos, 3)
                FilePut(2, GAZOU, pos) : pos += 1 : Loop While pos <= 1000 : FileClose(2) : StatusBar1.Panels(1).Text = "データ追加保存完了(C)"
        ElseIf Dir("D:\Denkiya\GAZOU.kaz") <> Nothing Then
            FileOpen(2, "D:\Denkiya\GAZOU.kaz", OpenMode.Random, , , Len(GAZOU))
            pos = 1 : Do : GAZOU.ROOM = DD(pos, 1) : GAZOU.DATAA = DD(pos, 2) : GAZOU.DATAB = DD(pos, 3)
                FilePut(2, GAZOU, pos) : pos += 1 : Loop While pos <= 1000 : FileClose(2) : StatusBar1.Panels(1).Text = "データ追加保存完了(D)"
        Else : MsgBox("データベースファイルが見つかりません。", MsgBoxStyle.Exclamation) : Exit Sub : End If
        Exit Sub
L0:
        FileClose(2) : Me.Opacity = 0.6 : MsgBox("データ変更保存でエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Imports Excel data into DD. Only a file whose extension is .xls is read; Cancel or any other
    ''' extension reads nothing.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        On Error GoTo L0
        StatusBar1.Panels(1).Text = "エクセルを開きます。"
        Dim objAp As Excel.Application
        Dim objBook As Object
        With OpenFileDialog1
            'xlsファイルの表示
            .Filter = "すべてのファイル(*.*)|*.*|xlsファイル(*.xls)|*.xls"
            '[ファイルの種類]ではじめに選択されるものを指定する
            .FilterIndex = 2
            'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
            .RestoreDirectory = True
            '存在しないファイルの名前が指定されたとき警告を表示する
            'デフォルトでTrueなので指定する必要はない
            .CheckFileExists = True
            '読み取り専用ファイルとして開くオプションを追加する
            .ShowReadOnly = True
            '読み取り専用ファイルとして開く
            .ReadOnlyChecked = True
            ' The wait cursor set before the dialog is restored afterwards on both the normal path
            ' and the error path.
            Me.Cursor = Cursors.WaitCursor
            'ダイアログを表示する
            If .ShowDialog() = DialogResult.OK _
       AndAlso System.IO.Path.GetExtension(.FileName) = ".xls" Then
                Dim fileName As String = .FileName
                'エクセルを起動
                objAp = CreateObject("Excel.Application")
                ' Sheet1 cells A1:C1000 overwrite DD rows 1 to 1000, columns 1 to 3, row by row.
                ' Nothing is written to the database file and the combo list is not rebuilt.
                ' Picking a view menu relists from the new rows, and 変更保存 stores them.
                objBook = objAp.Workbooks.Open(fileName)
                StatusBar1.Panels(1).Text = "エクセルデータ読込み中"
                Dim DDA As Integer = 1
                Do
                    Dim DDB As Integer = 1
                    Do
                        Dim range As Excel.Range = objBook.Worksheets("Sheet1").Cells(DDA, DDB)
                        DD(DDA, DDB) = range.Value
                        DDB += 1
                    Loop While DDB <= 3
                    DDA += 1
                Loop While DDA <= 1000
                StatusBar1.Panels(1).Text = "エクセルを読込完了"
            End If
        End With
        objAp = Nothing : objBook = Nothing
        Me.Cursor = Cursors.Default
        Exit Sub
L0:
        objAp = Nothing : objBook = Nothing
        Me.Cursor = Cursors.Default
        Me.Opacity = 0.6 : MsgBox("エクセルファイルを開くでエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Unchecks all twelve view items, two for each of the six views, so each view handler then
    ''' checks only its own pair.
    ''' </summary>
    Private Sub CHECKCLIEA()
        MenuItem3.Checked = False
        MenuItem4.Checked = False
        MenuItem5.Checked = False
        MenuItem6.Checked = False
        MenuItem8.Checked = False
        MenuItem11.Checked = False
        MenuItem44.Checked = False
        MenuItem46.Checked = False
        MenuItem47.Checked = False
        MenuItem48.Checked = False
        MenuItem49.Checked = False
        MenuItem50.Checked = False
    End Sub

    ''' <summary>
    ''' Creates and shows a new non-modal Form7 on every click, so several can be open at once.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Dim form7 As New Form7
        StatusBar1.Panels(1).Text = "豆辞典を開きます。"
        form7.Show()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        On Error GoTo L0
        StatusBar1.Panels(1).Text = "電卓を開きます。"
        ' False with -1 returns at once without waiting for the calculator to close.
        Shell("calc.exe", AppWinStyle.NormalFocus, False, -1)
        Exit Sub
L0:
        FileClose(2) : Me.Opacity = 0.6 : MsgBox("電卓でエラーが発生しました。", MsgBoxStyle.Critical) : Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Opens MANUAL.doc in a visible Word window, from C: or else D:. If neither folder has it,
    ''' only the status text changes.
    ''' </summary>
    Private Sub MenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem51.Click
        StatusBar1.Panels(1).Text = "取扱い説明書を開きます。"
        Dim objDoc As Word.Document
        Dim objAp As Word.Application
        If System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = True Then
            'Wordを起動
            objAp = CreateObject("Word.Application")
            objDoc = objAp.Documents.Open("C:\Denkiya\MANUAL.doc")
            'Wordを表示する
            objAp.Visible = True
        ElseIf System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = True Then
            objAp = CreateObject("Word.Application")
            objDoc = objAp.Documents.Open("D:\Denkiya\MANUAL.doc")
            objAp.Visible = True
        End If
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        MsgBox("自動火災報知設備設計XP" & vbCrLf & vbCrLf & "(電気屋のソフトＸＰ)" & vbCrLf & vbCrLf & "随時バージョンアップしています" & vbCrLf & vbCrLf & _
        "最新版は当社ホームページより" & vbCrLf & vbCrLf & "バージョン　Ver1.0")
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        MsgBox("本ソフトについての問い合わせは" & vbCrLf & vbCrLf & "下記までご連絡ください。" & vbCrLf & vbCrLf & _
        "携帯電話 : ０９０－１２３４－５６７８" & vbCrLf & vbCrLf & "メール : ｓｕｐｐｏｒｔ＠ｍａｉｌ．ｅｘａｍｐｌｅ" & vbCrLf & vbCrLf & "担当：山　田")
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        MsgBox("jaldavex有限会社" & vbCrLf & vbCrLf & "当社は電気設備工事の設計図" & vbCrLf & vbCrLf & "施工図作成専門の会社です。" & vbCrLf & vbCrLf & _
        "ホームページ http://www.company.example" & vbCrLf & vbCrLf & "担当：山　田 048-123-4567")
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opening the drop-down on entry shows the list as soon as the combo gets focus, including by
    ''' Tab.
    ''' </summary>
    Private Sub ComboBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Enter
        ComboBox1.DroppedDown = True
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Only the image is printed, at its own size from (50, 50); neither the sketch in P3 nor
        ' the stretching in PictureBox1 is applied. After a lookup that found no image file
        ' PictureBox1.Image is Nothing, and the page stays blank.
        If Not PictureBox1.Image Is Nothing Then e.Graphics.DrawImage(PictureBox1.Image, New Point(50, 50))
    End Sub

    Private Sub MenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem52.Click
        Call INSATU()

    End Sub

    Private Sub MenuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem54.Click
        Call INSATU()
    End Sub

    ''' <summary>
    ''' The page content comes from the PrintPage handler. Cancelling the dialog prints nothing.
    ''' </summary>
    Private Sub INSATU()
        ' PrintDialogのDocumentプロパティにPrintDocumentを設定する
        ' ここで設定しておけば、PrintDialogオブジェクトの印刷範囲「ページ」
        ' の入力規制が自動でかかる
        PrintDialog1.Document = PrintDocument1
        '印刷ダイアログを表示する
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            '印刷を開始する
            PrintDocument1.Print()
        End If
    End Sub
End Class
