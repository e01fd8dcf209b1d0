' Shows three informational messages from menu commands, each wrapped in a dim-then-restore
' opacity effect on the form. Each click handler drops the form to 70% opacity, shows a modal
' message box, and after it is dismissed raises opacity back toward fully opaque. Because the
' controls are declared WithEvents, the Handles clauses bind the handlers, and the controls only
' exist once the constructor has run InitializeComponent. The class also holds two string tables
' and a counter at form level. Dispose releases the component container before the base form
' cleans up.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem115 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem77 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem78 As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem102 As System.Windows.Forms.MenuItem
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents MenuItem79 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem101 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem80 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem83 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem84 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem100 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem85 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem86 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem87 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem99 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem88 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem89 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem90 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem98 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem91 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem92 As System.Windows.Forms.MenuItem
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents MenuItem97 As System.Windows.Forms.MenuItem
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents MenuItem96 As System.Windows.Forms.MenuItem
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents MenuItem93 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem94 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem95 As System.Windows.Forms.MenuItem
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents MenuItem103 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem104 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem82 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem105 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem57 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem73 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem81 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem68 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem69 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem70 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem65 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem75 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem106 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem108 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem64 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem109 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem110 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem111 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem63 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem55 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem56 As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' VB array bounds are inclusive, so this table holds 501 rows by 11 columns of strings, and EE
    ''' below holds 301 by 41.
    ''' </summary>
    Dim DD(500, 10) As String
    Dim EE(300, 40) As String
    Dim Cnt As Long = 0

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' MyBase.New must run first, and InitializeComponent then creates the controls, so any added
    ''' setup has to follow it because the WithEvents fields are Nothing until then.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose call (disposing True), not
        ' when reached from finalization.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form's cleanup runs whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub
#End Region

    Private Sub MenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem31.Click

        ' Dimming first leaves the form faded for as long as the message is open, because MsgBox
        ' blocks this handler until the user closes it.
        Me.Opacity = 0.7#

        MsgBox("電気屋のソフトＸＰ" & vbCrLf & vbCrLf & "(電圧降下計算)" & vbCrLf & vbCrLf & "随時バージョンアップしています" & vbCrLf & vbCrLf & "最新版は当社ホームページより" & vbCrLf & vbCrLf & "バージョン　Ver3.0")

        ' This runs only after the message box closes, with i stepping 0.70, 0.71, 0.72 and so on
        ' by 0.01, about 30 assignments that bring the form back up toward full opacity.
        For i = 0.7 To 1 Step 0.01

            Opacity = i

        Next

    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click

        ' This uses the same dim, show and restore sequence as the version message, here for the
        ' contact message.
        Me.Opacity = 0.7#

        MsgBox("本ソフトについての問い合わせは" & vbCrLf & vbCrLf & "下記までご連絡ください。" & vbCrLf & vbCrLf & "携帯電話 : ０００－００００－００００" & vbCrLf & vbCrLf & "メール : ｉｎｆｏ＠ｍａｋｅｒ．ｅｘａｍｐｌｅ" & vbCrLf & vbCrLf & "担当：山　田")

        ' The fade back in starts only once the contact message is dismissed.
        For i = 0.7 To 1 Step 0.01

            Opacity = i

        Next

    End Sub

    Private Sub MenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem32.Click

        ' This is the third use of the pattern, for the company information message.
        Me.Opacity = 0.7#

        MsgBox("サンプル設計有限会社" & vbCrLf & vbCrLf & "当社は電気設備工事の設計図" & vbCrLf & vbCrLf & "施工図作成専門の会社です。" & vbCrLf & vbCrLf & "図面１枚から作成致します。" & vbCrLf & vbCrLf & "ホームページ http://www.maker.example" & vbCrLf & vbCrLf & "担当：山　田 000-000-0000")

        ' The same 0.01 steps restore the form after this message closes.
        For i = 0.7 To 1 Step 0.01

            Opacity = i

        Next

    End Sub
End Class
