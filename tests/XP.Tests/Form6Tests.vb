Public Class Form6Tests
    <Fact>
    Public Sub OpensWithoutTable()
        File.Delete("C:\Denkiya\GAZOU.kaz")
        Answer("OK", "Yes")
        Using form As New Form6()
            form.Show()
            Assert.Equal("データベースファイルが見つかりません。", Messages.Last())
            form.Close()
        End Using
        Assert.True(Answered)
    End Sub
End Class
