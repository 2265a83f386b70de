' Builds a text view of a chapter from the rows in winTreeK.ListBox2, highlights the first
' occurrence of strDtKomidashi, and lets the user copy the selection or send it to a new search
' window. Load and FormClosed raise and lower the shared counter PanBk, and the parent's close-all
' menu item is enabled or disabled along with it. ResizeEnd saves the window size to an ini file.
' The select and copy commands are blocked while OppTry is set.
Option Compare Text

Public Class frm汎用聖書ウインドウK

    Private Sub frm汎用聖書ウインドウK_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clamping at zero stops the counter going negative if closes outnumber loads; the
        ' close-all item is disabled once it reaches zero.
        PanBk = PanBk - 1 : If PanBk < 0 Then PanBk = 0
        If PanBk = 0 Then StartMDI続編.全閉ToolStripMenuItem.Enabled = False
    End Sub

    Private Sub frm汎用聖書ウインドウK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        PanBk = PanBk + 1 : StartMDI続編.全閉ToolStripMenuItem.Enabled = True
        TextBox1.Font = JpnFont
        ' The caption is the book name from Jbk at index zBkN plus the chapter CpN, and the copy
        ' command reuses it as a header.
        Text = Jbk(zBkN) & Space(1) & "<" & CpN.ToString + "> 章"
        TextBox1.Text = ""
        '-------------------------------------
        n = winTreeK.ListBox2.Items.Count
        BOX = ""
        ' Each row needs at least three Tb separators: chapter after the first, verse after the
        ' second, and text after the third, so "x{Tb}3{Tb}5{Tb}abc" becomes " 3:5 abc".
        For i = 1 To n
            Dt = winTreeK.ListBox2.Items.Item(i - 1)
            L1 = InStr(Dt, Tb)
            L2 = InStr(L1 + 1, Dt, Tb)
            L3 = InStr(L2 + 1, Dt, Tb)
            Dim Cp, Vs As String
            Cp = Mid(Dt, L1 + 1, L2 - L1 - 1)
            Vs = Mid(Dt, L2 + 1, L3 - L2 - 1)
            ' A verse of "0" is output as its text alone, with no chapter:verse prefix.
            If Vs = "0" Then
                Data = Microsoft.VisualBasic.Right(Dt, Len(Dt) - L3) & vbCrLf
            Else
                Data = Space(1) & Cp & ":" & Vs & Space(1) & Microsoft.VisualBasic.Right(Dt, Len(Dt) - L3) & vbCrLf
            End If
            BOX = BOX & Data
        Next
        ' The box is assigned once, after the whole string is built, rather than appended to on
        ' every row.
        TextBox1.Text = BOX
        '------------------------------------------
        If strDtKomidashi = "" Then Exit Sub
        '語句の先頭へ
        L = InStr(TextBox1.Text, strDtKomidashi)
        ' InStr is 1-based and gives 0 when there is no match, and Option Compare Text makes the
        ' match ignore case; SelectionStart is 0-based, hence L - 1.
        If L = 0 Then Exit Sub
        TextBox1.SelectionStart = L - 1
        TextBox1.SelectionLength = Len(strDtKomidashi)
        'スクロールする
        TextBox1.ScrollToCaret()
    End Sub

    Private Sub frm汎用聖書ウインドウK_ResizeEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Cursor.Current = Cursors.WaitCursor
        ' Width and height are written as two lines, width first, and each resize overwrites the
        ' file.
        WinW_ = Me.Width
        WinH_ = Me.Height
        Dim fileW As String = My.Application.Info.DirectoryPath & "\temp\MyBwSize.ini"
        fileNo = FreeFile()
        FileOpen(fileNo, fileW, OpenMode.Output)
        Print(fileNo, WinW_.ToString + vbCrLf)
        Print(fileNo, WinH_.ToString + vbCrLf)
        FileClose(fileNo)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub すべてを選択ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles すべてを選択ToolStripMenuItem.Click
        ' In trial mode, select-all is refused so the text cannot be gathered for copying.
        If OppTry = True Then
            MsgBox("試用起動では、情報のコピーをすることはできません。", vbInformation, jcbr)
            Exit Sub
        End If
        TextBox1.SelectAll()
    End Sub

    Private Sub 選択範囲コピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択範囲コピーToolStripMenuItem.Click
        If OppTry = True Then
            MsgBox("試用起動では、情報のコピーをすることはできません。", vbInformation, jcbr)
            Exit Sub
        End If
        If Len(TextBox1.SelectedText) = 0 Then
            MsgBox("コピー範囲が指定されていません。", MsgBoxStyle.Information, jcbr)
            Exit Sub
        End If

        My.Computer.Clipboard.Clear()
        ' Clipboard text is the window caption, then the selection, each ending in a line break.
        Dt = Text & vbCrLf & TextBox1.SelectedText & vbCrLf
        My.Computer.Clipboard.SetText(Dt, TextDataFormat.Text)
        MsgBox("続編情報をコピーしました。", MsgBoxStyle.Information, jcbr)
    End Sub

    Private Sub 選択文字列を検索画面に送るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択文字列を検索画面に送るToolStripMenuItem.Click
        sendDt = TextBox1.SelectedText

        ' An open search window (mkKen = 1) is closed and replaced with a fresh one at the
        ' parent's top-left, and the selection goes into its TextBox1 after Show.
        If mkKen = 1 Then
            winKen.Close()
        End If
        winKen = New frmZ語句検索
        winKen.MdiParent = StartMDI続編
        winKen.Location = New Point(0, 0)
        winKen.Show()
        winKen.TextBox1.Text = sendDt
    End Sub

End Class
