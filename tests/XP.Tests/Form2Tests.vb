''' <summary>
''' Tests Form2's sketch on PictureBox1, its enlarge and restore buttons, and the export question
''' raised on close. Drag raises OnMouseMove by reflection with the left button held, and Pixel
''' renders the picture box into a bitmap to read one point. CloseWithNo answers No to the export
''' question and checks that the form is disposed.
''' </summary>
Public Class Form2Tests
    Private Shared Sub Drag(form As Form2, x As Integer, y As Integer)
        ' OnMouseMove is protected, so it is called by reflection, with arguments that carry the
        ' left button at the given point and no clicks or wheel delta.
        GetType(Control).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(form.PictureBox1, {New MouseEventArgs(MouseButtons.Left, 0, x, y, 0)})
    End Sub

    Private Shared Function Pixel(form As Form2, x As Integer, y As Integer) As Drawing.Color
        ' The bitmap matches the picture box's current size, so pixel reads follow Button19's
        ' enlargement.
        Using picture As New Drawing.Bitmap(form.PictureBox1.Width, form.PictureBox1.Height)
            form.PictureBox1.DrawToBitmap(picture, New Drawing.Rectangle(0, 0, picture.Width, picture.Height))
            Return picture.GetPixel(x, y)
        End Using
    End Function

    Private Shared Sub CloseWithNo(form As Form2)
        Answer("No")
        form.Close()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub SketchTakesSizeColourAndClear()
        Dim form As New Form2()
        form.Show()
        Drag(form, 20, 20)
        ' A drag at (20,20) paints (22,22) blue but leaves (26,26) white, which shows the pen's
        ' starting width; MenuItem4 and MenuItem6 then widen the pen and turn it red, and
        ' MenuItem10 clears the picture back to white.
        Assert.Equal(Drawing.Color.Blue.ToArgb(), Pixel(form, 22, 22).ToArgb())
        Assert.Equal(Drawing.Color.White.ToArgb(), Pixel(form, 26, 26).ToArgb())
        form.MenuItem4.PerformClick()
        form.MenuItem6.PerformClick()
        Assert.Equal(Drawing.Color.Red.ToArgb(), Pixel(form, 26, 26).ToArgb())
        form.MenuItem10.PerformClick()
        Assert.Equal(Drawing.Color.White.ToArgb(), Pixel(form, 22, 22).ToArgb())
        CloseWithNo(form)
    End Sub

    <Fact>
    Public Sub EnlargeAndBack()
        Dim form As New Form2()
        form.Show()
        Assert.Equal("ケーブルラック計算を読込開始", form.StatusBarPanel2.Text)
        form.Button19.PerformClick()
        ' Button19 widens the picture from 272 to 416 and hides TextBox3; Button17 restores both
        ' and shows Button19 again.
        Assert.Equal(416, form.PictureBox1.Width)
        Assert.False(form.TextBox3.Visible)
        form.Button17.PerformClick()
        Assert.Equal(272, form.PictureBox1.Width)
        Assert.True(form.TextBox3.Visible)
        Assert.True(form.Button19.Visible)
        CloseWithNo(form)
    End Sub

    <Fact>
    Public Sub CloseAsksAndCancelKeepsTheWindow()
        Dim form As New Form2()
        form.Show()
        ' Cancel keeps the form open after the export question; CloseWithNo then repeats the close
        ' with No.
        Answer("Cancel")
        form.Close()
        Assert.False(form.IsDisposed)
        Assert.Equal("計算結果をエクセルに出力しますか？", Messages.Last())
        CloseWithNo(form)
    End Sub
End Class
