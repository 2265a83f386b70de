''' <summary>
''' Builds one read-only view of the verse list in winKen.ListBox3, then selects and scrolls to the
''' text in strDt. mkBwS is set to 1 while the window is open and reset to 0 when it closes. Each
''' resize saves the window size to an ini file, and menu items select all text or copy the
''' selection.
''' </summary>
Public Class frm聖書ウインドウS

    '***************************************
    '聖書ウインドウ――ライトボックス2
    '***************************************

    Private Sub frm聖書ウインドウS_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        mkBwS = 0

    End Sub

    Private Sub frm聖書ウインドウS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        mkBwS = 1
        TextBox1.Font = JpnFont       '表示フォントの設定
        Me.Text = Jbk(zBkN) + Space(1) + "<" + CpN.ToString + "> 章"
        TextBox1.Text = ""
        n = winKen.ListBox3.Items.Count
        BOX = ""
        For i = 1 To n
            Dt = winKen.ListBox3.Items(i - 1)
            ' Each list item holds fields separated by Tb: the first field is skipped, then
            ' chapter, verse and text. For example "x{Tb}3{Tb}16{Tb}text" becomes " 3:16 text".
            L1 = InStr(Dt, Tb, CompareMethod.Text)
            L2 = InStr(L1 + 1, Dt, Tb, CompareMethod.Text)
            L3 = InStr(L2 + 1, Dt, Tb, CompareMethod.Text)

            Dim Cp = Mid(Dt, L1 + 1, L2 - L1 - 1)
            Dim Vs = Mid(Dt, L2 + 1, L3 - L2 - 1)
            ' Items whose verse is "0" are shown as bare text with no chapter:verse prefix.
            If Vs = "0" Then
                Data = Strings.Right(Dt, Len(Dt) - L3) + vbCrLf
            Else
                Data = Space(1) + Cp + ":" + Vs + Space(1) + Strings.Right(Dt, Len(Dt) - L3) + vbCrLf
            End If
            BOX = BOX + Data
        Next i
        TextBox1.Text = BOX

        ' InStr is 1-based, so 1 is subtracted to get the 0-based SelectionStart.
        L = InStr(TextBox1.Text, strDt, CompareMethod.Text)
        TextBox1.SelectionStart = L - 1
        TextBox1.SelectionLength = Len(strDt)
        TextBox1.Focus()
        TextBox1.ScrollToCaret()

    End Sub

    '*************************************
    '聖書ウインドウのサイズ変更
    '*************************************
    Private Sub frm聖書ウインドウS_ResizeEnd(sender As Object, e As System.EventArgs) Handles MyBase.ResizeEnd

        Cursor.Current = Cursors.WaitCursor
        WinW_ = Me.Width
        WinH_ = Me.Height
        ' Width and height are written one per line, and the file is overwritten on each resize.
        Dim bwSize As String = My.Application.Info.DirectoryPath & "\temp\MyBwSize.ini"
        fileNo = FreeFile()
        FileOpen(fileNo, bwSize, OpenMode.Output)
        Print(fileNo, WinW_.ToString & vbCrLf)
        Print(fileNo, WinH_.ToString & vbCrLf)
        FileClose(fileNo)    'ファイルを閉じます

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub TextBox1_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub すべてを選択ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles すべてを選択ToolStripMenuItem.Click

        TextBox1.SelectAll()

    End Sub

    Private Sub 選択範囲コピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択範囲コピーToolStripMenuItem.Click

        ' With nothing selected, only a message is shown and the clipboard is left unchanged.
        If Len(TextBox1.SelectedText) = 0 Then
            MsgBox("コピー範囲が指定されていません。", vbInformation, jcbr)
        Else
            ' クリップボードをクリアする
            My.Computer.Clipboard.Clear()
            ' The window title (book and chapter) is put before the copied text.
            Dt = Me.Text + vbCrLf + TextBox1.SelectedText + vbCrLf
            My.Computer.Clipboard.SetText(Dt, TextDataFormat.Text)
            MsgBox("続編情報をコピーしました。", vbInformation, jcbr)
        End If

    End Sub
End Class
