''' <summary>
''' Checks Form11's check of the data folders. LayDenkiya lays out the data files, a test removes a
''' file where it needs one missing, and Button2 writes the result into TextBox1. The third test
''' first copies every data file into the D folder so that each drive lacks a different file.
''' </summary>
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
        Assert.StartsWith("Cドライブのファイルが不足しています。" & vbCrLf & "下記のファイルがありません", form.TextBox1.Text)
        Assert.Contains("C:\Denkiya\DENATU.veltenor", form.TextBox1.Text)
        ' Only the missing file is named in the report, so READ ME.txt must not appear.
        Assert.DoesNotContain("READ ME.txt", form.TextBox1.Text)
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub CheckListsWhatEachDriveLacks()
        LayDenkiya()
        Dim names = Directory.GetFiles(DenkiyaFolder).Select(Function(f) Path.GetFileName(f)).ToArray()
        For Each name In names
            File.Copy("C:\Denkiya\" & name, "D:\Denkiya\" & name, True)
        Next
        File.Delete("C:\Denkiya\JITEN.kaz")
        File.Delete("D:\Denkiya\PBOX.kaz")
        Dim form As New Form11()
        form.Show()
        form.Button2.PerformClick()
        ' The D copies are removed before any assertion, so a failed assertion still leaves the D
        ' folder empty for later tests.
        For Each name In names
            File.Delete("D:\Denkiya\" & name)
        Next
        Assert.Contains("C:\Denkiya\JITEN.kaz", form.TextBox1.Text)
        Assert.Contains("D:\Denkiya\PBOX.kaz", form.TextBox1.Text)
        form.Close()
    End Sub
End Class
