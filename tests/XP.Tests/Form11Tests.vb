Public Class Form11Tests
    <Fact>
    Public Sub CheckFindsTheCFolderComplete()
        LayDenkiya()
        Dim form As New Form11()
        form.Show()
        form.Button2.PerformClick()
        Assert.Equal("Cドライブのフォルダは全て正常です。", form.TextBox1.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub CheckListsTheMissingFileAndCloseCloses()
        LayDenkiya()
        File.Delete("C:\Denkiya\DENATU.veltenor")
        Dim form As New Form11()
        form.Show()
        form.Button2.PerformClick()
        Assert.StartsWith("下記のファイルがありません", form.TextBox1.Text)
        Assert.Contains("C:\Denkiya\DENATU.veltenor", form.TextBox1.Text)
        Assert.DoesNotContain("READ ME.txt", form.TextBox1.Text)
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
