Imports System.IO

Public Class ReadingTests

    ''' <summary>
    ''' Book and chapter are 1-based. For example, book 4 chapter 2 selects Nodes("SKDZ").Nodes(3)
    ''' and then that node's Nodes(1). The reader returned is WinPanB(PanB), the program's array
    ''' entry for the newest chapter window.
    ''' </summary>
    Friend Shared Function OpenChapter(tree As frm続編書TreeView, book As Integer, chapter As Integer) As frm汎用聖書ウインドウ
        Dim bookNode As TreeNode = tree.TreeView1.Nodes("SKDZ").Nodes(book - 1)
        ' The book node is selected before its chapter node, just as a user would click it first.
        tree.TreeView1.SelectedNode = bookNode
        tree.TreeView1.SelectedNode = bookNode.Nodes(chapter - 1)
        Return WinPanB(PanB)
    End Function

    ''' <summary>
    ''' Starts the program with a trial count of 1 and opens the book tree from the main menu.
    ''' OpenChapter needs this tree.
    ''' </summary>
    Friend Shared Function BookTree() As frm続編書TreeView
        Start()
        Main.書章節から開くToolStripMenuItem.PerformClick()
        Return Open(Of frm続編書TreeView)()
    End Function

    ''' <summary>
    ''' Same as BookTree but opens the heading tree, whose chapter windows are the K reader type.
    ''' </summary>
    Private Shared Function HeadingTree() As frmTree小見出し
        Start()
        Main.小見出しから開くToolStripMenuItem.PerformClick()
        Return Open(Of frmTree小見出し)()
    End Function

    <Fact>
    Public Sub BookTreeOpensChapterWindowsThatCloseWithIt()
        OnUI(Sub()
                 Dim tree As frm続編書TreeView = BookTree()
                 Dim root As TreeNode = tree.TreeView1.Nodes("SKDZ")
                 ' The root lists fifteen books, with the last at index 14.
                 Assert.Equal(15, root.Nodes.Count)
                 Assert.Equal("マナセの祈り", root.Nodes(14).Text)

                 Dim first As frm汎用聖書ウインドウ = OpenChapter(tree, 1, 1)
                 ' Selecting the book node again after a chapter is open must keep its fourteen
                 ' chapter nodes.
                 tree.TreeView1.SelectedNode = root.Nodes(0)
                 Assert.Equal(14, root.Nodes(0).Nodes.Count)
                 Assert.Equal("Tob 1 章", root.Nodes(0).Nodes(0).Text)
                 Assert.Equal("トビト記 <1> 章", first.Text)
                 Assert.Equal({"トビトの若い日々", " 1:1 ナフタリ族のトビトは、若い時から主の道を歩んだ。"}, first.TextBox1.Lines.Take(2))
                 ' The first reader sits flush to the right of the tree at the top of the screen.
                 Assert.Equal(New Point(tree.Width, 0), first.Location)

                 Dim second As frm汎用聖書ウインドウ = OpenChapter(tree, 1, 2)
                 ' Each further reader is offset by 30 across and 60 down from the first.
                 Assert.Equal(New Point(tree.Width + 30, 60), second.Location)
                 Assert.True(Main.全閉ToolStripMenuItem.Enabled)

                 tree.Close()
                 ' Closing the tree disposes its readers and resets PanB to 0, and Close All is
                 ' disabled again.
                 Assert.True(first.IsDisposed And second.IsDisposed)
                 Assert.Equal(0, PanB)
                 Assert.False(Main.全閉ToolStripMenuItem.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub HeadingOpensItsChapterWithTheHeadingSelected()
        OnUI(Sub()
                 Dim tree As frmTree小見出し = HeadingTree()
                 Dim book As TreeNode = tree.TreeView1.Nodes("SKDZ").Nodes(0)
                 ' Going book, then root, then book again makes the last selection a real change,
                 ' so the tree's selection handler runs on the book once more before the heading
                 ' nodes are read.
                 tree.TreeView1.SelectedNode = book
                 tree.TreeView1.SelectedNode = tree.TreeView1.Nodes("SKDZ")
                 tree.TreeView1.SelectedNode = book
                 Assert.Equal({"トビトの若い日々", "トビトの目が見えなくなる"}, book.Nodes.Cast(Of TreeNode).Select(Function(node) node.Text))

                 ' Selecting a heading opens the chapter holding it with the heading text
                 ' selected, here chapter 2.
                 tree.TreeView1.SelectedNode = book.Nodes(1)
                 Dim reader As frm汎用聖書ウインドウK = Open(Of frm汎用聖書ウインドウK)()
                 Assert.Equal("トビト記 <2> 章", reader.Text)
                 Assert.Equal("トビトの目が見えなくなる", reader.TextBox1.SelectedText)
             End Sub)
    End Sub

    <Fact>
    Public Sub BookWithoutHeadingsSaysSoAndOpensItsChapterOne()
        OnUI(Sub()
                 Dim tree As frmTree小見出し = HeadingTree()
                 ' The second book has no headings. Selecting it shows one box and opens its
                 ' chapter 1 anyway.
                 tree.TreeView1.SelectedNode = tree.TreeView1.Nodes("SKDZ").Nodes(1)
                 Assert.Equal({"「ユディト記」には、「小見出し」がありません。"}, Boxes)
                 Dim reader As frm汎用聖書ウインドウK = Open(Of frm汎用聖書ウインドウK)()
                 Assert.Equal("ユディト記 <1> 章", reader.Text)
                 Assert.StartsWith(" 1:1 アッシリアの王ネブカドネツァルは", reader.TextBox1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub EachTreeMenuClosesTheOtherTree()
        OnUI(Sub()
                 Start()
                 Main.書章節から開くToolStripMenuItem.PerformClick()
                 Main.小見出しから開くToolStripMenuItem.PerformClick()
                 Assert.Empty(Application.OpenForms.OfType(Of frm続編書TreeView))
                 Open(Of frmTree小見出し)()
                 Main.書章節から開くToolStripMenuItem.PerformClick()
                 Assert.Empty(Application.OpenForms.OfType(Of frmTree小見出し))
                 Open(Of frm続編書TreeView)()
                 ' Each switch shows one box, in the order the menus were clicked.
                 Assert.Equal({"「小見出し」から開く機能へ移行します。", "「書章」から開く機能へ移行します。"}, Boxes)
             End Sub)
    End Sub

    <Fact>
    Public Sub ReaderRefusesSelectAllAndCopyInTrial()
        OnUI(Sub()
                 Dim tree As frmTree小見出し = HeadingTree()
                 tree.TreeView1.SelectedNode = tree.TreeView1.Nodes("SKDZ").Nodes(1)
                 Dim reader As frm汎用聖書ウインドウK = Open(Of frm汎用聖書ウインドウK)()
                 ' Clears any box shown while the reader opened, so only the two refusals below
                 ' are counted.
                 Boxes.Clear()
                 reader.すべてを選択ToolStripMenuItem.PerformClick()
                 reader.選択範囲コピーToolStripMenuItem.PerformClick()
                 ' In the trial run, select all is refused too, so nothing gets selected.
                 Assert.Equal(0, reader.TextBox1.SelectionLength)
                 Assert.Equal({"試用起動では、情報のコピーをすることはできません。", "試用起動では、情報のコピーをすることはできません。"}, Boxes)
             End Sub)
    End Sub

    <Fact>
    Public Sub RegisteredCopyPutsTheTitleAboveTheSelection()
        OnUI(Sub()
                 Dim reader As frm汎用聖書ウインドウ = OpenChapter(BookTree(), 1, 1)
                 ' With OppTry set to False, the copy commands run instead of being refused as in
                 ' the trial test above.
                 OppTry = False
                 reader.選択範囲コピーToolStripMenuItem.PerformClick()
                 ' Copying with nothing selected asks for a selection and puts nothing on the
                 ' clipboard.
                 Assert.Equal({"コピー範囲が指定されていません。"}, Boxes)

                 reader.すべてを選択ToolStripMenuItem.PerformClick()
                 reader.選択範囲コピーToolStripMenuItem.PerformClick()
                 ' The clipboard gets the window title, CrLf, the whole chapter text, then a final
                 ' CrLf.
                 Assert.Equal("トビト記 <1> 章" & vbCrLf & reader.TextBox1.Text & vbCrLf, Clipboard.GetText())
                 Assert.Equal("続編情報をコピーしました。", Boxes.Last())
             End Sub)
    End Sub

    <Fact>
    Public Sub ReaderSendsTheSelectionToTheSearch()
        OnUI(Sub()
                 Dim tree As frmTree小見出し = HeadingTree()
                 tree.TreeView1.SelectedNode = tree.TreeView1.Nodes("SKDZ").Nodes(1)
                 Dim reader As frm汎用聖書ウインドウK = Open(Of frm汎用聖書ウインドウK)()
                 ' Selects the three characters of the first ニネベ in the verse text.
                 reader.TextBox1.Select(reader.TextBox1.Text.IndexOf("ニネベ"), 3)
                 reader.選択文字列を検索画面に送るToolStripMenuItem.PerformClick()
                 Assert.Equal("ニネベ", Open(Of frmZ語句検索)().TextBox1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub CloseAllClosesEveryReaderWindow()
        OnUI(Sub()
                 Dim tree As frm続編書TreeView = BookTree()
                 ' Opens two readers, book 1 chapter 1 and book 4 chapter 2, from the same tree.
                 Dim readers = {OpenChapter(tree, 1, 1), OpenChapter(tree, 4, 2)}
                 Main.全閉ToolStripMenuItem.PerformClick()
                 Assert.True(readers.All(Function(reader) reader.IsDisposed))
                 Assert.False(Main.全閉ToolStripMenuItem.Enabled)
                 ' Close All closes only the readers and leaves the tree open.
                 Assert.False(tree.IsDisposed)
             End Sub)
    End Sub

    <Fact>
    Public Sub ResizedReaderSizeIsKeptAcrossARestart()
        OnUI(Sub()
                 Dim reader As frm汎用聖書ウインドウ = OpenChapter(BookTree(), 1, 1)
                 reader.Size = New Size(500, 420)
                 ' Setting Size in code does not raise ResizeEnd, so Raise calls the protected
                 ' OnResizeEnd that saves the size.
                 Raise(reader, "OnResizeEnd", EventArgs.Empty)
                 ' The size file holds the width on its first line and the height on its second.
                 Assert.Equal({"500", "420"}, File.ReadAllLines(Folder & "temp/MyBwSize.ini"))

                 ' Closing the main form and starting again through BookTree shows that the saved
                 ' size is read back for a new reader.
                 Main.Close()
                 Dim again As frm汎用聖書ウインドウ = OpenChapter(BookTree(), 1, 2)
                 Assert.Equal(New Size(500, 420), again.Size)
             End Sub)
    End Sub

    <Fact>
    Public Sub BookListShowsTheFifteenBooksAfterReading()
        OnUI(Sub()
                 OpenChapter(BookTree(), 1, 1)
                 Main.書名略号ToolStripMenuItem.PerformClick()
                 Dim grid As DataGridView = Open(Of frm続編_書名_略号一覧)().ZGrid
                 Assert.Equal(15, grid.Rows.Count)
                 ' Row 6 is the seventh book. Its cells hold the number, the Japanese name, a
                 ' short name and two Latin forms.
                 Assert.Equal({"7", "シラ書〔集会の書〕", "シラ", "Sir", "Sirach"}, grid.Rows(6).Cells.Cast(Of DataGridViewCell).Select(Function(cell) cell.Value))
             End Sub)
    End Sub

End Class
