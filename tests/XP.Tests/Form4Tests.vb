Public Class Form4Tests

    ''' <summary>Lays the data out, opens the form and hands it to the test; closes it answering No to the Excel question.</summary>
    Private Sub WithForm(test As Action(Of Form4))
        LayDenkiya()
        Dim form As New Form4()
        Try
            form.Show()
            test(form)
        Finally
            Answer("No")
            form.Close()
            form.Dispose()
        End Try
        Assert.True(Answered)
    End Sub

    <Fact>
    Public Sub OpensWithTheDatabase()
        WithForm(Sub(f)
                     Assert.Equal("一般居室計算 by jaldavex(有)", f.Text)
                     Assert.True(f.MenuItem14.Checked AndAlso f.MenuItem44.Checked)
                     Assert.Contains("サンプルビル", f.ComboBox4.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                     Assert.Equal("事務所", f.ComboBox5.Items(0))
                     Assert.Contains("10", f.ComboBox9.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                     Assert.Contains("8", f.ComboBox10.Items.Cast(Of Object).Select(Function(o) CStr(o)))
                     Assert.Equal("1", f.TextBox1.Text)
                     Assert.False(f.GroupBox4.Visible)
                 End Sub)
    End Sub

End Class
