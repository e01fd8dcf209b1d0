''' <summary>
''' Main window and entry point of the program: Main runs it with Application.Run, so closing this
''' form ends the whole application. On load it checks whether the support files exist on drive C or
''' D and reports the result in the status bar. Its buttons and menu items open other tool forms,
''' start the Windows calculator, or open the manual in Word. The information menu items dim the
''' form while their message box is up, then step the opacity back to fully opaque. The only state
''' the handlers share is the form's Opacity and the status bar text.
''' </summary>
Public Class Form1

    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' STAThread is needed for Windows Forms and for the COM calls that drive Word in
    ''' MenuItem3_Click.
    ''' </summary>
    <System.STAThread()> _
    Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "電気屋のソフト Var-4.0 by jaldavex(有)"
        Width = 488
        Height = 192
        StatusBar1.Text = "絵をクリックして下さい。"
        ' These six buttons stay hidden; nothing in this form shows them again.
        Button2.Visible = False
        Button4.Visible = False
        Button7.Visible = False
        Button8.Visible = False
        Button9.Visible = False
        Button10.Visible = False

        ' Drive C is tested first, so when both drives hold the files the status bar names C. The
        ' D branch runs only when READ ME.txt or MANUAL.doc is missing on C.
        If System.IO.File.Exists("C:\Denkiya\READ ME.txt") = True And _
        System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = True Then
            If System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = True And _
            System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = True Then
                StatusBar1.Text = "(C)ドライブのファイル システムは正常です。"
            End If
        ElseIf System.IO.File.Exists("D:\Denkiya\READ ME.txt") = True And _
        System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = True Then
            If System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = True And _
            System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = True Then
                StatusBar1.Text = "(D)ドライブのファイル システムは正常です。"
            End If
        Else
            ' Reached when neither drive has both files. The form still opens, and the status bar
            ' keeps the click prompt set above.
            MsgBox("システムファイルチェッカーにてチェックしてください。")

        End If

    End Sub

    Private Sub MenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim msg As Integer
        ' The form is dimmed while the confirmation box is shown. Both branches set it back to 1,
        ' so a cancelled close leaves the window as it was.
        Me.Opacity = 0.7
        msg = MsgBox("このフォームを閉じると全て終了します。" & vbCrLf & "お疲れ様でした、終了しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "終了確認")
        If msg = MsgBoxResult.Yes Then  '「はい」がクリックされたとき
            Me.Opacity = 1
        Else          '「いいえ」がクリックされたとき
            Me.Opacity = 1
            ' Setting Cancel when the user answers No keeps the form open. Because this is the
            ' form passed to Application.Run, letting it close ends the program.
            e.Cancel = True
        End If
    End Sub

    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        Dim f11 As New Form11
        f11.Show()
    End Sub

    ''' <summary>
    ''' Shows a notice first, then opens Form2 anyway once the message box is dismissed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox("次回Var-4.0で公開予定です。動きません!!" & vbCrLf & vbCrLf & "ケーブルラックのサイズを計算します。" & vbCrLf & vbCrLf & "４月の予定です。")
        ' Each click creates and shows a new modeless instance, so repeated clicks open several
        ' windows. The same holds for every form opened below.
        Dim fr2 As New Form2
        fr2.Show()
        StatusBar1.Text = "ケーブルラック計算 オープン"
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim fr4 As New Form4
        fr4.Show()
        StatusBar1.Text = "火災報知計算 オープン"
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim fr3 As New Form3
        fr3.Show()
        StatusBar1.Text = "電圧降下計算 オープン"
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim fr5 As New Form5
        fr5.Show()
        StatusBar1.Text = "プルボックス計算 オープン"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        ' Opacity is dropped to 0.6 before the blocking message box, so the form stays dimmed
        ' until the box is closed.
        Me.Opacity = 0.6
        MsgBox("本ソフトについての問い合わせは" & vbCrLf & vbCrLf & "下記までご連絡ください。" & vbCrLf & _
        vbCrLf & "携帯電話 : ０９０－００００－００００" & vbCrLf & vbCrLf & _
        "メール : ｓｕｐｐｏｒｔ＠ｍａｉｌ．ｅｘａｍｐｌｅ" + vbCrLf & vbCrLf & _
        "担当：山　田" & vbCrLf & vbCrLf & "最新バージョン：http://www.denki-tools.exampleより")

        Dim i As Double
        ' Raises the opacity from 0.6 toward 1 in 0.001 steps, about 400 assignments, all inside
        ' this one handler. It leaves the form close to fully opaque again.
        For i = 0.6 To 1 Step 0.001
            Me.Opacity = i
        Next i
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' Looks for the manual on C first, then on D. If neither exists, the handler does nothing
        ' and gives no message.
        If System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = True Then
            StatusBar1.Text = "取扱い説明書を開きます。(C)"
            Dim myWord As Word.Application
            Dim myDoc As Word.Document
            ' CreateObject starts Word through COM. Setting Visible afterwards hands the opened
            ' document to the user, and Word is left running after the handler returns.
            myWord = CreateObject("Word.Application")
            myDoc = myWord.Documents.Open("C:\Denkiya\MANUAL.doc")
            myWord.Visible = True
        ElseIf System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = True Then
            StatusBar1.Text = "取扱い説明書を開きます。(D)"
            Dim myWord As Word.Application
            Dim myDoc As Word.Document
            myWord = CreateObject("Word.Application")
            myDoc = myWord.Documents.Open("D:\Denkiya\MANUAL.doc")
            myWord.Visible = True
        End If
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Me.Opacity = 0.6
        MsgBox("jaldavex有限会社" & vbCrLf & vbCrLf & _
        "当社は電気設備工事の設計図" + vbCrLf + vbCrLf + _
        "施工図作成専門の会社です。" & vbCrLf & vbCrLf + _
        "詳しくはホームページをご覧下さい。" & vbCrLf + vbCrLf + _
        "http://www.denki-tools.example" & vbCrLf + vbCrLf + "担当：山　田 03-0000-0000")

        Dim i As Double
        For i = 0.6 To 1 Step 0.001
            Me.Opacity = i
        Next i
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        Me.Opacity = 0.6
        MsgBox("電気屋のソフトXP" & vbCrLf & vbCrLf & _
        "バージョン　Var 4.0" & vbCrLf & vbCrLf & "作成日：2004.5.1")
        Dim i As Double
        For i = 0.6 To 1 Step 0.001
            Me.Opacity = i
        Next i
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        ' Shell starts calc.exe as a separate process and gives its window normal focus.
        Shell("calc.exe", vbNormalFocus)
    End Sub

    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        Dim f6 As New Form6
        f6.Show()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        Dim f7 As New Form7
        f7.Show()
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim f8 As New Form8
        f8.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        Dim f9 As New Form9
        f9.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        Dim f10 As New Form10
        f10.Show()
    End Sub
End Class
