Public Class Form11Tests
    <Fact>
    Public Sub Opens()
        Using form As New Form11()
            form.Show()
            Assert.NotNull(form.Icon)
        End Using
    End Sub
End Class
