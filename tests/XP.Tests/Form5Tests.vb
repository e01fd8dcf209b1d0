Public Class Form5Tests

    ''' <summary>Opens the form on the shipped PBOX.kaz, as the program does, and closes it without exporting.</summary>
    Private Function Open() As Form5
        LayDenkiya()
        Dim form As New Form5()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Sub Shut(form As Form5)
        Answer("No")
        form.Close()
        form.Dispose()
        Assert.True(Answered)
    End Sub

    <Fact>
    Public Sub OpensWithTheParameters()
        Dim form = Open()
        Assert.Equal("現在の計算モードは" & vbCrLf & "標準計算" & vbCrLf & "強電計算" & vbCrLf & "アングル自動設定", form.Label29.Text)
        Assert.True(form.MenuItem6.Checked)
        Assert.True(form.MenuItem14.Checked)
        Assert.True(form.MenuItem10.Checked)
        Assert.Equal("50", form.ComboBox13.Text)
        Assert.Equal(3, form.ComboBox2.Items.Count)
        Assert.Same(form.PictureBox3.Image, form.PictureBox1.Image)
        Assert.True(form.MenuItem42.Checked And form.MenuItem59.Checked)
        Assert.Equal("データベースを読込み完了(C)", form.StatusBar1.Panels(1).Text)
        Shut(form)
    End Sub

End Class
