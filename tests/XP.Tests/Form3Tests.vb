Imports System.Reflection
Imports NPOI.HSSF.UserModel

Public Class Form3Tests

    ''' <summary>Opens the form, on the shipped table unless told to keep the one in place.</summary>
    Private Shared Function Open(Optional lay As Boolean = True) As Form3
        If lay Then LayDenkiya()
        Dim form As New Form3()
        form.Show()
        Return form
    End Function

    ''' <summary>Closes the form, answering No to the export question.</summary>
    Private Shared Sub Shut(form As Form3)
        Answer("No")
        form.Close()
        form.Dispose()
        Assert.True(Answered)
    End Sub

    ''' <summary>Clicks a control that has no PerformClick (a label, a picture).</summary>
    Private Shared Sub Tap(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Enters a load and a length and presses 計算.</summary>
    Private Shared Sub Calc(form As Form3, load As String, length As String, Optional size As String = "")
        form.ComboBox11.Text = load
        form.ComboBox3.Text = length
        form.ComboBox4.Text = size
        form.Button1.PerformClick()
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
    End Sub

    <Fact>
    Public Sub CalculatesASize()
        Dim form = Open()
        Calc(form, "10", "50")
        Assert.Equal("36.08", form.TextBox11.Text)
        Assert.Equal("CVT14", form.ComboBox4.Text)
        Assert.Equal("86", form.TextBox10.Text)
        Assert.Equal({"1.658", "0.1037", "1.661"}, {form.Label19.Text, form.Label20.Text, form.Label24.Text})
        Assert.Equal({"4.338", "2.16"}, {form.ComboBox6.Text, form.ComboBox7.Text})
        Assert.Equal({"3.96", "1.98"}, {form.TextBox13.Text, form.TextBox14.Text})
        Assert.Equal({"50AF", "45AT", "IV3.5", "IV5.5"}, {form.Label36.Text, form.Label37.Text, form.Label34.Text, form.Label35.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub OpensWithoutTheTableWithAMessage()
        LayDenkiya()
        File.Delete("C:\Denkiya\DENATU.veltenor")
        Answer("OK")
        Dim form = Open(False)
        Assert.Equal("データベースファイルが見つかりません。", Messages.Last())
        Answer("OK")
        Shut(form)
    End Sub

    <Fact>
    Public Sub SettingsMenusAndButtons()
        Dim form = Open()
        form.MenuItem20.PerformClick()
        Assert.Equal({"1φ2W", "100", "0.9"}, {form.Label27.Text, form.ComboBox1.Text, form.ComboBox12.Text})
        Answer("OK")
        form.Button4.PerformClick()
        Assert.Equal("３芯のケーブルは使用できません。", Messages.Last())
        form.Button9.PerformClick()
        Assert.Equal("CV2-2C", form.ComboBox4.Items(0))
        form.MenuItem90.PerformClick()
        Assert.Equal("負荷(KVA)", form.Label9.Text)
        Assert.False(form.ComboBox12.Visible)
        Tap(form.Label9)
        Assert.Equal("負荷(A)", form.Label9.Text)
        form.MenuItem92.PerformClick()
        Assert.Equal("60Hz", form.Label22.Text)
        form.MenuItem1.PerformClick()
        Assert.True(form.MenuItem52.Checked)
        Assert.Equal("0.7", form.ComboBox5.Text)
        form.MenuItem45.PerformClick()
        Assert.True(form.MenuItem45.Checked And Not form.MenuItem44.Checked)
        form.Button19.PerformClick()
        form.Button19.PerformClick()
        Assert.True(form.MenuItem94.Checked)
        Assert.Equal("FP-2C", form.Button9.Text)
        Assert.True(form.TextBox6.Visible)
        form.MenuItem122.PerformClick()
        Assert.True(form.ComboBox9.Visible And form.PictureBox4.Visible)
        form.Button20.PerformClick()
        Assert.Equal("CV-2C", form.Button9.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub FireResistantUnprotectedGivesKF()
        Dim form = Open()
        form.Button19.PerformClick()
        form.MenuItem122.PerformClick()
        form.ComboBox9.Text = "840"
        Calc(form, "10", "50")
        Assert.Equal("15", form.ComboBox8.Text)
        Assert.Equal("1.96", form.TextBox6.Text)
        Assert.StartsWith("FPT", form.ComboBox4.Text)
        Shut(form)
    End Sub

    <Fact>
    Public Sub SixtyHertzReadsItsOwnColumns()
        Dim form = Open()
        form.MenuItem38.PerformClick()
        Calc(form, "630", "50")
        Assert.Equal("CVT325", form.ComboBox4.Text)
        form.MenuItem92.PerformClick()
        Calc(form, "630", "50")
        Assert.Equal("CVT400", form.ComboBox4.Text)
        Assert.Equal({"0.06111", "0.08865", "0.1077"}, {form.Label19.Text, form.Label20.Text, form.Label24.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub ChosenSizeIsCheckedAndShownRedWhenTooSmall()
        Dim form = Open()
        form.MenuItem38.PerformClick()
        form.MenuItem59.PerformClick()
        Calc(form, "100", "20", "CVT8")
        Assert.Equal("CVT8", form.ComboBox4.Text)
        Assert.Equal("62", form.TextBox10.Text)
        Assert.Equal(System.Drawing.Color.FromArgb(255, 128, 128).ToArgb(), form.TextBox10.BackColor.ToArgb())
        Assert.Equal({"225AF", "200AT", "IV14"}, {form.Label36.Text, form.Label37.Text, form.Label34.Text})
        Shut(form)
    End Sub

    <Fact>
    Public Sub EditedDropResizesAndBothAreRefused()
        Dim form = Open()
        Calc(form, "10", "50")
        form.ComboBox7.Text = "1"
        form.Button1.PerformClick()
        Assert.Equal("電圧降下率指定で再計算しました。", form.TextBox2.Text)
        Assert.Equal("CVT38", form.ComboBox4.Text)
        form.ComboBox6.Text = "4"
        form.Button1.PerformClick()
        Assert.Equal("降下電圧指定で再計算しました。", form.TextBox2.Text)
        Assert.Equal("CVT22", form.ComboBox4.Text)
        form.ComboBox6.Text = "1"
        form.ComboBox7.Text = "1"
        Answer("OK")
        form.Button1.PerformClick()
        Assert.Equal("降下電圧と降下率を同時に変更できません。", Messages.Last())
        Shut(form)
    End Sub

    <Fact>
    Public Sub RefusesLoadsTooLargeOrMissing()
        Dim form = Open()
        Answer("OK")
        Calc(form, "", "50")
        Assert.Equal("負荷を入力して下さい。", Messages.Last())
        Answer("OK")
        Calc(form, "500", "200")
        Assert.StartsWith("負荷が大きい為", Messages.Last())
        Shut(form)
    End Sub

End Class
