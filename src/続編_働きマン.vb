''' <summary>
''' A form whose buttons run lookups and one-off maintenance against Access databases through shared
''' module-level state: the table file in FileName1, the SQL in Data, the recordset rs and the
''' counters n and i. Button2 fills the Ebk, Ebka, Jbk and Jbka arrays from the book table. Button1,
''' Button3 and BOOK_Click read those arrays, so Button2 has to run first for them to show names.
''' Button5 rewrites the book, chapter and verse columns of every Skdz row from that row's cvc code.
''' The other buttons open separate windows.
''' </summary>
Public Class 続編_働きマン

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'CVC 検索
        strCVC = "01001002"
        ' A cvc code packs a 2-digit book, a 3-digit chapter and a 3-digit verse, so "01001002"
        ' splits into "01", "001" and "002".
        Dim strBk, strCh, strVs As String
        strBk = Strings.Left(strCVC, 2)
        strCh = Mid(strCVC, 3, 3)
        strVs = Strings.Right(strCVC, 3)
        FileName1 = "AppBibleDb.mdb"
        Data = "Select * From Skdz Where cvc = """ + strCVC + """"
        Call UseDb()
        rs.Open(f)
        n = rs.RecordCount
        ' The book number indexes Jbk, which Button2 fills, so "01" picks Jbk(1).
        i = CInt(strBk)
        ' When no row matches, nothing is shown.
        If n = 0 Then
        Else
            Dt = rs.Fields("text").Value.ToString
            MsgBox(Jbk(i) + "," + Dt)
        End If
        rs.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        '続編E略号設定
        FileName1 = "AppTableDb.mdb"
        Data = "select * From 続編表 Where ID > 0"
        Call UseDb()

        rs.Open(f)
        n = rs.RecordCount

        ListBox1.Items.Clear()
        ' The arrays start at 1 so that an index equals the book number used in cvc codes.
        For i = 1 To n
            Ebk(i) = rs.Fields("Ebook").Value.ToString
            Ebka(i) = rs.Fields("Eabb").Value.ToString
            Jbk(i) = rs.Fields("書名").Value.ToString
            Jbka(i) = rs.Fields("略号").Value.ToString
            Dt = Jbk(i) + "," + Jbka(i) + "," + Ebka(i) + "," + Ebk(i)
            ListBox1.Items.Add(Dt)
            rs.MoveNext()
        Next i
        rs.Close()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        '書名の設定
        BOOK.Items.Clear()
        ' Only the first fifteen short names are listed, in table order, so list position plus one
        ' maps back to the array index.
        For i = 1 To 15
            BOOK.Items.Add(Jbka(i))
        Next
        BOOK.Text = Jbka(1)

    End Sub

    Private Sub BOOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BOOK.Click

        ' SelectedIndex counts from 0 while the arrays count from 1.
        i = BOOK.SelectedIndex + 1
        ' Switching Active off and back on hides any tooltip already showing before the new text
        ' is set.
        ToolTip1.Active = False
        ToolTip1.Active = True
        ToolTip1.ToolTipTitle = "旧約続編"
        ToolTip1.SetToolTip(BOOK, Jbk(i) + Chr(13) + Chr(10) + Ebk(i))

    End Sub

    Private Sub BOOK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOOK.SelectedIndexChanged
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        winTree.Show()

    End Sub

    Private Sub 続編_働きマン_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click


        'strBKnの作成　AppBibleDb
        Cursor.Current = Cursors.WaitCursor

        ProgressBar1.Maximum = 6495 : ProgressBar1.Minimum = 0
        ' Each ID gets its own connection and recordset, and both are closed before the next pass.
        For i = 1 To 6495
            ProgressBar1.Value = i
            Data = "select * From Skdz Where ID =" + i.ToString
            v = PassW1 '一般設定
            FileLoc1 = My.Application.Info.DirectoryPath + "\db\AppBibleDb.mdb"
            With cNn1 '変数.Db
                .Provider = "Microsoft.Jet.OLEDB.4.0"
                v = FileLoc1 : .Properties("Data Source").Value = v
                v = PassW1 : .Properties("Jet OLEDB:Database Password").Value = v
                .Open()
            End With
            ' A dynamic cursor with optimistic locking lets Update write the fields back.
            With rs : .CursorType = ADODB.CursorTypeEnum.adOpenDynamic : .LockType = ADODB.LockTypeEnum.adLockOptimistic
                .Open(Data, cNn1)
            End With
            ' For cvc "01001002", strBKn becomes "01", Cp becomes 1 and Vs becomes 2, because CInt
            ' drops the leading zeros.
            Dt1 = rs.Fields("cvc").Value.ToString
            Dt = Strings.Left(rs.Fields("cvc").Value.ToString, 2)
            With rs
                .Fields("strBKn").Value = Dt
                .Fields("Cp").Value = CInt(Mid(Dt1, 3, 3))
                .Fields("Vs").Value = CInt(Strings.Right(Dt1, 3))
                .Update()
            End With
            rs.MoveNext()
            rs.Close()
            cNn1.Close()
        Next
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        'Tree表示 小見出し
        winTreeK.Show()

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        ' 語句検索
        winKen.Show()

    End Sub

End Class
