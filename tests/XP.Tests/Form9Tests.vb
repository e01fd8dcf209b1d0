Public Class Form9Tests

    <Fact>
    Public Sub HelpWindowsOpen()
        Using form As New Form9()
            form.Show()
            form.MenuItem78.PerformClick()
            form.MenuItem79.PerformClick()
            form.MenuItem80.PerformClick()
            For Each pair In {({"Form12", form.MenuItem78.Text}), ({"Form13", form.MenuItem79.Text}), ({"Form14", form.MenuItem80.Text})}
                Dim help = Application.OpenForms(pair(0))
                Assert.Equal(pair(1), help.Text)
                Assert.Contains("DXFはR12Jを推奨", help.Controls.OfType(Of Label)().Single().Text)
                help.Close()
            Next
            Answer("Yes")
            form.Close()
            Assert.True(Answered)
        End Using
    End Sub

End Class
