' A freehand dot-drawing pad on PictureBox1: dragging with the left button appends the cursor
' positions to P3, and each repaint draws every stored point as a filled dot. The dot size comes
' from whichever of MenuItem2, MenuItem3 or MenuItem4 is checked, and the colour from MenuItem5 to
' MenuItem9; SEN and IRO clear each group so the click handlers can check exactly one item. Load
' calls SHOKISETTEI, which sizes the picture box, picks medium blue dots as the default and fills
' the three combo boxes and TextBox3. Button19 and Button17 toggle between a wide pad and a narrow
' pad with the side controls shown.
Option Strict Off
Option Explicit On 
Public Class Form2
    Inherits System.Windows.Forms.Form
    Dim DD(500, 10) As String
    Dim EE(300, 40) As String
    Dim MEMOA, MEMOB, MEMOC, MEMOD, MEMOE, MEMOF, MEMOG, MEMOH As String
    Dim STRKF As Integer
    Dim MAXDENATU As Single
    Dim MAXLITU As Single
    Dim i As Single
    Dim DATANO As Integer
    Dim YOKONO As Integer
    Dim nn, nx, ny, pos As Integer
    Dim ret As Integer
    Dim STATO As Integer
    Dim OWARI As Integer
    Dim KAA As Integer
    Dim ZZ As Single
    Dim ZZA As String
    Dim II As Single
    Dim PMAX, KK, KKP, KKKAN, KA, SINS, KF, e, eKAN, eKANA, PASENT, PASENTKAN, PASENTKANA As Single
    Dim KOUKALITU, KOUKALITUV, HENKOUE As Single
    Dim KEISANMOOD As String
    ''' <summary>
    ''' Drawn points, 1-based: slots 1 to Cnt hold points and slot 0 is never drawn. The array stays
    ''' Nothing until the first drag, which is harmless because Cnt is still 0 then.
    ''' </summary>
    Dim P3() As System.Drawing.Point
    ''' <summary>
    ''' Number of stored points and the upper index of P3. Paint loops from 1 to this value, so 0
    ''' means nothing is drawn.
    ''' </summary>
    Dim Cnt As Long = 0
    Dim JOKENA, JOKENB, JOKENC As String
    Dim KARI As Single
    Dim KARIB As Integer
    Dim KFA As Single
    Dim KARIC As Single
    Dim SHEETNAME As String
    Dim NURYOKUR As String
    Dim NURYOKUT As String
    Dim NURYOKUL As String
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Draws every stored point with one brush. The menu checks pick the size and colour, so
    ''' changing either restyles all existing dots at the next repaint, not just new ones.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim b As New SolidBrush(Color.Black)
        ' Checked size item gives 3, 5 or 8 pixels. If none of the three is checked, nothing is
        ' drawn at all. If no colour item is checked, the brush keeps its initial black.
        If Me.MenuItem2.Checked = True Then
            If Me.MenuItem5.Checked = True Then
                b.Color = Color.Black
            ElseIf Me.MenuItem6.Checked = True Then
                b.Color = Color.Red
            ElseIf Me.MenuItem7.Checked = True Then
                b.Color = Color.Blue
            ElseIf Me.MenuItem8.Checked = True Then
                b.Color = Color.Green
            ElseIf Me.MenuItem9.Checked = True Then
                b.Color = Color.Yellow
            End If
            ' FillEllipse takes the point as the top-left corner, so the dot sits below and right
            ' of the cursor. For example, size 8 at (10,10) covers 10 to 18 on both axes.
            For i = 1 To Cnt
                e.Graphics.FillEllipse(b, P3(i).X, P3(i).Y, 3, 3)
            Next
        ElseIf Me.MenuItem3.Checked = True Then
            If Me.MenuItem5.Checked = True Then
                b.Color = Color.Black
            ElseIf Me.MenuItem6.Checked = True Then
                b.Color = Color.Red
            ElseIf Me.MenuItem7.Checked = True Then
                b.Color = Color.Blue
            ElseIf Me.MenuItem8.Checked = True Then
                b.Color = Color.Green
            ElseIf Me.MenuItem9.Checked = True Then
                b.Color = Color.Yellow
            End If
            For i = 1 To Cnt
                e.Graphics.FillEllipse(b, P3(i).X, P3(i).Y, 5, 5)
            Next
        ElseIf Me.MenuItem4.Checked = True Then
            If Me.MenuItem5.Checked = True Then
                b.Color = Color.Black
            ElseIf Me.MenuItem6.Checked = True Then
                b.Color = Color.Red
            ElseIf Me.MenuItem7.Checked = True Then
                b.Color = Color.Blue
            ElseIf Me.MenuItem8.Checked = True Then
                b.Color = Color.Green
            ElseIf Me.MenuItem9.Checked = True Then
                b.Color = Color.Yellow
            End If
            For i = 1 To Cnt
                e.Graphics.FillEllipse(b, P3(i).X, P3(i).Y, 8, 8)
            Next
        End If
        ' The brush is created on every paint, so it is disposed here each time.
        b.Dispose()
    End Sub
    ''' <summary>
    ''' Only moves with the left button held add points. Plain hovering and other buttons store
    ''' nothing.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Cnt += 1
            ' The array grows by one slot per move event, and Preserve copies all earlier points
            ' each time.
            ReDim Preserve P3(Cnt)
            P3(Cnt) = New Point(e.X, e.Y)
            ' Refresh repaints at once, so the stroke appears while dragging.
            Me.PictureBox1.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Forces a repaint on click, redrawing the current points with the current menu settings.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.PictureBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Unchecks the three dot-size items. Each size handler calls this before checking its own
    ''' item, so only one size is checked afterwards.
    ''' </summary>
    Private Sub SEN()
        Me.MenuItem2.Checked = False
        Me.MenuItem3.Checked = False
        Me.MenuItem4.Checked = False
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        SEN()
        Me.MenuItem2.Checked = True
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        SEN()
        Me.MenuItem3.Checked = True
    End Sub
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        SEN()
        Me.MenuItem4.Checked = True
    End Sub
    ''' <summary>
    ''' Unchecks the five colour items so the colour handler that follows leaves exactly one
    ''' checked.
    ''' </summary>
    Private Sub IRO()
        Me.MenuItem5.Checked = False
        Me.MenuItem6.Checked = False
        Me.MenuItem7.Checked = False
        Me.MenuItem8.Checked = False
        Me.MenuItem9.Checked = False
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        IRO()
        Me.MenuItem5.Checked = True
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        IRO()
        Me.MenuItem6.Checked = True
    End Sub
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        IRO()
        Me.MenuItem7.Checked = True
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        IRO()
        Me.MenuItem8.Checked = True
    End Sub
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        IRO()
        Me.MenuItem9.Checked = True
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        KAIGAKURIA()
    End Sub
    ''' <summary>
    ''' Clears the drawing: with Cnt at 0 the Paint loop draws nothing. The array shrinks to the
    ''' single unused slot 0.
    ''' </summary>
    Private Sub KAIGAKURIA()
        Cnt = 0
        ReDim Preserve P3(Cnt)
        P3(Cnt) = New Point(0, 0)
        Me.PictureBox1.Refresh()
    End Sub
    ''' <summary>
    ''' Dims the form while asking a Yes/No/Cancel question whose default button is the second one,
    ''' No.
    ''' </summary>
    Private Sub Form2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Opacity = 0.7
        ret = MsgBox("計算結果をエクセルに出力しますか？", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "エクセルに出力")
        If ret = vbYes Then
            Me.Opacity = 1
        ElseIf ret = vbCancel Then
            ' Only Cancel stops the form from closing. Yes and No both let it close.
            e.Cancel = True
            Me.Opacity = 1
        Else
            Me.Opacity = i
            Exit Sub
        End If
        Me.Opacity = i
    End Sub
