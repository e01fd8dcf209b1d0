''' <summary>
''' Shows, on load, fixed guidance in Label1 on preparing table-style text data for conversion to
''' Excel and on DXF versions.
''' </summary>
Public Class Form12

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    Private Sub Form12_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo errtrap
        Label1.Text = "表形式の文字データをエクセルへ変換する場合は表全体が用紙枠内に収まっている事、罫線がきちんと書いてあること、DXFはR12Jを推奨 R13J～2004 で行う場合はポリライン、リッチテキスト等は分解してラインとテキストにすること"
        Exit Sub
errtrap:
        ' A load error resets the cursor and dims the form while the alert is open.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opacity = 0.7 'フォームを透明にする
        MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical, "エラーメッセージ")
        Me.Opacity = 1.0 'フォームを元に戻す
    End Sub
End Class
