''' <summary>
''' Shows, on load, fixed guidance in Label1 about ruled lines split per cell, which must be joined
''' or redrawn, and on DXF versions.
''' </summary>
Public Class Form14

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    Private Sub Form14_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo errtrap
        Label1.Text = "図面では縦横の罫線が1本ずつに見えても実際はセル単位で分割されている罫線がある。(イメージ図)この場合は線分連結で1本化するか、罫線を書き直してください。DXFはR12Jを推奨 R13J～2004 で行う場合はポリライン、リッチテキスト等は分解してラインとテキストにすること"
        Exit Sub
errtrap:
        ' A load error resets the cursor, dims the form to 0.7 opacity behind the alert, and
        ' restores full opacity afterwards.
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opacity = 0.7 'フォームを透明にする
        MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical, "エラーメッセージ")
        Me.Opacity = 1.0 'フォームを元に戻す
    End Sub
End Class
