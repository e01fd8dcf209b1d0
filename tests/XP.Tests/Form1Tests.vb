Public Class Form1Tests

    Private Shared Function Start() As Form1
        Dim main As New Form1()
        main.Show()
        Return main
    End Function

    Private Shared Sub Quit(main As Form1)
        Answer("Yes")
        main.Close()
    End Sub

    <Fact>
    Public Sub StartsAndFindsTheDataFolder()
        LayDenkiya()
        Dim main = Start()
        Assert.Equal("(C)ドライブのファイル システムは正常です。", main.StatusBar1.Text)
        Quit(main)
    End Sub

    <Fact>
    Public Sub AsksForTheCheckerWhenTheManualIsMissing()
        LayDenkiya()
        ' With the manual gone, the start-up check raises a single box, answered OK, and the
        ' status bar asks for a click instead of reporting the drive.
        File.Delete("C:\Denkiya\MANUAL.doc")
        Messages.Clear()
        Answer("OK")
        Dim main = Start()
        Assert.Equal("システムファイルチェッカーにてチェックしてください。", Messages.Single())
        Assert.Equal("絵をクリックして下さい。", main.StatusBar1.Text)
        Quit(main)
    End Sub

    ''' <summary>
    ''' Each row gives the control whose private field is read, the window it must open, and the
    ''' status text it must leave; Nothing means the status bar must keep its earlier text.
    ''' </summary>
    Public Shared ReadOnly Property Windows As TheoryData(Of String, String, String)
        Get
            Return New TheoryData(Of String, String, String) From {
                {"Button1", "Form2", "ケーブルラック計算 オープン"},
                {"Button5", "Form3", "電圧降下計算 オープン"},
                {"Button6", "Form4", "火災報知計算 オープン"},
                {"Button3", "Form5", "プルボックス計算 オープン"},
                {"MenuItem16", "Form6", Nothing},
                {"MenuItem17", "Form7", Nothing},
                {"MenuItem18", "Form8", Nothing},
                {"MenuItem10", "Form9", Nothing},
                {"MenuItem13", "Form10", Nothing},
                {"MenuItem11", "Form11", Nothing}}
        End Get
    End Property

    <Theory, MemberData(NameOf(Windows))>
    Public Sub EachButtonAndMenuOpensItsWindow(control As String, window As String, status As String)
        LayDenkiya()
        Dim main = Start()
        Dim before = main.StatusBar1.Text
        ' Opening Form2 raises a box, so an OK answer is set for it first.
        If window = "Form2" Then Answer("OK")
        ' The control is read from its private field, named with a leading underscore, by
        ' reflection. item is an Object, so PerformClick is bound late and works for buttons and
        ' menu items alike.
        Dim item = GetType(Form1).GetField("_" & control, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main)
        item.PerformClick()
        ' Single fails if the window is missing or is open twice.
        Dim opened = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType().Name = window)
        Assert.True(opened.Visible)
        Assert.Equal(If(status, before), main.StatusBar1.Text)
        ' The window is disposed before Quit so OpenForms holds no leftover window when the next
        ' row runs Single.
        opened.Dispose()
        Quit(main)
    End Sub

    <Fact>
    Public Sub OpensTheManualInWord()
        LayDenkiya()
        Dim main = Start()
        Dim printed As New StringWriter()
        Dim console = System.Console.Out
        System.Console.SetOut(printed)
        Try
            main.MenuItem3.PerformClick()
        Finally
            System.Console.SetOut(console)
        End Try
        Assert.Equal("取扱い説明書を開きます。(C)", main.StatusBar1.Text)
        Assert.Contains(Path.GetFullPath("C:\Denkiya\MANUAL.doc"), printed.ToString())
        Quit(main)
    End Sub

    <Fact>
    Public Sub StartsTheCalculator()
        Dim main = Start()
        ' The process that the click started is taken and killed, so no calculator outlives the
        ' test.
        Dim calculator = CalculatorStartedBy(Sub() main.MenuItem8.PerformClick())
        Assert.NotNull(calculator)
        calculator.Kill()
        Quit(main)
    End Sub

    <Fact>
    Public Sub ShowsTheInformationBoxes()
        Dim main = Start()
        Messages.Clear()
        Answer("OK", "OK", "OK")
        main.MenuItem5.PerformClick()
        main.MenuItem6.PerformClick()
        main.MenuItem7.PerformClick()
        Assert.StartsWith("電気屋のソフトXP", Messages(0))
        Assert.StartsWith("本ソフトについての問い合わせは", Messages(1))
        Assert.StartsWith("jaldavex有限会社", Messages(2))
        ' After the three boxes the window must be back at full opacity, compared to two decimal
        ' places.
        Assert.Equal(1.0, main.Opacity, 2)
        Quit(main)
    End Sub

    <Fact>
    Public Sub ExitAsksAndNoKeepsTheProgramRunning()
        Dim main = Start()
        Messages.Clear()
        Answer("No")
        ' No keeps the window. The Yes click that follows disposes it, so Quit is not called here.
        main.MenuItem2.PerformClick()
        Assert.True(main.Visible)
        Assert.StartsWith("このフォームを閉じると全て終了します。", Messages.Single())
        Answer("Yes")
        main.MenuItem2.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

End Class
