''' <summary>
''' Shows one chapter's lines, taken from the items of winTree.ListBox1, in a child window of
''' StartMDI続編, and lets the user select or copy text or send it to a new search window. Load
''' increments the shared counter PanB and enables the close-all menu item. FormClosed decrements
''' PanB and disables that item once it reaches zero. Resizing saves the window size to an ini file.
''' The select-all and copy commands do nothing but show a message while OppTry is True.
''' </summary>
Public Class frm汎用聖書ウインドウ
    Private Sub frm汎用聖書ウインドウ_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        PanB -= 1
        ' Clamping keeps extra close events from leaving the counter negative, which would keep
        ' the close-all item from being disabled again.
        If PanB < 0 Then PanB = 0
        If PanB = 0 Then
            StartMDI続編.全閉ToolStripMenuItem.Enabled = False
        End If
    End Sub
    Private Sub frm汎用聖書ウインドウ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        PanB += 1
        StartMDI続編.全閉ToolStripMenuItem.Enabled = True
        TextBox1.Font = JpnFont
        Me.Text = Jbk(zBkN) & Space(1) & "<" & CpN.ToString & "> 章"
        TextBox1.Text = ""
        n = winTree.ListBox1.Items.Count
        BOX = ""
        Dim Cp, Vs As String
        ' Each item holds fields split by Tb: the second field is the chapter, the third is the
        ' verse, and the text follows the third separator. For example, "x", Tb, "3", Tb, "5", Tb,
        ' "text" becomes " 3:5 text".
        For i = 1 To n
            Dt = winTree.ListBox1.Items.Item(i - 1)
            L1 = InStr(Dt, Tb, CompareMethod.Text)
            L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text)
            L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text)

            Cp = Mid(Dt, L1 + 1, L2 - L1 - 1)
            Vs = Mid(Dt, L2 + 1, L3 - L2 - 1)
            ' A verse of "0" is written as text alone, with no chapter:verse prefix.
            If Vs = "0" Then
                Data = Strings.Right(Dt, Len(Dt) - L3) & vbCrLf
            Else
                Data = Space(1) & Cp & ":" & Vs & Space(1) & Strings.Right(Dt, Len(Dt) - L3) & vbCrLf
            End If
            BOX = BOX & Data
        Next
        TextBox1.Text = BOX
    End Sub

    Private Sub frm汎用聖書ウインドウ_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Cursor.Current = Cursors.WaitCursor
        WinW_ = Me.Width
        WinH_ = Me.Height
        ' Output mode overwrites the file, so it holds only the latest width and then the height,
        ' each on its own line.
        Dim Ftxt As String = My.Application.Info.DirectoryPath & "\temp\MyBwSize.ini"
        fileNo = FreeFile()
        FileOpen(fileNo, Ftxt, OpenMode.Output)
        Print(fileNo, WinW_.ToString & vbCrLf)
        Print(fileNo, WinH_.ToString & vbCrLf)
        FileClose(fileNo)
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub すべてを選択ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles すべてを選択ToolStripMenuItem.Click
        If OppTry = True Then
            Dim mgSS = MsgBox("試用起動では、情報のコピーをすることはできません。", MsgBoxStyle.Information, jcbr)
            Exit Sub
        End If
        TextBox1.SelectAll()
    End Sub

    Private Sub 選択範囲コピーToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択範囲コピーToolStripMenuItem.Click
        If OppTry = True Then
            Dim mgSS = MsgBox("試用起動では、情報のコピーをすることはできません。", MsgBoxStyle.Information, jcbr)
            Exit Sub
        End If

        If Len(TextBox1.SelectedText) = 0 Then
            MsgBox("コピー範囲が指定されていません。", MsgBoxStyle.Information, jcbr)
            Exit Sub
        End If
        My.Computer.Clipboard.Clear()
        ' Putting the window title first makes the copied passage carry its book and chapter.
        Dt = Me.Text & vbCrLf & TextBox1.SelectedText & vbCrLf
        My.Computer.Clipboard.SetText(Dt, TextDataFormat.Text)
        MsgBox("続編情報をコピーしました。", MsgBoxStyle.Information, jcbr)
    End Sub

    Private Sub CMB2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMB2.Opening
    End Sub

    Private Sub 選択文字列を検索画面に送るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 選択文字列を検索画面に送るToolStripMenuItem.Click
        sendDt = TextBox1.SelectedText

        ' When mkKen is 1, the previous search window is closed before a new one is made.
        If mkKen = 1 Then winKen.Close()
        winKen = New frmZ語句検索
        winKen.MdiParent = StartMDI続編
        winKen.Location = New Point(0, 0)
        winKen.Show()
        ' The search box is filled after Show, so the new window opens holding the selection.
        winKen.TextBox1.Text = sendDt
    End Sub
End Class
