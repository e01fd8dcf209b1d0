' Lets the user draw freehand on PictureBox1 by dragging with the left mouse button, leaving a
' trail of dots whose size and colour come from checked menu items. Each mouse move with the left
' button down appends the cursor position to P3, counts it in Cnt, then forces a repaint. The
' Paint handler redraws every stored point from 1 to Cnt, so the whole trail survives any repaint.
' Menu check state is read only while painting, so changing a size or colour item restyles the
' entire trail on the next repaint, not just later dots.
Partial Public Class Form5

    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナによって生成されたコード "

    Public Sub New()
        ' The base Form is constructed first, so the form exists before InitializeComponent
        ' attaches its child controls and menus to it.
        MyBase.New()

        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. The base Dispose runs in
        ' both cases so the form's own resources are always freed.
        If disposing Then
            ' The Nothing check covers a form whose components container was never created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    ''' <summary>
    ''' Cnt is both the number of recorded points and the highest filled index of P3. Slot 0 is
    ''' never written, because Cnt is incremented before each store.
    ''' </summary>
    Dim Cnt As Long = 0
    ''' <summary>
    ''' VB array bounds are upper indexes, not lengths, so DBASE(100, 5) holds 101 by 6 strings.
    ''' </summary>
    Dim DBASE(100, 5) As String
    Dim EXC(250, 150) As String
    Dim GEN(10) As String
    Dim HON(20) As Integer
    Dim KEISANYOU(20, 10) As Integer
    Dim OKII(10) As Integer
    Dim PAIPE(20, 10) As Integer
    Dim WAIDO(10) As Integer
    Dim WAIDOT(20) As Integer
    Dim WAIDOTT(20) As Integer
    Dim SKELMAX, PICHI, WX, DX, HX As Integer

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        ' The brush starts black, so a checked size with no checked colour item still draws black
        ' dots.
        Dim b As New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        ' f is a Long to match Cnt, which bounds the drawing loops.
        Dim f As Long

        ' The small and yellow tests are true when either item of their pair is checked, because =
        ' binds tighter than Or; 42, 43 and 45 to 48 are route items and are not read. The sizes are
        ' tried small, medium, then large, and the first checked one wins. If no size item is
        ' checked, nothing is drawn at all.
        If MenuItem29.Checked Or MenuItem41.Checked = True Then
            ' Colours are tested in a fixed order: black, red, blue, green, then yellow. The first
            ' checked item wins, so checking black overrides every other colour.
            If MenuItem38.Checked = True Then
                b.Color = Color.Black
            Else
                If MenuItem34.Checked = True Then
                    b.Color = Color.Red
                Else
                    If MenuItem35.Checked = True Then
                        b.Color = Color.Blue
                    Else
                        If MenuItem36.Checked = True Then
                            b.Color = Color.Green
                        Else
                            If MenuItem37.Checked Or MenuItem49.Checked = True Then
                                b.Color = Color.Yellow
                            End If
                        End If
                    End If
                End If
            End If

            ' The loop starts at 1 because index 0 of P3 is never filled. When Cnt is 0 the body
            ' never runs. Each dot's top-left corner sits at the stored point, so a 3 by 3 dot
            ' extends right and down from the cursor position.
            For f = 1 To Cnt
                e.Graphics.FillEllipse(b, P3(f).X, P3(f).Y, 3, 3)
            Next f


        ElseIf MenuItem31.Checked = True Then
            ' This colour chain matches the small-size branch, so the colour rules are the same
            ' whichever size is chosen.
            If MenuItem38.Checked = True Then
                b.Color = Color.Black
            Else
                If MenuItem34.Checked = True Then
                    b.Color = Color.Red
                Else
                    If MenuItem35.Checked = True Then
                        b.Color = Color.Blue
                    Else
                        If MenuItem36.Checked = True Then
                            b.Color = Color.Green
                        Else
                            If MenuItem37.Checked Or MenuItem49.Checked = True Then
                                b.Color = Color.Yellow
                            End If
                        End If
                    End If
                End If
            End If

            For f = 1 To Cnt
                ' A point at (10, 10) fills the box from 10 to 15 on each axis.
                e.Graphics.FillEllipse(b, P3(f).X, P3(f).Y, 5, 5)
            Next f


        ElseIf MenuItem32.Checked = True Then
            If MenuItem38.Checked = True Then
                b.Color = Color.Black
            Else
                If MenuItem34.Checked = True Then
                    b.Color = Color.Red
                Else
                    If MenuItem35.Checked = True Then
                        b.Color = Color.Blue
                    Else
                        If MenuItem36.Checked = True Then
                            b.Color = Color.Green
                        Else
                            If MenuItem37.Checked Or MenuItem49.Checked = True Then
                                b.Color = Color.Yellow
                            End If
                        End If
                    End If
                End If
            End If

            For f = 1 To Cnt
                ' The largest dot, so a point at (10, 10) covers 10 to 18 on each axis. Fast drags
                ' leave gaps only where mouse events are farther apart than 8 pixels.
                e.Graphics.FillEllipse(b, P3(f).X, P3(f).Y, 8, 8)
            Next f
        End If
        ' A new brush is created on every paint, so it is disposed here each time to release its
        ' GDI handle.
        b.Dispose()
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        ' Only a left-button drag records points; moving the mouse with no button or another
        ' button does nothing.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Cnt = Cnt + 1
            ' ReDim Preserve copies P3 into a new array one element larger on every move, so
            ' recording costs grow with Cnt. For example, after three moves the upper bound is 3,
            ' with points in indexes 1 to 3.
            ReDim Preserve P3(Cnt)

            P3(Cnt) = New Point(e.X, e.Y)
            ' Refresh repaints immediately rather than waiting for a later Paint, and that repaint
            ' redraws all Cnt points, not just the new one.
            PictureBox1.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. The
    ''' Checked state of these MenuItem fields is what the Paint handler reads to pick dot size and
    ''' colour.
    ''' </summary>
    Friend WithEvents MenuItem52 As System.Windows.Forms.MenuItem
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem51 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem50 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem49 As System.Windows.Forms.MenuItem
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents MenuItem43 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem48 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem44 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem45 As System.Windows.Forms.MenuItem
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem47 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents MenuItem40 As System.Windows.Forms.MenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem41 As System.Windows.Forms.MenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class
