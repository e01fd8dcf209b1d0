''' <summary>
''' Drives Form10 through its folder tree, file list, Excel export and settings menus, using a small
''' tree built in the working folder. MakeTree builds the folders. Opened shows the form, selects
''' the drive already named in ComboBox1 and browses down to pick/sub1. Every test that opens the
''' form ends by disposing it, through CloseWithYes or the exit menu with a Yes answer. Listed sorts
''' the list box so the assertions do not depend on the order in which the form fills it.
''' </summary>
Public Class Form10Tests

    ''' <summary>A small folder tree in the working folder: pick/sub1 with two files and a folder, pick/sub2 with only a folder.</summary>
    Private Shared Function MakeTree() As String
        ' The tree goes under the current directory so that its path starts with the drive the
        ' form shows, which Browse needs in order to strip the root node's text.
        Dim pick = Path.Combine(Directory.GetCurrentDirectory(), "pick")
        Directory.CreateDirectory(Path.Combine(pick, "sub1", "x"))
        Directory.CreateDirectory(Path.Combine(pick, "sub2", "deep"))
        ' Empty files are enough, because the tests compare only names, with and without their
        ' extensions.
        File.WriteAllText(Path.Combine(pick, "sub1", "a.txt"), "")
        File.WriteAllText(Path.Combine(pick, "sub1", "b.dwg"), "")
        Return pick
    End Function

    ''' <summary>Opens each folder of the path from the tree's root down, as a user clicks "+", and gives the last node.</summary>
    Private Shared Function Browse(form As Form10, folder As String) As TreeNode
        ' The root node's text must be a prefix of folder, and the rest is split on the separator:
        ' a root of C:\ and a folder of C:\w\pick\sub1 give the parts w, pick and sub1.
        Dim node = form.TreeView1.Nodes(0)
        For Each part In folder.Substring(node.Text.Length).Split(Path.DirectorySeparatorChar)
            ' Children are searched only after Expand, which is when a user's "+" would show them;
            ' First throws if no child carries that part's name, so a wrong path fails here.
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = part)
        Next
        Return node
    End Function

    Private Shared Function Listed(form As Form10) As String()
        ' Sorting makes the comparison independent of the order in which the form adds entries.
        Return form.ListBox1.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray()
    End Function

    Private Shared Function Opened(pick As String) As Form10
        Dim form As New Form10()
        form.Show()
        ' The entry matching the shown text is selected so the drive selection runs as it would
        ' for a user, before the tree is walked down to sub1.
        Assert.True(Directory.Exists(form.ComboBox1.Text))
        form.ComboBox1.SelectedIndex = form.ComboBox1.Items.IndexOf(form.ComboBox1.Text)
        form.TreeView1.SelectedNode = Browse(form, Path.Combine(pick, "sub1"))
        Return form
    End Function

    Private Shared Sub CloseWithYes(form As Form10)
        ' The Yes answer is set before the click so that the closing question receives it and the
        ' form goes on to dispose.
        Answer("Yes")
        form.Button3.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub BrowseListsTheFilesInEachForm()
        Dim pick = MakeTree()
        Dim form = Opened(pick)
        Dim root = form.TreeView1.Nodes(0).Text
        Assert.Equal("フルパス= " & Path.Combine(pick, "sub1"), form.StatusBar1.Panels(0).Text)
        Assert.Equal({"a.txt", "b.dwg"}, Listed(form))
        ' RadioButton2 lists paths relative to the root node: a root of C:\ and sub1 at
        ' C:\w\pick\sub1 give w\pick\sub1\a.txt. CheckBox2 drops extensions in either mode, and
        ' unchecking it brings them back.
        Dim below = Path.Combine(pick, "sub1").Substring(root.Length) & Path.DirectorySeparatorChar
        form.RadioButton2.Checked = True
        Assert.Equal({below & "a.txt", below & "b.dwg"}, Listed(form))
        form.CheckBox2.Checked = True
        Assert.Equal({below & "a", below & "b"}, Listed(form))
        form.RadioButton1.Checked = True
        Assert.Equal({"a", "b"}, Listed(form))
        form.CheckBox2.Checked = False
        Assert.Equal({"a.txt", "b.dwg"}, Listed(form))
        ' One folder open at a time: opening sub1 closes sub2; sub2 holds no file.
        Dim sub1 = form.TreeView1.SelectedNode
        ' Browse expands only the nodes above sub2, not sub2 itself, so both nodes are closed when
        ' CheckBox1 is turned on.
        Dim sub2 = Browse(form, Path.Combine(pick, "sub2"))
        form.CheckBox1.Checked = True
        sub2.Expand()
        sub1.Expand()
        Assert.True(sub1.IsExpanded)
        Assert.False(sub2.IsExpanded)
        ' sub2 holds only a folder, so its list carries the no-file message rather than being
        ' empty.
        form.TreeView1.SelectedNode = sub2
        Assert.Contains("ファイルがありません。", form.ListBox1.Items.Cast(Of String)())
        CloseWithYes(form)
    End Sub

    <Fact>
    Public Sub ExportWritesColumnA()
        Dim form = Opened(MakeTree())
        Dim book = BookShownBy(Sub() form.Button2.PerformClick())
        Dim sheet = FirstSheet(book)
        File.Delete(book)
        ' Both listed names must fill rows 1 and 2 of column A, in either order, and row 3 must be
        ' empty, so nothing else was exported.
        Assert.Equal(Listed(form), {sheet.Cells(1, 1).Value, sheet.Cells(2, 1).Value}.Cast(Of String)().OrderBy(Function(s) s).ToArray())
        Assert.Null(sheet.Cells(3, 1).Value)
        CloseWithYes(form)
    End Sub

    <Fact>
    Public Sub SettingsToggleTheTreeAndExitAsks()
        Dim form As New Form10()
        form.Show()
        ' The two menu items switch tree options away from the values the form starts with, and
        ' CheckBox3 adds check boxes to the nodes.
        form.MenuItem19.PerformClick()
        Assert.True(form.TreeView1.HotTracking)
        form.MenuItem14.PerformClick()
        Assert.False(form.TreeView1.ShowLines)
        form.CheckBox3.Checked = True
        Assert.True(form.TreeView1.CheckBoxes)
        ' A No answer leaves the form open and the exit question is recorded; the second click,
        ' with Yes, disposes the form.
        Answer("No")
        form.MenuItem9.PerformClick()
        Assert.False(form.IsDisposed)
        Assert.Equal("終了しますか？", Messages.Last())
        Answer("Yes")
        form.MenuItem9.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub
End Class
