' Handlers for the past-data menu and some input controls on this form. One reads a fixed block of
' an .xls workbook's Sheet1 into DD through Excel automation. Another confirms, then clears EE and
' resets the input controls. The remaining handlers open each combo box's list when it gains focus
' and set KANCHI from the radio button that becomes checked. The Excel loader quits the Excel
' instance it started on both its normal path and its error path.
Imports VB = Microsoft.VisualBasic

Partial Public Class Form4

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' VBFixedString makes each string field exactly 50 characters when the structure is read or
    ''' written with the VB file functions, so every record has the same length.
    ''' </summary>
    Structure KAHOUDATA
        Dim age As Integer
        <VBFixedString(50)> Dim ROOM As String
        <VBFixedString(50)> Dim DATAA As String
        <VBFixedString(50)> Dim DATAB As String
        <VBFixedString(50)> Dim DATAC As String
        <VBFixedString(50)> Dim DATAD As String
    End Structure
#Region "過去データー"

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        ' Any failure from here on jumps to OpenError: Excel unavailable, a workbook that won't
        ' open, or a missing sheet named "Sheet1".
        On Error GoTo OpenError
        Dim readEnd As Boolean
        Dim FileName As String
        '前年度の「概算数量表」を使用する。
        Dim StartRow As Integer = 2
        StatusBar1.Panels(1).Text = "エクセルを開きます。"
        Dim objBook As Object
        Dim objApp As Excel.Application
        Dim objCell As Excel.Range
        With OpenFileDialog1
            .CheckFileExists = True
            .RestoreDirectory = True     '起動時のディレクトリを記憶する
            .ReadOnlyChecked = True      '読み取り専用ファイルにチェックマークを付けておく
            .ShowReadOnly = True         'ダイアログに「読み取り専用ファイルとして開く」にチェックボックスを表示
            .Filter = "すべてのファイル(*.*)|*.*|xlsファイル(*.xls)|*.xls"
            .FilterIndex = 2            'ファイルの種類のデフォルトは2番目(*.xls)
            ' The wait cursor is set before the dialog opens and is reset on every exit path,
            ' including cancel and a non-.xls choice.
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                '選択チェック
                If LCase(System.IO.Path.GetExtension(.FileName)) = ".xls" Then
                    FileName = .FileName
                    ' Excelオブジェクト作成
                    objApp = CreateObject("Excel.Application", "")

                    ' Excelワークブック
                    objBook = objApp.Workbooks.Open(FileName)

                    StatusBar1.Panels(1).Text = "エクセルデータを読込み中"
                    ' Copies a fixed block of Sheet1, rows 1 to 300 and columns 1 to 20, into
                    ' DD(row, column) using the same 1-based indices as Cells. An empty cell gives
                    ' Nothing, which Trim stores as an empty string, as the .kaz loader does.
                    For nn = 1 To 300
                        For n = 1 To 20
                            ' Sheet1 is looked up by name for each cell, so a workbook without
                            ' that sheet fails on the first cell and goes to the error path.
                            objCell = objBook.Worksheets("Sheet1").Cells(nn, n)
                            DD(nn, n) = Trim(objCell.Value)
                        Next
                    Next
                    ' Close(False) discards any changes without a save prompt. Quit then ends the
                    ' Excel process started above.
                    objBook.Close(False)
                    objApp.Quit()
                End If
            End If
        End With
        readEnd = True
        ' On the cancel or wrong-extension path these are already Nothing, so clearing them is
        ' harmless.
        objApp = Nothing
        objBook = Nothing
        Cursor = System.Windows.Forms.Cursors.Default
        ' In VB a Nothing string compares equal to "", so the completion message appears only when
        ' a file was actually loaded.
        If FileName <> "" Then StatusBar1.Panels(1).Text = "読込みを完了しました。"
        Exit Sub
OpenError:
        readEnd = True
        ' Only objects created before the failure are cleaned up. For example, if Workbooks.Open
        ' fails, objBook is still Nothing and only Excel is quit.
        If Not objBook Is Nothing Then objBook.Close(False)
        If Not objApp Is Nothing Then objApp.Quit()
        objApp = Nothing
        objBook = Nothing
        Cursor = System.Windows.Forms.Cursors.Default
        ' The form is dimmed while the modal error box is shown and restored once it closes.
        Opacity = 0.6
        MsgBox("エクセルファイル読込みでエラーが発生しました。", MsgBoxStyle.Critical)
        Opacity = 1

    End Sub

    Private Sub MenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem49.Click
        Dim result As Integer
        ' DefaultButton2 makes No the default, so pressing Enter by mistake does not clear the
        ' results.
        result = MsgBox("計算結果を全てクリアーしますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "エクセルに出力")
        If result = vbYes Then
            ' Clears rows 1 to 200 across columns 1 to 20 of EE; DD, filled by the Excel loader,
            ' is left as it is.
            For n = 1 To 20
                For nn = 1 To 200
                    EE(nn, n) = ""

                Next
            Next
            '通常変数
            ComboBox4.Text = ""
            ComboBox5.Text = ""
            ' TextBox1 is reset to 1, not blank; the Integer is converted to the text "1".
            TextBox1.Text = 1
            ComboBox12.Text = ""
            TextBox3.Text = ""
            ComboBox9.Text = ""
            ComboBox10.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""

            Label1.Text = ""
            Label16.Text = ""
            ' The status bar is set back to the prompt for the next room entry.
            StatusBar1.Panels(0).Text = "部屋名称,間口を入力後「検索」をクリック"
        End If
    End Sub

    ''' <summary>
    ''' Enter fires on any focus change, by Tab or by click, so the list opens as soon as the box is
    ''' reached.
    ''' </summary>
    Private Sub ComboBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.Enter
        ComboBox1.DroppedDown = True
    End Sub
    Private Sub ComboBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.Enter
        ComboBox2.DroppedDown = True
    End Sub
    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        ComboBox3.DroppedDown = True
    End Sub
    Private Sub ComboBox4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.Enter
        ComboBox4.DroppedDown = True
    End Sub
    Private Sub ComboBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.Enter
        ComboBox5.DroppedDown = True
    End Sub
    Private Sub ComboBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox6.Enter
        ComboBox6.DroppedDown = True
    End Sub

    Private Sub ComboBox7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.Enter
        ComboBox7.DroppedDown = True
    End Sub
    Private Sub ComboBox8_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox8.Enter
        ComboBox8.DroppedDown = True
    End Sub
    Private Sub ComboBox9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox9.Enter
        ComboBox9.DroppedDown = True
    End Sub
    Private Sub ComboBox10_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox10.Enter
        ComboBox10.DroppedDown = True
    End Sub
    Private Sub ComboBox12_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox12.Enter
        ComboBox12.DroppedDown = True
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when a button is unchecked, so KANCHI is set only by the button
    ''' that is now checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then KANCHI = "特種"
    End Sub

    ''' <summary>
    ''' Same pattern as RadioButton1: only the newly checked button writes KANCHI.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then KANCHI = "1種"
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then KANCHI = "2種"
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then KANCHI = "3種"
    End Sub
#End Region
End Class