''' <summary>
''' Sets the form's size, position and title, then hands the rest of the setup to SHOKISETTEI. Any
''' error jumps to the handler below.
''' </summary>
Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
On Error GoTo ERRSYORI
        Me.Width = 616
        Me.Height = 496
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "ケーブルラック計算"
        Me.StatusBar1.Panels(1).Text = "ケーブルラック計算を読込開始"
        Call SHOKISETTEI()
        Exit Sub
ERRSYORI:
        ' The handler closes file number 1 and dims the form while the error message is shown.
        FileClose(1)
        Me.Opacity = 0.7
        MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
End Sub
''' <summary>
''' Sets up the pad and its controls. The size and visibility are set twice, and the second settings
''' win: a 272-pixel-wide pad with TextBox3 visible, matching the Button17 layout.
''' </summary>
Private Sub SHOKISETTEI()
On Error GoTo ERRSYORI
    Me.PictureBox1.Width = 416
    Me.PictureBox1.Height = 296
    Me.StartPosition = FormStartPosition.CenterScreen
    Me.Text = "電圧降下計算・ケーブルラック"
    Me.Button19.Visible = True
    Me.Button19.Text = ("登録表示")
    ' This assignment overwrites the previous text, so the button shows this caption.
    Me.Button19.Text = ("拡大")
    Me.TextBox3.Visible = False
    Me.PictureBox1.Width = 272
    Me.PictureBox1.Height = 296
    Me.TextBox3.Visible = True

    ' Both menu groups are cleared first, so the defaults below (5-pixel dots, blue) are the only
    ' checked items.
    Call SEN()
    Call IRO()
    Me.MenuItem3.Checked = True
    Me.MenuItem7.Checked = True
    Me.TextBox3.Text = "CVT100" & vbCrLf & _
                       "CVT150" & vbCrLf & _
                       "CVT200" & vbCrLf & _
                       "CVT250" & vbCrLf & _
                       "CVT325" & vbCrLf & _
                       "CVT400" & vbCrLf & _
                       "CVT150" & vbCrLf & _
                       "CVT200" & vbCrLf & _
                       "CVT250" & vbCrLf & _
                       "CVT325" & vbCrLf & _
                       "CVT400" & vbCrLf & _
                       "CVT150" & vbCrLf & _
                       "CVT200" & vbCrLf & _
                       "CVT250" & vbCrLf & _
                       "CVT325" & vbCrLf & _
                       "CVT400" & vbCrLf & _
                       "CVT150" & vbCrLf & _
                       "CVT200" & vbCrLf & _
                       "CVT250" & vbCrLf & _
                       "CVT325" & vbCrLf & _
                       "CVT400"

    ' Each combo box is cleared before it is refilled, so running this setup again does not
    ' duplicate entries. The Text set first shows the first entry as the initial value.
    With Me.ComboBox1
        .Items.Clear()
        .Text = "CVT14"
        .Items.Add("CVT14")
        .Items.Add("CVT22")
        .Items.Add("CVT38")
        .Items.Add("CVT60")
        .Items.Add("CVT100")
        .Items.Add("CVT150")
        .Items.Add("CVT200")
        .Items.Add("CVT250")
        .Items.Add("CVT325")
        .Items.Add("CVT500")
        .Items.Add("CVT600")
        .Items.Add("CVT800")
        .Items.Add("CVT1000")
    End With
    With Me.ComboBox2
        .Items.Clear()
        .Text = "1"
        .Items.Add("1")
        .Items.Add("2")
        .Items.Add("3")
        .Items.Add("4")
        .Items.Add("5")
        .Items.Add("6")
        .Items.Add("7")
        .Items.Add("8")
        .Items.Add("9")
        .Items.Add("10")
    End With
    With Me.ComboBox3
        .Items.Clear()
        .Text = "一般電力"
        .Items.Add("一般電力")
        .Items.Add("耐火電力")
        .Items.Add("通信")
        .Items.Add("弱電")
        .Items.Add("制御")
        .Items.Add("高圧")
        .Items.Add("その他")
        .Items.Add("ユーザー1")
        .Items.Add("ユーザー2")
        .Items.Add("ユーザー3")
    End With
    Exit Sub
ERRSYORI:
    FileClose(1)
    Me.Opacity = 0.7
    MsgBox("初期設定読込みでエラーが発生しました。", MsgBoxStyle.Critical)
    Me.Opacity = 1
End Sub
    ''' <summary>
    ''' Switches to the wide layout: it hides this button, Button16 and TextBox3, and widens the pad
    ''' from 272 to 416 pixels. The stored points are kept.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Me.Button19.Visible = False
        Me.Button16.Visible = False
        Me.TextBox3.Visible = False
        Me.PictureBox1.Width = 416
        Me.PictureBox1.Height = 296
    End Sub

    ''' <summary>
    ''' Restores the narrow layout from SHOKISETTEI and brings back Button19, which is the only way
    ''' to show it again after it hides itself.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Me.Button19.Visible = True
        Me.Button16.Visible = True
        Me.TextBox3.Visible = True
        Me.PictureBox1.Width = 272
        Me.PictureBox1.Height = 296
    End Sub

End Class
