Public Class Form7Tests
    <Fact>
    Public Sub OpensWithoutDictionary()
        File.Delete("C:\Denkiya\JITEN.kaz")
        Answer("OK", "Yes", "OK")
        Using form As New Form7()
            form.Show()
            Assert.Equal("「 JITEN 」ファイルが見つかりません。", Messages.Last())
            form.Close()
        End Using
        Assert.True(Answered)
        Assert.Equal("データベースファイルが見つかりません。", Messages.Last())
    End Sub
End Class
