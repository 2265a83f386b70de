''' <summary>
''' Lists every entry of the shared Jbk, Jbka, Ebka and Ebk arrays in ZGrid, one row per index with
''' the index itself in the first column. The grid has no sorting, no row headers and no blank
''' new-row line. mkZt is 1 while the form is loaded and goes back to 0 when it closes.
''' </summary>
Public Class frm続編_書名_略号一覧

    Private Sub frm続編_書名_略号一覧_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        mkZt = 0
    End Sub

    Private Sub frm続編_書名_略号一覧_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mkZt = 1
        Text = "旧約続編　書名・略号　一覧"
        Cursor.Current = Cursors.WaitCursor

        'データを設定する
        Dim Nd As Long = UBound(Jbk)
        ' Rows run from 1 to 15, matching the 1-based Jbk, Jbka, Ebka and Ebk arrays.
        For i = 1 To Nd
            ZGrid.Rows.Add(i.ToString, Jbk(i), Jbka(i), Ebka(i), Ebk(i))

        Next
        Me.ZGrid.RowHeadersVisible = False
        Me.ZGrid.AllowUserToAddRows = False

        Me.ZGrid.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.ZGrid.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.ZGrid.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.ZGrid.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.ZGrid.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        Cursor.Current = Cursors.Default
    End Sub

End Class
