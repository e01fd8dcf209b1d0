' Keeps a dictionary of up to 1000 entries in memory. The user can search it, page through hits,
' add an entry and save it. On load, the fixed-length records of JITEN.kaz fill the DD array; the
' file on C: is used if it exists, otherwise the one on D:. The search handlers look for the query
' inside each entry's title, show the body and keep the hit row in TOMETA. The shared field n
' holds the row last shown or chosen, and JIDOUHOZON writes the text boxes into that row before
' rewriting every record, so a save must follow the search or slot lookup that set n. An Excel
' sheet can replace the whole array, and closing the form saves it.
Option Strict Off
Option Explicit On

Public Class Form7
    Inherits System.Windows.Forms.Form

    Dim TENJOU As Integer
    Dim TENJOUA As Integer
    Dim HARI As String
    Dim HARIA As Integer
    Dim HARIDAKA As String
    Dim CH As String
    Dim SOUSA As String
    Dim TAISHOU As String
    Dim MENSEKI As Integer
    Dim nxx As Integer
    Dim nyy As Integer
    ''' <summary>
    ''' Row r holds record r: column 1 is the title, and columns 2 and 3 are the two parts of the
    ''' body. Only rows 1 to DBKAUNT are loaded and saved, so writes to row 0 or to rows past
    ''' DBKAUNT never reach the file.
    ''' </summary>
    Dim DD(10000, 10) As String
    Dim EE(20, 100) As String
    Dim BOUKA As String
    Dim SYUBETU As String
    Dim KEMURI As String
    Dim SADOU As String
    Dim TEION As String
    Dim HOSHOU As String
    Dim SYORI As String
    Dim i As Integer
    Dim j As Integer
    Dim k As Integer
    ''' <summary>
    ''' Loop counter of every search, and it keeps its value after the loop. JIDOUHOZON stores the
    ''' text boxes into DD(n), so each handler leaves n on the row the next save should write.
    ''' </summary>
    Dim n As Integer
    Dim nn As Integer
    Dim cc As String
    Dim NAGAI As String
    Dim Data2 As String
    Dim KANCHIKI As String
    Dim Num As Integer
    Dim KAIJO As String
    Dim SHUBETU As String
    Dim GYOUBANGOU As Integer
    Dim GRROW As Integer
    Dim ROWDA As Integer
    Dim infoBook
    Dim checkBook As Boolean
    Dim myXls As Excel.Application
    Dim range As Excel.Range
    Dim filename, fname, str As String
    Dim HYEND As String
    Dim COMENT As Integer
    Dim KARIA As Integer
    Dim KARIB As Integer
    Dim GEN As Integer
    Dim HY As Integer
    Dim JIKAZU As Integer
    ''' <summary>
    ''' Row of the last shown hit. The next-search starts after it and the previous-search before
    ''' it; DBKAUNT + 1 and 1 mark the two ends.
    ''' </summary>
    Dim TOMETA As Integer
    Dim ss As Integer
    Dim NURYOKU As Integer
    Dim ZENBU As Integer
    Dim pos As Integer
    Dim lastRec As Integer
    ''' <summary>
    ''' Number of records the load, search and save loops cover. Load and import set it to 1000, and
    ''' a load error lowers it to the count read.
    ''' </summary>
    Dim DBKAUNT As Long
    Dim KAHOU As KAHOUDATA
    ''' <summary>
    ''' One record of the random-access file. The VBFixedString widths give every record the same
    ''' length, which FileOpen takes from Len(KAHOU), so record number pos locates its place
    ''' directly. FilePut pads shorter strings with spaces, and the load trims them off again.
    ''' </summary>
    Structure KAHOUDATA
        Dim age As Integer
        <VBFixedString(20)> Dim ROOM As String
        <VBFixedString(200)> Dim DATAA As String
        <VBFixedString(200)> Dim DATAB As String
    End Structure

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' No cancels the close. Yes saves through JIDOUHOZON, so the boxes go into DD(n) and every
    ''' record is written before the form closes. The opacity is lowered only while the question is
    ''' shown.
    ''' </summary>
    Private Sub Form7_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Opacity = 0.7
        Dim BB As Integer
        BB = MsgBox("終了しますか？", _
              MsgBoxStyle.YesNo + MsgBoxStyle.Question, "豆辞典を終了")
        If BB = MsgBoxResult.Yes Then
        Else
            Me.Opacity = 1
            e.Cancel = True
            Exit Sub
        End If
        Me.Opacity = 1
        ' データベースを保存
        Call JIDOUHOZON()
        Me.StatusBar1.Panels(1).Text = "自動保存完了"
    End Sub

    ''' <summary>
    ''' Reads exactly DBKAUNT records, from the C: file if it exists and otherwise from the D: file.
    ''' With neither file, DD stays empty and the hint text is not set.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ERRH
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "電気設備豆辞典 by サンプル技研(有)"
        DBKAUNT = 1000
        Label1.Text = ""
        Me.StatusBar1.Panels(0).Text = " データ読込み中"
        Me.StatusBar1.Panels(1).Text = ""
        Me.Cursor = Cursors.WaitCursor
        Me.TextBox2.Visible = False
        Me.TextBox1.Focus()
        If System.IO.File.Exists("C:\Denkiya\JITEN.kaz") = True Then
            FileOpen(2, "C:\Denkiya\JITEN.kaz", OpenMode.Random, , _
                    , Len(KAHOU))
            For pos = 1 To DBKAUNT
                FileGet(2, KAHOU, pos)
                DD(pos, 1) = Trim(KAHOU.ROOM)
                DD(pos, 2) = Trim(KAHOU.DATAA)
                DD(pos, 3) = Trim(KAHOU.DATAB)
            Next
            FileClose(2)
            Me.StatusBar1.Panels(0).Text = "ＤＢ読込完了(C:)"
            ' The For loop leaves pos one past its end, so pos - 1 is the count read: 1000 for a
            ' full load.
            Me.StatusBar1.Panels(1).Text = pos - 1 & "読込完了(C:)"
            Me.Cursor = Cursors.Default
        ElseIf System.IO.File.Exists("D:\Denkiya\JITEN.kaz") = True Then
            FileOpen(2, "D:\Denkiya\JITEN.kaz", OpenMode.Random, , _
                    , Len(KAHOU))
            For pos = 1 To DBKAUNT
                FileGet(2, KAHOU, pos)
                DD(pos, 1) = Trim(KAHOU.ROOM)
                DD(pos, 2) = Trim(KAHOU.DATAA)
                DD(pos, 3) = Trim(KAHOU.DATAB)
            Next
            FileClose(2)
            Me.StatusBar1.Panels(0).Text = "ＤＢ読込完了(D:)"
            Me.StatusBar1.Panels(1).Text = pos - 1 & "読込完了(D:)"
            Me.Cursor = Cursors.Default
        Else
            MsgBox("「 JITEN 」ファイルが見つかりません。", MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        TextBox2.Text = "注意:語句の検索は大文字,小文字,全角,半角を区別します。英数字は半角,カタカナ,平仮名は全角とします。入力文字数は100文字まで"
        Me.Cursor = Cursors.Default
        Exit Sub

ERRH:
        Me.Cursor = Cursors.Default
        ' Only the records read before the error are searched and saved, so the save leaves the
        ' rest of the file as it was.
        DBKAUNT = pos - 1
        FileClose(2)
        Me.Opacity = 0.6
        MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Call KENSAKU()
    End Sub

    ''' <summary>
    ''' Finds the first row, counting up from 1, whose title contains the trimmed query, by
    ''' comparing the query with each substring of the same length. For query "AB" (2 characters)
    ''' and title "XXAB" (4), ss runs from 1 to 3 and matches at 3. A title shorter than the query
    ''' gives an empty inner loop.
    ''' </summary>
    Private Sub KENSAKU()
        If TextBox1.Text = "" Then
            MsgBox("検索する文字を入力してください。")
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Me.StatusBar1.Panels(0).Text = " 検索中"
        TextBox2.Text = ""
        TextBox3.Text = ""
        JIKAZU = Len(Trim(Me.TextBox1.Text))
        NURYOKU = Len(Trim(Me.TextBox1.Text))
        For n = 1 To DBKAUNT
            ZENBU = Len(DD(n, 1))
            For ss = 1 To ZENBU - JIKAZU + 1
                If Trim(Me.TextBox1.Text) = Mid(DD(n, 1), ss, JIKAZU) Then
                    Me.TextBox2.Text = ""
                    Me.TextBox3.Text = ""
                    TOMETA = n
                    Me.TextBox2.Text = DD(n, 2) & DD(n, 3)
                    Me.TextBox3.Text = DD(n, 1)
                    TOMETA = n
                    Me.Label1.Text = n
                    Me.TextBox2.Visible = True
                    Me.StatusBar1.Panels(1).Text = n & "番で検索終了"
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                End If
            Next
            ' This runs after every row without a hit, so it is the text left when nothing
            ' matches. TOMETA keeps its old value, and n ends at DBKAUNT + 1.
            Me.TextBox3.Text = "該当なし"
            Me.Cursor = Cursors.Default
        Next n
        Me.StatusBar1.Panels(0).Text = "該当なし、検索終了"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Uses the same containment test as KENSAKU, starting one row after TOMETA. The query is not
    ''' checked here: with an empty box JIKAZU is 0, Mid returns an empty string, and the first row
    ''' tried matches.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        Me.StatusBar1.Panels(0).Text = " 検索中"
        TextBox2.Text = ""
        TextBox3.Text = ""
        JIKAZU = Len(Trim(Me.TextBox1.Text))
        NURYOKU = Len(Trim(Me.TextBox1.Text))
        For n = TOMETA + 1 To DBKAUNT
            ZENBU = Len(DD(n, 1))
            For ss = 1 To ZENBU - JIKAZU + 1
                If Trim(Me.TextBox1.Text) = Mid(DD(n, 1), ss, JIKAZU) Then
                    Me.TextBox2.Text = ""
                    Me.TextBox3.Text = ""
                    TOMETA = n
                    Me.TextBox2.Text = DD(n, 2) & DD(n, 3)
                    Me.TextBox3.Text = DD(n, 1)
                    TOMETA = n
                    Me.Label1.Text = n
                    Me.TextBox2.Visible = True
                    Me.StatusBar1.Panels(1).Text = n & "検索中"
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
        Next n
        Me.StatusBar1.Panels(0).Text = " 検索終了"
        ' After a full loop n is DBKAUNT + 1, so this shows DBKAUNT.
        Me.StatusBar1.Panels(1).Text = n - 1 & "検索終了"
        ' Setting DBKAUNT + 1 makes the next forward search empty, and leaves n within DD for the
        ' save. A backward search then starts at the last record.
        TOMETA = DBKAUNT + 1
        Me.TextBox3.Text = "最後まで検索しました。"
        Me.Cursor = Cursors.Default
        Label1.Text = ""
        Me.TextBox2.Visible = False
        Me.StatusBar1.Panels(0).Text = " 検索終了"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Mirrors the next-search, walking down from TOMETA - 1 to 1. At TOMETA of 1 or less there is
    ''' no earlier row, so it stops at once.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Cursor = Cursors.WaitCursor
        Me.StatusBar1.Panels(0).Text = " 検索中"
        If TOMETA <= 1 Then
            Me.Cursor = Cursors.Default
            TextBox3.Text = "最初に戻っています。"
            ' The box no longer shows the entry, so the save writes into row 0, which is never stored.
            n = 0
            Exit Sub
        End If
        TextBox2.Text = ""
        TextBox3.Text = ""
        JIKAZU = Len(Trim(Me.TextBox1.Text))
        NURYOKU = Len(Trim(Me.TextBox1.Text))
        For n = TOMETA - 1 To 1 Step -1
            ZENBU = Len(DD(n, 1))
            For ss = 1 To ZENBU - JIKAZU + 1
                If Trim(Me.TextBox1.Text) = Mid(DD(n, 1), ss, JIKAZU) Then
                    Me.TextBox2.Text = ""
                    Me.TextBox3.Text = ""
                    TOMETA = n
                    Me.TextBox2.Text = DD(n, 2) & DD(n, 3)
                    Me.TextBox3.Text = DD(n, 1)
                    TOMETA = n
                    Me.Label1.Text = n
                    Me.TextBox2.Visible = True
                    Me.StatusBar1.Panels(1).Text = n & "検索中"
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next
        Next n
        Me.StatusBar1.Panels(0).Text = " 検索終了"
        ' A Step -1 loop that runs out leaves n at 0, which is what the status shows. TOMETA is
        ' then set to 1, so a further press stops at the guard above.
        StatusBar1.Panels(1).Text = n & "検索中終了"
        TOMETA = 1
        Me.TextBox3.Text = "最初に戻りました。"
        Me.Cursor = Cursors.Default
        Label1.Text = ""
        Me.TextBox2.Visible = False
        Me.StatusBar1.Panels(0).Text = " 検索終了"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Finds the first row whose trimmed title is exactly 20 characters, the full ROOM width, and
    ''' shows the row before it. If that row is row 1, row 0 is shown, which is never loaded.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.StatusBar1.Panels(0).Text = " 検索中"
        Me.Cursor = Cursors.WaitCursor
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.TextBox3.Text = ""
        For n = 1 To DBKAUNT
            JIKAZU = Len(Trim(DD(n, 1)))
            If JIKAZU = 20 Then
                Me.TextBox2.Visible = True
                Me.TextBox2.Text = DD(n - 1, 2) & DD(n - 1, 3)
                Me.TextBox3.Text = DD(n - 1, 1)
                Me.StatusBar1.Panels(0).Text = " データを表示"
                StatusBar1.Panels(1).Text = n & "検索中"
                Me.Label1.Text = n - 1
                ' The save writes the boxes back into the entry shown, not into the free row.
                n = n - 1
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Next n
        Me.StatusBar1.Panels(0).Text = " 見つかりません"
        ' When no row qualifies, n is DBKAUNT + 1, so the status reports DBKAUNT.
        Me.StatusBar1.Panels(1).Text = n - 1 & "検索完了"
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Picks the first row whose trimmed title is 20 characters as the place for a new entry. It
    ''' leaves n on that row, shows its number in Label1 and fills the boxes with prompts for the
    ''' user to overwrite, so the next save stores the typed title and body there.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Me.StatusBar1.Panels(0).Text = " 検索中"
        Me.Cursor = Cursors.WaitCursor
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.TextBox3.Text = ""
        For n = 1 To DBKAUNT
            JIKAZU = Len(Trim(DD(n, 1)))
            If JIKAZU = 20 Then
                Me.TextBox1.Text = "入力禁止"
                Me.TextBox2.Visible = True
                Me.TextBox3.Text = "ここに入力,２０文字以内"
                Me.TextBox2.Text = "ここに200文字以内で入力して下さい。入力完了後データベース登録をクリックして下さい。"
                StatusBar1.Panels(1).Text = n & "検索中"
                Me.Label1.Text = n
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Next n
        ' Without such a row, n ends at DBKAUNT + 1, outside the saved range, so a typed entry
        ' then stays only in memory.
        Me.StatusBar1.Panels(0).Text = " 2つの欄に入力"
        StatusBar1.Panels(1).Text = n - 1 & "検索完了"
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Call JIDOUHOZON()
    End Sub

    ''' <summary>
    ''' After putting the boxes into DD(n), rewrites records 1 to DBKAUNT in place, in the C: file
    ''' if it exists and otherwise in the D: file. Records after DBKAUNT are left as they are.
    ''' </summary>
    Private Sub JIDOUHOZON()
        On Error GoTo ERRH
        Me.StatusBar1.Panels(0).Text = " データ保存中"
        Me.Cursor = Cursors.WaitCursor
        ' The save always writes the text boxes into DD(n) first, with n being whatever the last
        ' search or slot lookup left. After MenuItem4 that is the chosen slot; after a failed
        ' forward search it is past DBKAUNT, and after a failed backward search it is 0. Neither of
        ' those two is in the saved range.
        TOMETA = n
        DD(n, 1) = Me.TextBox3.Text
        ' The body is cut at 100 characters. With a 250-character body, characters 1 to 100 go to
        ' column 2 and 101 to 200 to column 3, and the last 50 are dropped.
        DD(n, 2) = Microsoft.VisualBasic.Left(Me.TextBox2.Text, 100)
        DD(n, 3) = Mid(Me.TextBox2.Text, 101, 100)
        If System.IO.File.Exists("C:\Denkiya\JITEN.kaz") = True Then
            FileOpen(2, "C:\Denkiya\JITEN.kaz", OpenMode.Random, , _
                    , Len(KAHOU))
            For pos = 1 To DBKAUNT
                KAHOU.ROOM = DD(pos, 1)
                KAHOU.DATAA = DD(pos, 2)
                KAHOU.DATAB = DD(pos, 3)
                ' FilePut pads or cuts each string field to its VBFixedString width, so a title
                ' longer than 20 characters is stored shortened.
                FilePut(2, KAHOU, pos)
                Me.StatusBar1.Panels(1).Text = pos & "保存中"
            Next
            FileClose(2)
            Me.StatusBar1.Panels(0).Text = "ＤＢ保存完了(C:)"
            Me.StatusBar1.Panels(1).Text = pos - 1 & "保存完了"
            Me.Cursor = Cursors.Default
        ElseIf System.IO.File.Exists("D:\Denkiya\JITEN.kaz") = True Then
            FileOpen(2, "D:\Denkiya\JITEN.kaz", OpenMode.Random, , _
                    , Len(KAHOU))
            For pos = 1 To DBKAUNT
                KAHOU.ROOM = DD(pos, 1)
                KAHOU.DATAA = DD(pos, 2)
                KAHOU.DATAB = DD(pos, 3)
                FilePut(2, KAHOU, pos)
                Me.StatusBar1.Panels(1).Text = pos & "保存中"
            Next
            FileClose(2)
            Me.StatusBar1.Panels(0).Text = "ＤＢ保存完了(D:)"
            Me.StatusBar1.Panels(1).Text = pos - 1 & "保存完了"
            Me.Cursor = Cursors.Default
        Else
            MsgBox("データベースファイルが見つかりません。", MsgBoxStyle.Exclamation)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
        Exit Sub

' An error mid-write closes file 2 and leaves the file with the records written so far; DD keeps
' the new values.
ERRH:
        Me.Cursor = Cursors.Default

        FileClose(2)
        Me.Opacity = 0.6
        MsgBox("データベース保存でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Replaces DD with cells from a workbook the user picks, driving Excel by late binding through
    ''' CreateObject. The local myXls hides the field of the same name.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        On Error GoTo ERRH
        Me.StatusBar1.Panels(0).Text = "  エクセルを開きます。"

        Me.Cursor = Cursors.WaitCursor
        i = 2
        Dim myXls, excelBook
        Dim cell As Excel.Range
        Dim XlsFileName As String
        With OpenFileDialog1
            .CheckFileExists = True
            .RestoreDirectory = True
            .ReadOnlyChecked = True
            .ShowReadOnly = True
            .Filter = "すべてのファイル(*.*)|*.*|xlsファイル(*.xls)|*.xls"
            ' FilterIndex counts from 1, so the dialog opens on the xls filter.
            .FilterIndex = 2
            Me.Cursor = Cursors.WaitCursor
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The comparison is case-sensitive, so only a lowercase ".xls" is imported. Only
                ' an imported file ends with the completion message.
                If System.IO.Path.GetExtension(.FileName) = ".xls" Then
                    XlsFileName = .FileName
                    myXls = CreateObject("Excel.Application")
                    excelBook = myXls.Workbooks.open(XlsFileName)
                    Me.StatusBar1.Panels(0).Text = "データ読込み中"

                    ' Row number equals record number. Rows 1 to 1000 of Sheet1, columns 1 to 3,
                    ' replace every entry, also those a failed load left out, so all are searched
                    ' and saved again. Nothing is written to disk until the next save or exit.
                    DBKAUNT = 1000
                    For nyy = 1 To DBKAUNT
                        For nxx = 1 To 3
                            With excelBook
                                cell = .Worksheets("Sheet1").Cells(nyy, nxx)
                            End With
                            ' Cell values are copied as they are, so a row's columns take whatever
                            ' each cell holds and keep no earlier value.
                            str = cell.Value
                            DD(nyy, nxx) = str
                            Me.StatusBar1.Panels(0).Text = nyy & "読込み中"
                            Me.StatusBar1.Panels(1).Text = str
                        Next nxx
                    Next nyy
                    Me.StatusBar1.Panels(0).Text = "  読込みを完了しました。"
                    Me.Cursor = Cursors.Default
                End If
            End If
        End With
        ' Only the references to the workbook and Excel are dropped here.
        myXls = Nothing
        excelBook = Nothing
        Me.Cursor = Cursors.Default
        If XlsFileName <> "" Then MsgBox("エクセルＤＢ読込み完了")
        Exit Sub

' An error part way through leaves the rows read so far in DD and the other rows unchanged.
ERRH:
        Me.Cursor = Cursors.Default

        myXls = Nothing
        excelBook = Nothing
        Me.Cursor = Cursors.Default
        Me.Opacity = 0.6
        MsgBox("エクセルファイル読込みでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub


    ''' <summary>
    ''' TOMETA is not reset, so Next and Previous still continue from the last hit after the boxes
    ''' are cleared.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.StatusBar1.Text = "  準備完了"
        Me.TextBox2.Visible = False
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        TextBox3.Text = ""
        Me.Label1.Text = ""
        ' Nothing is shown, so the save writes the empty boxes into row 0, which is never stored.
        n = 0
    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Closing goes through Form7_Closing, so the user is asked and, on Yes, everything is
        ' saved.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter typed while Button1 has focus runs KENSAKU directly.
    ''' </summary>
    Private Sub Button1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Button1.KeyPress

        If e.KeyChar = ControlChars.Cr _
            Then Call KENSAKU()
    End Sub

    ''' <summary>
    ''' Enter in the query box only moves focus to Button1, where Button1_KeyPress handles the next
    ''' Enter.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar = ControlChars.Cr _
            Then Me.Button1.Focus()
    End Sub

End Class
