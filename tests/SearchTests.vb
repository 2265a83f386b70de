''' <summary>
''' Drives the search window through the program's menu and checks its hit lists, counts, colour
''' marking, messages and copies. Search starts the program and opens the window. It sets the AND,
''' OR and exact-match controls from a mode string, fills the first term and, for AND or OR only,
''' the matching second box, then clicks the search button. Hits reads the result list as reference
''' strings. Marked finds the nth occurrence of a term in the verse box, asserts that it is bold and
''' returns its colour. Each test body runs through OnUI on the shared UI thread with fresh data and
''' an empty Boxes list.
''' </summary>
Public Class SearchTests

    ''' <summary>Starts the program, opens the search window from its menu and runs a search.</summary>
    Private Shared Function Search(term As String, Optional second As String = "", Optional mode As String = "一語") As frmZ語句検索
        Start()
        Main.語句検索ToolStripMenuItem.PerformClick()
        Dim window As frmZ語句検索 = Open(Of frmZ語句検索)()
        window.RadioButton1.Checked = (mode = "AND")
        window.RadioButton2.Checked = (mode = "OR")
        window.CheckKan.Checked = (mode = "完全一致")
        window.TextBox1.Text = term
        If mode = "AND" Then window.TextBox2.Text = second
        If mode = "OR" Then window.TextBox3.Text = second
        window.Button1.PerformClick()
        Return window
    End Function

    Private Shared Function Hits(window As frmZ語句検索) As String()
        Return window.CheckedListBox1.Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>The colour of the first character of the nth occurrence of text, which must be bold.</summary>
    Private Shared Function Marked(box As RichTextBox, text As String, nth As Integer) As Color
        Dim at As Integer = -1
        For k As Integer = 0 To nth
            at = box.Text.IndexOf(text, at + 1)
        Next
        box.Select(at, 1)
        Assert.True(box.SelectionFont.Bold)
        Return box.SelectionColor
    End Function

    <Fact>
    Public Sub OneWordSearchListsTheHitsAndMarksEachOccurrence()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("同胞")
                 Assert.Equal({"Tob 2:1", "2Ma 1:1"}, Hits(window))
                 Assert.Equal("""同胞"" 2節", window.Label6.Text)

                 window.CheckedListBox1.SelectedIndex = 1
                 Assert.Equal("エルサレムとユダヤの同胞から、エジプトにいる同胞へ挨拶を送る。", window.RichTextBox1.Text)
                 Assert.Equal(Color.Red, Marked(window.RichTextBox1, "同胞", 0))
                 Assert.Equal(Color.Red, Marked(window.RichTextBox1, "同胞", 1))
                 Assert.Equal("マカバイ記二", window.ToolTip1.ToolTipTitle)
                 Assert.Equal("2 Maccabees", window.ToolTip1.GetToolTip(window.CheckedListBox1))

                 ' With the search box emptied, the verse shown next has nothing marked.
                 window.TextBox1.Text = ""
                 window.CheckedListBox1.SelectedIndex = 0
                 window.RichTextBox1.Select(window.RichTextBox1.Text.IndexOf("同胞"), 2)
                 Assert.False(window.RichTextBox1.SelectionFont.Bold)
             End Sub)
    End Sub

    <Theory>
    <InlineData("", "検索する文字列を入力してください。")>
    <InlineData("の", "ひらかな/カタカナの一文字の検索はできません。")>
    <InlineData("ア", "ひらかな/カタカナの一文字の検索はできません。")>
    <InlineData("天国", "文字列 ""天国""はありません。")>
    <InlineData("トビトの目", "文字列 ""トビトの目""はありません。")>
    Public Sub SearchWithoutHitsSaysWhy(term As String, message As String)
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search(term)
                 Assert.Equal({message}, Boxes)
                 Assert.Empty(Hits(window))
             End Sub)
    End Sub

    <Fact>
    Public Sub CheckersTellKanaAndKanji()
        OnUI(Sub()
                 For Each c As String In {"", "あ", "ア", "主", "々", "A", "、"}
                     b = c
                     b_Checker()
                     b_Checker2()
                     Assert.Equal(c = "あ", vHiraKana)
                     Assert.Equal(c = "ア", vKataKana)
                     Assert.Equal(c = "ア", vKataKana2)
                     Assert.Equal(c = "主" Or c = "々", vKanji)
                     Assert.Equal(vKanji, vKanji2)
                 Next
             End Sub)
    End Sub

    <Theory>
    <InlineData("主", "Wis 1:2", "Tob 2:3")>
    <InlineData("ユダ", "Jdt 2:1", "Jdt 1:2")>
    Public Sub ExactMatchDropsATermInsideAWordOfItsKind(term As String, kept As String, dropped As String)
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search(term, mode:="完全一致")
                 Assert.Contains(kept, Hits(window))
                 Assert.DoesNotContain(dropped, Hits(window))
             End Sub)
    End Sub

    <Fact>
    Public Sub AndSearchKeepsRowsWithBothTermsAndMarksTheSecondInBlue()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("主", "エルサレム", "AND")
                 Assert.Equal({"1Es 1:1"}, Hits(window))
                 Assert.Equal("""主"" AND エルサレム 1節", window.Label6.Text)
                 Assert.Equal(Color.Red, Marked(window.RichTextBox1, "主", 0))
                 Assert.Equal(Color.Blue, Marked(window.RichTextBox1, "エルサレム", 0))
             End Sub)
    End Sub

    <Fact>
    Public Sub OrSearchKeepsRowsWithEitherTerm()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("ニネベ", "バビロン", "OR")
                 Assert.Equal({"Tob 1:3", "Jdt 1:1", "Bar 1:1", "Sus 1:1", "Bel 1:1"}, Hits(window))
                 Assert.Equal(Color.Red, Marked(window.RichTextBox1, "ニネベ", 0))
                 window.CheckedListBox1.SelectedIndex = 2
                 Assert.Equal(Color.Blue, Marked(window.RichTextBox1, "バビロン", 0))

                 ' Switching to AND clears the OR box: the verse shown next marks the first term alone.
                 window.RadioButton1.Checked = True
                 window.CheckedListBox1.SelectedIndex = 1
                 Assert.Equal(Color.Red, Marked(window.RichTextBox1, "ニネベ", 0))
             End Sub)
    End Sub

    <Theory>
    <InlineData("AND", "AND 検索する文字列を入力してください。")>
    <InlineData("OR", "OR 検索する文字列を入力してください。")>
    Public Sub EmptySecondTermIsAsked(mode As String, message As String)
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("主", "", mode)
                 Assert.Equal({message}, Boxes)
                 Assert.Empty(Hits(window))
             End Sub)
    End Sub

    <Fact>
    Public Sub CheckAllAndUncheckAll()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("神")
                 window.Button8.PerformClick()
                 Assert.Equal(window.CheckedListBox1.Items.Count, window.CheckedListBox1.CheckedItems.Count)
                 window.Button9.PerformClick()
                 Assert.Empty(window.CheckedListBox1.CheckedItems)
             End Sub)
    End Sub

    <Fact>
    Public Sub CopyIsRefusedInTrialAndAsksForCheckedVerses()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("同胞")
                 window.Button8.PerformClick()
                 window.Button10.PerformClick()
                 OppTry = False
                 window.Button9.PerformClick()
                 window.Button10.PerformClick()
                 Assert.Equal({"試用起動では、情報をコピーすることはできません。", "コピーする箇所が設定されていません。"}, Boxes)
             End Sub)
    End Sub

    <Fact>
    Public Sub RegisteredCopyPutsTheCheckedVersesUnderTheSearchAsRtf()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("同胞")
                 OppTry = False
                 window.CheckedListBox1.SetItemChecked(1, True)
                 window.Button10.PerformClick()
                 ' Mono's RichTextBox writes characters above U+00FF into RTF in a form it reads back wrongly, so
                 ' the verse's Japanese text does not survive the copy here; its reference and layout do.
                 Dim rtf As String = Clipboard.GetText(TextDataFormat.Rtf)
                 Assert.Equal(window.RichCopy2.Rtf, rtf)
                 Dim lines As String() = window.RichCopy2.Lines
                 Assert.Equal({"新共同訳旧約続編　[検索文字列]　""同胞"" 2節", "*******"}, lines.Take(2))
                 Assert.StartsWith("2Ma 1:1 ", lines(2))
                 Assert.Equal({"*******"}, lines.Skip(3))
                 Assert.Contains("\red255\green0\blue0", rtf)
                 Assert.Equal({"情報をRTF(色分け)コピーしました。"}, Boxes)

                 ' With the search box emptied, the copy marks nothing.
                 window.TextBox1.Text = ""
                 window.Button10.PerformClick()
                 Assert.DoesNotContain("\red255\green0\blue0", Clipboard.GetText(TextDataFormat.Rtf))
                 Assert.Equal({"情報をRTF(色分け)コピーしました。", "情報をRTF(色分け)コピーしました。"}, Boxes)
             End Sub)
    End Sub

    <Fact>
    Public Sub ChapterViewOpensOneWindowOnTheVerse()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("祭司")
                 window.CheckedListBox1.SelectedIndex = 1
                 window.続編章表示ToolStripMenuItem.PerformClick()
                 window.CheckedListBox1.SelectedIndex = 0
                 window.続編章表示ToolStripMenuItem.PerformClick()
                 Dim chapter As frm聖書ウインドウS = Open(Of frm聖書ウインドウS)()
                 Assert.Equal("マカバイ記一 <2> 章", chapter.Text)
                 Assert.Equal("2:1", chapter.TextBox1.SelectedText)
                 Assert.StartsWith("マタティアの決意", chapter.TextBox1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub KanjiListCollectsTheKanjiRunsOnce()
        OnUI(Sub()
                 Dim window As frmZ語句検索 = Search("神殿")
                 window.Button2.PerformClick()
                 Dim words As String() = window.ListBox2.Items.Cast(Of String).ToArray()
                 Assert.Contains("過越祭", words)
                 Assert.Contains("神殿", words)
                 Assert.Contains("主", window.ListBox1.Items.Cast(Of String))
                 Assert.Equal(words.Distinct(), words)
                 Assert.True(window.ListBox1.Items.Count > words.Length)
                 Assert.DoesNotContain("警告", words)
             End Sub)
    End Sub

End Class
