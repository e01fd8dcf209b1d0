' Lets the user browse a drive's folders in a tree and list the files of the selected folder,
' optionally with extensions removed, then send that list to a new Excel workbook. The tree fills
' lazily: AddNodes loads a node's children plus one level below them so that expand signs appear,
' and BeforeExpand extends that lookahead each time a node opens. Selecting a node builds THEPATH
' through GetPath and calls FAILHIRAKU, which stores drive-relative file paths in MOTO and counts
' them in KAUNT. FNAMEONLY or FULLPASS then copy MOTO into FLNAME, KAKUCHO trims FLNAME in place,
' and LISTHYOUJI and the Excel export both read FLNAME, so they must run in that order.
Option Strict Off
Option Explicit On

Public Class Form10

    Private KARIDAYO As Integer
    Private MIGI As Integer
    Private MIGICAT As String
    ''' <summary>
    ''' Only column 1 is used: rows 1 to KAUNT hold the names as displayed and exported, and row 0
    ''' stays empty.
    ''' </summary>
    Private FLNAME(100000, 5) As String
    Private strDrive As String
    Private HIDARI As Integer
    Private THEPATH As String
    Private KAUNT As Integer
    Private strAllDrive() As String
    Private strFile As String
    Dim strDirectory As String
    Private KARI As String
    Private SH As String
    ''' <summary>
    ''' Flips between 0 and 1 on each folder found empty, choosing which of the two empty-folder
    ''' messages FAILHIRAKU shows.
    ''' </summary>
    Private CHAN As Integer
    Private JIKAZU As Integer

    Private AIDA As Integer
    Private ZENBU As Long
    Private HIDARICAT As String
    Private ny As Long
    ''' <summary>
    ''' Class-level loop counters shared by FNAMEONLY, FULLPASS, KAKUCHO, LISTHYOUJI and the Excel
    ''' export, so none of those loops may call another of them.
    ''' </summary>
    Private nn As Long
    Private nx As Integer
    Private JIKAZUB As Integer
    ''' <summary>
    ''' Untouched drive-relative paths in rows 1 to KAUNT, rewritten on each folder selection;
    ''' FLNAME is rebuilt from here, which is what lets extension trimming be undone.
    ''' </summary>
    Dim MOTO(100000) As String

    Private Enum TreeIcon
        'アイコンのインデックスを表すための列挙体
        Drive = 0
        CloseFolder = 1
        OpenFolder = 2
    End Enum

    Private Enum Recursive
        'サブフォルダの取得が再帰 (Recursion) なのか否かを示す列挙体
        Yes = True
        No = False
    End Enum

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub Form10_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ERRH

        Dim drv As FolderNode
        drv = New FolderNode()

        CHAN = 0
        AIDA = 1
        Label1.Text = "ドライブを選択又はＷクリックでドライブを開く"

        strAllDrive = IO.Directory.GetLogicalDrives

        ' Prefers C:\ when it exists, otherwise the first drive reported; the If operator
        ' evaluates only the branch it picks.
        ComboBox1.Text = If(IO.Directory.Exists("C:\"), "C:\", strAllDrive(0))

        'ドライブを列挙
        For Each strDrive In strAllDrive
            ComboBox1.Items.Add(strDrive)
        Next strDrive

        With TreeView1
            .ImageList = ImageList1
            .ShowRootLines = False
        End With

        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        RadioButton1.Checked = True
        RadioButton2.Checked = False

        MenuItem3.Checked = False
        MenuItem8.Checked = False

        MenuItem19.Checked = False
        MenuItem12.Checked = True
        MenuItem13.Checked = False
        MenuItem14.Checked = True
        MenuItem15.Checked = True

        MIGI = 0
        HIDARI = 0

        ' The drive node is marked before AddNodes fills two levels below it, so its children
        ' arrive already expandable.
        drv.SubFolder = FolderNode.Added.Yes
        With drv
            .SelectedImageIndex = 0
            .ImageIndex = 0
            .Text = ComboBox1.Text
        End With

        TreeView1.Nodes.Add(drv)
        ' Errors other than access denial, e.g. no C: drive, end up in ERRH.
        AddNodes(drv, Recursive.Yes)

        StatusBar1.Panels(0).Text = ""

        Exit Sub

ERRH:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opacity = 0.7
        MsgBox("フォームロードでエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim drv As FolderNode
        drv = New FolderNode()

        ' Any exception from AddNodes other than access denial, such as a drive that is not ready,
        ' is skipped here and leaves the tree with the bare drive node.
        On Error Resume Next

        TreeView1.Nodes.Clear()

        'ドライブを追加
        drv.SubFolder = FolderNode.Added.Yes
        With drv
            .SelectedImageIndex = 0
            .ImageIndex = 0
            .Text = ComboBox1.Text
        End With

        TreeView1.Nodes.Add(drv)
        AddNodes(drv, Recursive.Yes)

        Label1.Text = "Ｗクリックでドライブを開く"

        On Error GoTo 0
    End Sub

    'ノードを展開する直前に動作するイベントハンドラ
    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand

        'チェックボックスがオンならば、兄弟ノードをすべて閉じる
        Dim tre As FolderNode = DirectCast(e.Node, FolderNode)

        ' Collapsing the siblings raises AfterCollapse for each of them, which switches their
        ' icons back to the closed folder.
        If CheckBox1.Checked AndAlso (tre.Parent IsNot Nothing) Then

            Dim br As FolderNode
            For Each br In tre.Parent.Nodes
                br.Collapse()
            Next
        End If

        If (tre.ImageIndex = TreeIcon.CloseFolder) Then

            With tre
                .SelectedImageIndex = TreeIcon.OpenFolder
                .ImageIndex = TreeIcon.OpenFolder
            End With
        End If

        ' The node already holds children loaded as lookahead, so AddNodes takes its Else branch
        ' and loads the grandchildren, giving the newly shown children their expand signs.
        tre.SubFolder = FolderNode.Added.Yes
        AddNodes(tre, Recursive.Yes)
    End Sub

    'ノードを閉じた時に動作するイベントハンドラ
    '閉じた時にもとに戻さないと次に子要素が増えている
    Private Sub TreeView1_AfterCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCollapse
        Dim treeN As System.Windows.Forms.TreeNode = e.Node

        If treeN.ImageIndex = TreeIcon.OpenFolder Then
            With treeN
                .SelectedImageIndex = TreeIcon.CloseFolder
                .ImageIndex = TreeIcon.CloseFolder
            End With
        End If
    End Sub

    'TreeNode のリストに追加する (rec の値により再帰呼び出しをする)
    Private Sub AddNodes(ByVal nd As FolderNode, ByVal rec As Recursive)

        ' A node without children is read from disk; a node whose children exist only needs the
        ' level below them filled in.
        If nd.GetNodeCount(False) = 0 Then
            ' An UnauthorizedAccessException ends the loop but keeps the children added before it;
            ' any other exception reaches the caller's error handling.
            Try
                Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(GetPath(nd))

                For Each dis As IO.DirectoryInfo In di.GetDirectories
                    Dim dn As String = dis.Name
                    If Not dn.Equals(".") And Not dn.Equals("..") Then
                        Dim cNd As FolderNode = New FolderNode()
                        With cNd
                            .Text = dn
                            .SelectedImageIndex = TreeIcon.CloseFolder
                            .ImageIndex = TreeIcon.CloseFolder
                        End With
                        nd.Nodes.Add(cNd)

                        ' With rec Yes each new child is filled one level deeper using rec No, so
                        ' a call on C:\ adds Work and also Work's subfolders, which makes Work
                        ' expandable without a second read.
                        If rec = Recursive.Yes Then
                            cNd.SubFolder = FolderNode.Added.Yes
                            AddNodes(cNd, Recursive.No)
                        End If


                    End If
                Next dis
            Catch e1 As UnauthorizedAccessException
                '何もしない (アクセスできないフォルダ)
            End Try
        Else
            ' Only the first child's SubFolder is tested; when it is No, every child gets its own
            ' children loaded. Children created by a non-recursive call keep FolderNode's default
            ' flag.
            Dim h As FolderNode = DirectCast(nd.Nodes(0), FolderNode)
            If h.SubFolder = FolderNode.Added.No Then
                For Each ndChild As FolderNode In nd.Nodes
                    ndChild.SubFolder = FolderNode.Added.Yes
                    AddNodes(ndChild, Recursive.No)
                Next ndChild
            End If
        End If

    End Sub


    'ノードのフルパスを取得する
    Private Function GetPath(ByVal nd As TreeNode) As String
        ' The root node's text is the drive, e.g. C:\, and Combine joins each level beneath it:
        ' Work under it gives C:\Work, and Sub under that gives C:\Work\Sub.
        If nd.Parent Is Nothing Then Return nd.Text
        Return IO.Path.Combine(GetPath(nd.Parent), nd.Text)
    End Function


    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Dim s1 As String, s2 As String

        ' An exception raised inside FAILHIRAKU, such as GetFiles being refused, lands in this
        ' handler and skips the rest of that listing.
        On Error Resume Next

        ListBox1.Items.Clear()

        THEPATH = GetPath(TreeView1.SelectedNode)

        JIKAZU = Len(THEPATH)

        ' Removes a doubled separator right after the drive letter: C:\\Work (8 characters) keeps
        ' Left 2, C:, and Right 5, \Work, giving C:\Work.
        If Mid(THEPATH, 3, 2) = "\\" Then
            s1 = Strings.Left(THEPATH, 2)
            s2 = Strings.Right(THEPATH, JIKAZU - 3)
            THEPATH = s1 + s2
        End If

        StatusBar1.Panels(0).Text = "フルパス= " & THEPATH

        FAILHIRAKU()

        On Error GoTo 0

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TreeView1.CollapseAll()
    End Sub

    Private Sub FAILHIRAKU()

        ListBox1.Items.Clear()
        KAUNT = 0
        JIKAZU = 0


        ' GetFiles returns full paths, and only files of this folder, not of its subfolders.
        For Each strFile In IO.Directory.GetFiles(THEPATH)

            ' Rows start at 1 so that the later loops and the Excel row numbers line up with MOTO.
            KAUNT = KAUNT + 1
            JIKAZU = Len(Trim(THEPATH))
            JIKAZUB = Len(strFile)
            ' Drops the drive root, e.g. its three characters C:\. E.g. C:\Work\a.dwg (13 chars)
            ' becomes Work\a.dwg, and C:\a.dwg in the root becomes a.dwg.
            strFile = Strings.Right(strFile, JIKAZUB - Len(TreeView1.Nodes(0).Text))
            MOTO(KAUNT) = strFile

            ' The raw paths are shown at once and, when the folder has files, replaced by
            ' LISTHYOUJI further down.
            ListBox1.Items.Add(strFile)
            strFile = ""
        Next strFile

        ' On an empty folder, KAUNT 0 hides whatever MOTO and FLNAME still hold from earlier
        ' folders. Successive empty folders alternate between the plain message and the same
        ' message under a blank line.
        If KAUNT = 0 Then

            ListBox1.Items.Clear()

            If CHAN = 0 Then

                ListBox1.Items.Add("ファイルがありません。")
                CHAN = 1
            ElseIf CHAN = 1 Then
                ListBox1.Items.Add("")
                ListBox1.Items.Add("ファイルがありません。")
                CHAN = 0
            End If


        Else

            ' The formatting step must come before KAKUCHO, which trims the names freshly copied
            ' into FLNAME.
            If RadioButton1.Checked = True Then

                FNAMEONLY()


            End If

            If RadioButton2.Checked = True Then

                FULLPASS()


            End If

            If CheckBox2.Checked = True Then

                KAKUCHO()
            End If

            LISTHYOUJI()

        End If
    End Sub

    ''' <summary>
    ''' Checked is not tested here, so this also runs when the button is being unchecked;
    ''' RadioButton2's handler does test it.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        FNAMEONLY()
        If CheckBox2.Checked Then KAKUCHO()
        LISTHYOUJI()

    End Sub
    Private Sub FNAMEONLY()

        ' This local MIGI hides the field of the same name and starts at 0.
        Dim MIGI As Integer

        JIKAZU = 0


        For nn = 1 To KAUNT

            If KAUNT = 0 Then
                Exit Sub
            End If

            JIKAZU = Len(MOTO(nn))
            nx = JIKAZU
            ' Scans from the right for the last separator: Work\a.dwg (10 characters) finds it at
            ' 5 and keeps Right 5, a.dwg.
            Do While nx >= 1
                If Mid$(MOTO(nn), nx, 1) = IO.Path.DirectorySeparatorChar Then
                    MIGI = nx
                    Exit Do
                Else
                    nx = nx - 1
                End If
            Loop

            FLNAME(nn, 1) = Strings.Right(MOTO(nn), JIKAZU - MIGI)
        Next nn
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            FULLPASS()
            If CheckBox2.Checked Then KAKUCHO()
            LISTHYOUJI()
        End If

    End Sub

    ''' <summary>
    ''' Copies the drive-relative paths unchanged, e.g. Work\a.dwg, with no drive root in front.
    ''' </summary>
    Private Sub FULLPASS()
        For nn = 1 To KAUNT
            FLNAME(nn, 1) = MOTO(nn)
        Next nn
    End Sub


    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

        ' Checking trims the names already in FLNAME, which the radio handlers and FAILHIRAKU
        ' leave freshly built from MOTO.
        If CheckBox2.Checked = True Then

            KAKUCHO()

            LISTHYOUJI()
        Else
            ' Unticked, the names are rebuilt from MOTO with their extensions.
            If RadioButton1.Checked = True Then FNAMEONLY()
            If RadioButton2.Checked = True Then FULLPASS()
            LISTHYOUJI()
        End If
    End Sub
    ''' <summary>
    ''' Removes only extensions of exactly three characters: a.dwg (5 characters) has the dot at
    ''' position 2, so Left 1 gives a. b.xlsx keeps its extension, and names shorter than 5
    ''' characters are left alone. Because it works in place, callers rebuild FLNAME before calling
    ''' it again.
    ''' </summary>
    Private Sub KAKUCHO()

        Dim KARI As String

        For nn = 1 To KAUNT

            JIKAZU = Len(FLNAME(nn, 1))

            If JIKAZU >= 5 Then

                KARI = Mid$(FLNAME(nn, 1), JIKAZU - 3, 1)

                If KARI = "." Then

                    FLNAME(nn, 1) = Strings.Left(FLNAME(nn, 1), JIKAZU - 4)

                End If
            End If

        Next nn
    End Sub

    ''' <summary>
    ''' Shows FLNAME rows 1 to KAUNT, replacing whatever the list held.
    ''' </summary>
    Private Sub LISTHYOUJI()

        ListBox1.Items.Clear()

        For nn = 1 To KAUNT
            ListBox1.Items.Add(FLNAME(nn, 1))
        Next nn

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error GoTo ERRH

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim xlApp As Excel.Application
        Dim xlBook As Excel.Workbook
        Dim xlSheet As Excel.Worksheet

        ' Excel is started through COM with CreateObject; if it cannot start or a sheet call
        ' fails, ERRH restores the cursor and reports the error.
        xlApp = CType(CreateObject("Excel.Application"), Excel.Application)
        xlBook = xlApp.Workbooks.Add

        xlSheet = CType(xlBook.Worksheets(1), Excel.Worksheet)

        ' Writes FLNAME as currently formatted, so the sheet matches the list: entry n goes to row
        ' n, column A. With KAUNT 0 the sheet stays empty.
        For ny = 1 To KAUNT
            xlSheet.Cells(ny, 1) = FLNAME(ny, 1)
        Next ny

        '動作終了
        xlSheet.Application.Visible = True

        Me.Cursor = System.Windows.Forms.Cursors.Default

        Exit Sub

ERRH:
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opacity = 0.7
        MsgBox("編集後・エクセルへ出力でエラーが発生しました。", MsgBoxStyle.Critical)
        Me.Opacity = 1
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, MenuItem9.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing through Button3, MenuItem9 or the window itself passes through this prompt, and
    ''' answering No sets Cancel so the form stays open.
    ''' </summary>
    Private Sub Form10_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Dim response As Short
        Me.Opacity = 0.7
        response = MsgBox("終了しますか？", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "終了確認")      ' YesNo定数を指定する。
        If response = MsgBoxResult.Yes Then       ' 「はい」をクリックした時
            Me.Opacity = 1

        Else     ' 「いいえ」をクリックした時
            Me.Opacity = 1
            e.Cancel = True
        End If
    End Sub

    Private Sub TreeView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TreeView1.DoubleClick
        Label1.Text = "「+」又はフォルダをクリック"
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        ' Dims the form while the modal box is open and restores full opacity once it is
        ' dismissed, as the error and closing boxes also do.
        Me.Opacity = 0.7

        MsgBox("DXF to EXCEL" & vbCrLf & vbCrLf & "DXFの表形式データをエクセルに変換します。" & vbCrLf & vbCrLf & "又は図面内の文字データをエクセルに変換します。" & vbCrLf & vbCrLf & "部屋名称だけを選択してエクセルに変換します。" & vbCrLf & vbCrLf & "随時バージョンアップしています" & vbCrLf & vbCrLf & "最新版は当社ホームページより" & vbCrLf & vbCrLf & "バージョン　Ver-3.0", MsgBoxStyle.Information, "バージョン")
        Me.Opacity = 1

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        Me.Opacity = 0.7

        MsgBox("本ソフトについての問い合わせは" & vbCrLf & vbCrLf & "下記までご連絡ください。" & vbCrLf & vbCrLf & "携帯電話 : ０００－００００－００００" & vbCrLf & vbCrLf & "メール : info@sample-densetsu.example" & vbCrLf & vbCrLf & "担当：山　田", MsgBoxStyle.Information, "サポート")
        Me.Opacity = 1

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        Me.Opacity = 0.7

        MsgBox("サンプル電設有限会社" & vbCrLf & vbCrLf & "当社は電気設備工事の設計図" & vbCrLf & vbCrLf & "施工図作成専門の会社です。" & vbCrLf & vbCrLf & "図面１枚から作成致します。" & vbCrLf & vbCrLf & "ホームページ http://www.sample-densetsu.example" & vbCrLf & vbCrLf & "担当：山　田 000-000-0000", MsgBoxStyle.Information, "会社案内")
        Me.Opacity = 1

    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Mirrors the check box onto the tree, showing or hiding a check box on every node.
        TreeView1.CheckBoxes = CheckBox3.Checked
    End Sub

    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        ' Each menu toggle flips its own check mark and copies it onto a TreeView property, never
        ' reading the TreeView, so the marks set in Form10_Load must match the tree's starting
        ' state.
        If MenuItem19.Checked = False Then
            MenuItem19.Checked = True
            TreeView1.HotTracking = True
        ElseIf MenuItem19.Checked = True Then
            MenuItem19.Checked = False
            TreeView1.HotTracking = False
        End If
    End Sub

    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        If MenuItem12.Checked = False Then
            MenuItem12.Checked = True
            TreeView1.HideSelection = True
        ElseIf MenuItem12.Checked = True Then
            MenuItem12.Checked = False
            TreeView1.HideSelection = False
        End If
    End Sub

    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        If MenuItem15.Checked = False Then
            MenuItem15.Checked = True
            TreeView1.ShowPlusMinus = True
        ElseIf MenuItem15.Checked = True Then
            MenuItem15.Checked = False
            TreeView1.ShowPlusMinus = False
        End If

    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        If MenuItem13.Checked = False Then
            MenuItem13.Checked = True
            TreeView1.ShowRootLines = True
        ElseIf MenuItem13.Checked = True Then
            MenuItem13.Checked = False
            TreeView1.ShowRootLines = False
        End If
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        If MenuItem14.Checked = False Then
            MenuItem14.Checked = True
            TreeView1.ShowLines = True
        ElseIf MenuItem14.Checked = True Then
            MenuItem14.Checked = False
            TreeView1.ShowLines = False
        End If

    End Sub

End Class
