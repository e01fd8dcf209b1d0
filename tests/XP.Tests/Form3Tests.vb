Public Class Form3Tests

    ''' <summary>Opens the form on the shipped table (plus a manual for the Word stand-in).</summary>
    Private Shared Function Open() As Form3
        LayDenkiya()
        If Not File.Exists("C:\Denkiya\MANUAL.doc") Then File.WriteAllText("C:\Denkiya\MANUAL.doc", "")
        Dim form As New Form3()
        form.Show()
        Return form
    End Function

    ''' <summary>Closes the form, answering No to the export question.</summary>
    Private Shared Sub Shut(form As Form3)
        Answer("No")
        form.Close()
        form.Dispose()
    End Sub

    <Fact>
    Public Sub OpensFromTheTable()
        Dim form = Open()
        Assert.Equal("データベースを読込完了(C:)", form.StatusBar1.Panels(1).Text)
        Assert.Equal("3φ3W", form.Label27.Text)
        Assert.Equal("200", form.ComboBox1.Text)
        Assert.Equal("1", form.ComboBox5.Text)
        Assert.True(form.MenuItem2.Checked)
        Assert.Equal("CVT", form.Button4.Text)
        Assert.Equal("1", form.TextBox1.Text)
        Shut(form)
        Assert.True(Answered)
    End Sub

End Class
