<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What every test needs: the Denkiya data laid out, and modal boxes answered.</summary>
Public Module Support

    ''' <summary>The repository's Denkiya folder, found above the test assembly.</summary>
    Public ReadOnly Property DenkiyaFolder As String
        Get
            Dim folder = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
            Do Until Directory.Exists(Path.Combine(folder.FullName, "Denkiya"))
                folder = folder.Parent
            Loop
            Return Path.Combine(folder.FullName, "Denkiya")
        End Get
    End Property

    ''' <summary>Copies each Denkiya file to the working folder as the file named C:\Denkiya\NAME, as Windows keeps it.</summary>
    Public Sub LayDenkiya()
        For Each source In Directory.GetFiles(DenkiyaFolder)
            File.Copy(source, "C:\Denkiya\" & Path.GetFileName(source), True)
        Next
    End Sub

    ''' <summary>Runs the action, which shows one new workbook through the Excel stand-in, and gives the workbook's path.</summary>
    Public Function BookShownBy(action As Action) As String
        Dim before = Directory.GetFiles(".", "Book*.xls")
        action()
        Return Path.GetFullPath(Directory.GetFiles(".", "Book*.xls").Except(before).Single())
    End Function

    ''' <summary>The first sheet of a workbook, read through the Excel stand-in.</summary>
    Public Function FirstSheet(book As String) As Object
        Return New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(book).Worksheets(1)
    End Function

    ''' <summary>Runs the action, which starts the calculator, and gives its process (Nothing when none started).</summary>
    Public Function CalculatorStartedBy(action As Action) As Process
        ' A process that ends while the list is read has no name any more; it is not the calculator.
        Dim isCalculator = Function(p As Process)
                               Try
                                   Return p.ProcessName.EndsWith("xcalc")
                               Catch
                                   Return False
                               End Try
                           End Function
        Dim running = Function() Process.GetProcesses().Where(isCalculator).ToList()
        Dim before = running().Select(Function(p) p.Id).ToList()
        action()
        For tries = 1 To 50
            Dim started = running().FirstOrDefault(Function(p) Not before.Contains(p.Id))
            If started IsNot Nothing Then Return started
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    ''' <summary>Runs the action, which prints, and gives the PDF the CUPS-PDF printer writes into ~/PDF (Nothing when none comes).</summary>
    Public Function PrintedBy(action As Action) As String
        Dim folder = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim printed = Function() If(Directory.Exists(folder), Directory.GetFiles(folder, "*.pdf"), New String() {})
        Dim before = printed()
        action()
        For tries = 1 To 150
            Dim made = printed().Except(before).FirstOrDefault()
            If made IsNot Nothing Then Return made
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    Private ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))
    Private WithEvents Watcher As Timer

    ''' <summary>Answers the next modal box by clicking its button with this text ("OK", "Yes", "No", ...).</summary>
    Public Sub Answer(ParamArray buttons As String())
        For Each caption In buttons
            Dim wanted = caption
            Answers.Enqueue(Function(box) Click(box, wanted))
        Next
        Watch()
    End Sub

    ''' <summary>Answers the next InputBox by typing this text and clicking OK.</summary>
    Public Sub AnswerInput(typed As String)
        Answers.Enqueue(Function(box)
                            Dim input = Find(Of TextBox)(box)
                            If input Is Nothing Then Return False
                            input.Text = typed
                            Return Click(box, "OK")
                        End Function)
        Watch()
    End Sub

    ''' <summary>Answers the next file dialog by typing this path and opening it.</summary>
    Public Sub AnswerFile(fullPath As String)
        Answers.Enqueue(Function(box)
                            Dim name = All(Of ComboBox)(box).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                            If name Is Nothing Then Return False
                            name.Text = fullPath
                            Return Click(box, "Open") OrElse Click(box, "OK")
                        End Function)
        Watch()
    End Sub

    ''' <summary>True when every queued answer was given.</summary>
    Public ReadOnly Property Answered As Boolean
        Get
            Return Answers.Count = 0
        End Get
    End Property

    ''' <summary>The texts of the boxes answered so far, oldest first.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private Sub Watch()
        If Watcher Is Nothing Then Watcher = New Timer With {.Interval = 100}
        Watcher.Start()
    End Sub

    Private Sub Watcher_Tick(sender As Object, e As EventArgs) Handles Watcher.Tick
        If Answers.Count = 0 Then
            Watcher.Stop()
            Return
        End If
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.Modal AndAlso box.Visible Then
                Dim message = TextOf(box)
                If Answers.Peek()(box) Then
                    Answers.Dequeue()
                    Messages.Add(message)
                End If
                Return
            End If
        Next
    End Sub

    ''' <summary>A message box's text, an input box's prompt, or else the box's title.</summary>
    Private Function TextOf(box As Form) As String
        Dim message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If message IsNot Nothing Then Return message.GetValue(box)
        Dim label = Find(Of Label)(box)
        Return If(label Is Nothing, box.Text, label.Text)
    End Function

    Private Function Click(box As Form, caption As String) As Boolean
        For Each button In All(Of Button)(box)
            If button.Text.Replace("&", "") = caption Then
                button.PerformClick()
                Return True
            End If
        Next
        Return False
    End Function

    Private Function Find(Of T As Control)(parent As Control) As T
        Return All(Of T)(parent).FirstOrDefault()
    End Function

    Private Function All(Of T As Control)(parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(child)
            found.AddRange(All(Of T)(child))
        Next
        Return found
    End Function

End Module
