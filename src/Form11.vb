''' <summary>
''' Checks whether twelve fixed files exist under the Denkiya folder on drive C and on drive D, and
''' reports a combined verdict in TextBox1. Load sets n to the file count before anything else uses
''' it. Button2's click clears the missing-name arrays through KURIA, counts each drive's missing
''' files into ATTA or ATTAA while recording their paths in ARU or ARUA, grades each drive as OK,
''' SNG or NG, and picks one message from the pair of grades. Button1 closes the form.
''' </summary>
Public Class Form11

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    ''' <summary>
    ''' Number of C-drive files found missing; KURIA also uses it as its loop counter, so it only
    ''' holds the count after Button2 resets it.
    ''' </summary>
    Dim ATTA As Integer
    Dim ATTAA As Integer
    ''' <summary>
    ''' Missing paths for C and D, filled from index 1 upward; index 0 and slots past n stay unused.
    ''' </summary>
    Dim ARU(30) As String
    Dim ARUA(30) As String
    ''' <summary>
    ''' Grade of the C drive ("OK", "SNG" or "NG"); DWA holds the same for D.
    ''' </summary>
    Dim CWA As String
    Dim DWA As String
    Dim n As Integer
    Private Sub Form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 328
        Me.Height = 232
        Me.Text = "システムファイルチェッカーbyjaldavex(有)"
        StatusBar1.Text = "チェックをクリックして下さい。"
        TextBox1.Text = "「Denkiya」ファイルシステムが正常かチェックします。"
        ' Must equal the number of File.Exists checks per drive: the NG grade needs a count equal
        ' to n, and with twelve checks and n = 12 every count from 0 to 12 lands on exactly one
        ' grade.
        n = 12
        ' システムファイルのチェック用
        ' ファイル数
        Button2.Focus()
    End Sub
    ''' <summary>
    ''' Blanks slots 1 to n of both arrays so paths from an earlier click cannot reappear, since the
    ''' messages print slots 1 to 11 whatever the count; it leaves ATTA at n + 1.
    ''' </summary>
    Private Sub KURIA()
        For ATTA = 1 To n
            ARU(ATTA) = ""
            ARUA(ATTA) = ""
        Next
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        StatusBar1.Text = "ドライブをチェック開始(C)"
        KURIA()
        ' Reset after KURIA left ATTA at n + 1, so the first missing file lands in ARU(1).
        ATTA = 0
        ' Each missing file bumps the count and stores its path at the new index, in check order;
        ' e.g. if only JITEN.kaz and PBOX.kaz are absent, ATTA ends at 2 with those paths in
        ' ARU(1) and ARU(2).
        If System.IO.File.Exists("C:\Denkiya\KAHOU.kaz") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\KAHOU.kaz"
        End If
        If System.IO.File.Exists("C:\Denkiya\JITEN.kaz") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\JITEN.kaz"
        End If
        If System.IO.File.Exists("C:\Denkiya\GAZOU.kaz") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\GAZOU.kaz"
        End If
        If System.IO.File.Exists("C:\Denkiya\READ ME.txt") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\READ ME.txt"
        End If
        If System.IO.File.Exists("C:\Denkiya\KAHOU.xls") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\KAHOU.xls"
        End If
        If System.IO.File.Exists("C:\Denkiya\JITEN.xls") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\JITEN.xls"
        End If
        If System.IO.File.Exists("C:\Denkiya\GAZOU.xls") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\GAZOU.xls"
        End If
        If System.IO.File.Exists("C:\Denkiya\HOZON.kaz") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\HOZON.kaz"
        End If
        If System.IO.File.Exists("C:\Denkiya\PBOX.kaz") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\PBOX.kaz"
        End If
        If System.IO.File.Exists("C:\Denkiya\MANUAL.doc") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\MANUAL.doc"
        End If
        If System.IO.File.Exists("C:\Denkiya\DENATU.xls") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\DENATU.xls"
        End If
        If System.IO.File.Exists("C:\Denkiya\DENATU.veltenor") = False Then
            ATTA = ATTA + 1
            ARU(ATTA) = "C:\Denkiya\DENATU.veltenor"
        End If
        ' Grades by count: 0 gives OK, 1 to 11 gives SNG, exactly 12 gives NG.
        If ATTA = 0 Then
            CWA = "OK"
        ElseIf ATTA >= 1 And ATTA <= n - 1 Then
            CWA = "SNG"
        ElseIf ATTA = n Then
            CWA = "NG"
        End If

        StatusBar1.Text = "ドライブをチェック完了(C)"

        StatusBar1.Text = "ドライブをチェック開始(D)"

        ' Same twelve checks for drive D, counted in ATTAA and recorded in ARUA.
        ATTAA = 0
        If System.IO.File.Exists("D:\Denkiya\KAHOU.kaz") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\KAHOU.kaz"
        End If
        If System.IO.File.Exists("D:\Denkiya\JITEN.kaz") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\JITEN.kaz"
        End If
        If System.IO.File.Exists("D:\Denkiya\GAZOU.kaz") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\GAZOU.kaz"
        End If
        If System.IO.File.Exists("D:\Denkiya\READ ME.txt") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\READ ME.txt"
        End If
        If System.IO.File.Exists("D:\Denkiya\KAHOU.xls") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\KAHOU.xls"
        End If
        If System.IO.File.Exists("D:\Denkiya\JITEN.xls") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\JITEN.xls"
        End If
        If System.IO.File.Exists("D:\Denkiya\GAZOU.xls") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\GAZOU.xls"
        End If
        If System.IO.File.Exists("D:\Denkiya\HOZON.kaz") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\HOZON.kaz"
        End If
        If System.IO.File.Exists("D:\Denkiya\PBOX.kaz") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\PBOX.kaz"
        End If
        If System.IO.File.Exists("D:\Denkiya\MANUAL.doc") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\MANUAL.doc"
        End If
        If System.IO.File.Exists("D:\Denkiya\DENATU.xls") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\DENATU.xls"
        End If
        If System.IO.File.Exists("D:\Denkiya\DENATU.veltenor") = False Then
            ATTAA = ATTAA + 1
            ARUA(ATTAA) = "D:\Denkiya\DENATU.veltenor"
        End If
        If ATTAA = 0 Then
            DWA = "OK"
        ElseIf ATTAA >= 1 And ATTAA <= n - 1 Then
            DWA = "SNG"
        ElseIf ATTAA = n Then
            DWA = "NG"
        End If
        StatusBar1.Text = "ドライブをチェック完了(D)"
        TextBox1.Text = ""
        ' Covers all nine grade pairs: both OK reports the files on both drives; OK with the other
        ' SNG calls the partial folder unnecessary; OK with the other NG reports the OK drive as
        ' normal; NG with NG points to the setup instructions.
        If CWA = "OK" And DWA = "OK" Then
            TextBox1.Text = "CとDドライブに同じファイルがあります。" + vbCrLf + "どちらかを削除することをお勧めします。"
        ElseIf CWA = "OK" And DWA = "SNG" Then
            TextBox1.Text = "DドライブのDenkiyaフォルダは不要です。"
        ElseIf CWA = "OK" And DWA = "NG" Then
            TextBox1.Text = "Cドライブのフォルダは全て正常です。"
        ElseIf CWA = "SNG" And DWA = "OK" Then
            TextBox1.Text = "CドライブのDenkiyaフォルダは不要です。"
        ElseIf CWA = "SNG" And DWA = "SNG" Then
            TextBox1.Text = "CとDドライブに同じファイルがありますがどちらも不足しています。"
            ' Lists slots 1 to 11 unconditionally; slots past the count are blank after KURIA and
            ' show as empty lines, and eleven slots suffice because SNG means at most n - 1 = 11
            ' missing.
            TextBox1.Text = TextBox1.Text + vbCrLf + "下記のファイルがありません" + vbCrLf + ARU(1) + vbCrLf + ARU(2) + vbCrLf + ARU(3) + vbCrLf + ARU(4) + vbCrLf + ARU(5) + vbCrLf + ARU(6) + vbCrLf + ARU(7) + vbCrLf + ARU(8) + vbCrLf + ARU(9) + vbCrLf + ARU(10) + vbCrLf + ARU(11)
            TextBox1.Text = TextBox1.Text + vbCrLf + "下記のファイルがありません" + vbCrLf + ARUA(1) + vbCrLf + ARUA(2) + vbCrLf + ARUA(3) + vbCrLf + ARUA(4) + vbCrLf + ARUA(5) + vbCrLf + ARUA(6) + vbCrLf + ARUA(7) + vbCrLf + ARUA(8) + vbCrLf + ARUA(9) + vbCrLf + ARUA(10) + vbCrLf + ARUA(11)
        ElseIf CWA = "SNG" And DWA = "NG" Then
            ' With the other drive NG, only this partial drive's missing files are listed.
            TextBox1.Text = "Cドライブのファイルが不足しています。"
            TextBox1.Text = TextBox1.Text + vbCrLf + "下記のファイルがありません" + vbCrLf + ARU(1) + vbCrLf + ARU(2) + vbCrLf + ARU(3) + vbCrLf + ARU(4) + vbCrLf + ARU(5) + vbCrLf + ARU(6) + vbCrLf + ARU(7) + vbCrLf + ARU(8) + vbCrLf + ARU(9) + vbCrLf + ARU(10) + vbCrLf + ARU(11)
        ElseIf CWA = "NG" And DWA = "OK" Then
            TextBox1.Text = "Dドライブのフォルダは全て正常です。"
        ElseIf CWA = "NG" And DWA = "SNG" Then
            TextBox1.Text = "Dドライブのファイルが不足しています。"
            TextBox1.Text = TextBox1.Text + vbCrLf + "下記のファイルがありません" + vbCrLf + ARUA(1) + vbCrLf + ARUA(2) + vbCrLf + ARUA(3) + vbCrLf + ARUA(4) + vbCrLf + ARUA(5) + vbCrLf + ARUA(6) + vbCrLf + ARUA(7) + vbCrLf + ARUA(8) + vbCrLf + ARUA(9) + vbCrLf + ARUA(10) + vbCrLf + ARUA(11)
        ElseIf CWA = "NG" And DWA = "NG" Then
            TextBox1.Text = "CとDドライブにファイルがありません、取扱い説明書のセットアップをご覧下さい。"
        End If
        StatusBar1.Text = "チェック完了"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
