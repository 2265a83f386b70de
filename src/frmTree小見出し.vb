' Lists 15 books as a tree and opens a reading window for a chosen book or section heading. Load
' builds one node per book under the "SKDZ" root. Selecting a book queries its heading rows (Vs =
' 0) and adds them as child nodes named by zero-padded ID. Selecting a heading finds its book and
' chapter, loads that whole chapter into ListBox2, and opens a new frm汎用聖書ウインドウK window. Open
' windows are tracked through WinPanBk and PanBk, and all of them are closed with this form.
Option Compare Text
Public Class frmTree小見出し
    Private Sub frmTree小見出し_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Sets mkTreeK to 0, the opposite of the 1 set in Load. Then it closes every window in
        ' WinPanBk slots 1 to PanBk and resets the count to 0.
        mkTreeK = 0
        If PanBk <> 0 Then
            Dim J As Integer
            For J = 1 To PanBk
                WinPanBk(J).Close()
            Next
            PanBk = 0
        End If
        StartMDI続編.全閉ToolStripMenuItem.Enabled = False
    End Sub
    Private Sub frmTree小見出し_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mkTreeK = 1
        Me.Text = "旧約続編を「小見出し」から開く"
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Book nodes are named Ebka(i), and their position under this root maps them to Bkn codes
        ' in AfterSelect.
        rootNode = TreeView1.Nodes.Item("SKDZ")
        For i = 1 To 15
            newNode1(i) = New TreeNode(Jbk(i))
            rootNode.Nodes.Add(newNode1(i))
            newNode1(i).Name = Ebka(i)
            newNode1(i).ToolTipText = Ebk(i)
        Next
        TreeView1.ShowNodeToolTips = True
        rootNode.Expand()
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim Bknum As String
        Dim Kencrt As Boolean
        Dim mDt As String
        ' Decides which case applies. A four-character name whose character codes all fall between
        ' 47 and 58 counts as a heading ID, because heading nodes are named with four-digit padded
        ' IDs. Any other name, such as a book's Ebka name, leaves Kencrt False and is handled as a
        ' book.
        Bknum = TreeView1.SelectedNode.Name
        Kencrt = True
        If Len(Bknum) = 4 Then
            n = 0
            For J = 1 To 4
                b = Mid(Bknum, J, 1)
                If Asc(b) < 47 Then
                    Kencrt = False
                    Exit For
                ElseIf Asc(b) > 58 Then
                    Kencrt = False
                    Exit For
                End If
            Next
        Else
            Kencrt = False
        End If
        Dt = TreeView1.SelectedNode.Text
        mDt = Dt
        ' For a book node this is its 1-based position. For example, index 6 gives i = 7, which
        ' selects book code "07".
        i = TreeView1.SelectedNode.Index + 1
        ' InStr follows Option Compare Text here. When the selected text contains "旧約", as on the
        ' root node, nothing is done.
        If InStr(Dt, "旧約") Then
        ElseIf Kencrt = False Then
            FileName1 = "AppBibleDb.mdb"
            Dim Bkn(15) As String
            Bkn(1) = "01"
            Bkn(2) = "02"
            Bkn(3) = "03"
            Bkn(4) = "04"
            Bkn(5) = "05"
            Bkn(6) = "06"
            Bkn(7) = "07"
            Bkn(8) = "08"
            Bkn(9) = "09"
            Bkn(10) = "10"
            Bkn(11) = "11"
            Bkn(12) = "12"
            Bkn(13) = "13"
            Bkn(14) = "14"
            Bkn(15) = "15"
            ' Rows with Vs = 0 are treated as the book's section headings.
            Data = "Select * From Skdz Where (strBkn =""" & Bkn(i) & """) and ( Vs = 0)"
            zBkN = Bkn(i)
            Call UseDb()
            rs.Open(f)
            n = rs.RecordCount
            ListBox2.Items.Clear()
            Dim mID As String
            Dim strCp As String
            If n = 0 Then
                ' A book with no headings falls back to opening chapter 1. strDtKomidashi is
                ' cleared so that no heading text is carried into the window.
                MsgBox("「" & mDt & "」には、「小見出し」がありません。", MsgBoxStyle.Information, jcbr) : rs.Close()
                strDtKomidashi = ""
                Dim strBk As String = Bkn(i) : Dim Cp As Integer = 1
                FileName1 = "AppBibleDb.mdb"
                Data = "Select * From Skdz Where (strBkn =""" & strBk & """) and ( Cp = " & Cp & ")"
                zBkN = strBk
                Call UseDb()
                rs.Open(f)
                n = rs.RecordCount
                ListBox2.Items.Clear()
                Dim ID As Integer
                Dim Ts As String
                Dim Vs As Integer
                For J = 1 To n
                    ID = rs.Fields.Item("ID").Value
                    Vs = rs.Fields.Item("Vs").Value
                    Cp = rs.Fields.Item("Cp").Value
                    Ts = rs.Fields.Item("text").Value.ToString
                    mID = LTrim(RTrim(ID.ToString))
                    ' Pads IDs to four digits, for example 37 becomes "0037". These padded names
                    ' are what the digit check above recognises.
                    If Len(mID) = 1 Then mID = "000" & mID
                    If Len(mID) = 2 Then mID = "00" & mID
                    If Len(mID) = 3 Then mID = "0" & mID
                    Dt = mID & Tb & Cp & Tb & Vs & Tb & Ts
                    ListBox2.Items.Add(Dt)
                    rs.MoveNext()
                Next
                rs.Close()
                ' CpN takes the Cp of the last row read. If no rows came back, it stays at 1.
                CpN = Cp
                WinPanBk(PanBk + 1) = New frm汎用聖書ウインドウK
                If PanBk = 0 Then
                    ' The first window sits just right of winTreeK. Each later window shifts by 30
                    ' pixels, so with PanBk = 2 it opens at (width + 60, 90).
                    WinPanBk(PanBk + 1).Location = New Point(winTreeK.Width, 0)
                Else
                    WinPanBk(PanBk + 1).Location = New Point(winTreeK.Width + 30 * PanBk, 30 * (PanBk + 1))
                End If
                WinPanBk(PanBk + 1).Size = New Size(WinW_, WinH_)
                WinPanBk(PanBk + 1).MdiParent = StartMDI続編
                WinPanBk(PanBk + 1).Show()
            Else
                ' ListBox1 holds "ID, tab, chapter, tab, heading" lines. They are parsed back
                ' below to build the child nodes.
                ListBox1.Items.Clear()
                For J = 1 To n
                    mID = LTrim(rs.Fields.Item("ID").Value.ToString)
                    If Len(mID) = 1 Then mID = "000" & mID
                    If Len(mID) = 2 Then mID = "00" & mID
                    If Len(mID) = 3 Then mID = "0" & mID
                    strCp = rs.Fields.Item("Cp").Value.ToString
                    Dt = rs.Fields.Item("text").Value
                    ListBox1.Items.Add(mID & Tb & strCp & Tb & Dt)
                    rs.MoveNext()
                Next
                rs.Close()
                Nc = TreeView1.SelectedNode.Nodes.Count
                ' Child nodes are only built the first time a book is selected, so reselecting it
                ' does not add duplicates.
                If Nc = 0 Then
                    Dim newNode2(n) As System.Windows.Forms.TreeNode
                    For J = 1 To n
                        Dt = ListBox1.Items(J - 1)
                        L1 = InStr(Dt, Tb)
                        L2 = InStr(L1 + 1, Dt, Tb)
                        ' The text left of the first tab becomes the node name (the padded ID).
                        ' The text right of the second tab becomes the node caption.
                        mID = Strings.Left(Dt, L1 - 1)
                        Data = Strings.Right(Dt, Len(Dt) - L2)
                        newNode2(J) = New TreeNode(Data)
                        newNode1(i).Nodes.Add(newNode2(J))
                        newNode2(J).Name = mID
                    Next
                    newNode1(i).Expand()
                End If
            End If
        Else
            Dt = LTrim(RTrim(TreeView1.SelectedNode.Name))
            strDtKomidashi = LTrim(RTrim(TreeView1.SelectedNode.Text))
            ' The four-digit name converts back to the row ID, for example "0037" becomes 37. That
            ' row supplies the book and chapter for the chapter query.
            Dim ID As Integer = CInt(Dt)
            FileName1 = "AppBibleDb.mdb"
            Data = "Select * From Skdz Where ID = " & ID
            Call UseDb()
            rs.Open(f)
            n = rs.RecordCount
            Dim Bkn As String = rs.Fields.Item("strBkn").Value.ToString
            Dim Cp As Integer = rs.Fields.Item("Cp").Value
            rs.Close()
            FileName1 = "AppBibleDb.mdb"
            ' Doubles any quote marks in the book code so they stay inside the quoted string
            ' literal.
            Data = "Select * From Skdz Where (strBkn =""" & Replace(Bkn, """", """""") & """) and ( Cp = " & Cp & ")"
            zBkN = Bkn
            Call UseDb()
            rs.Open(f)
            n = rs.RecordCount
            ListBox2.Items.Clear()
            Dim Ts As String
            Dim Vs As Integer
            Dim mID As String
            For J = 1 To n
                ID = rs.Fields.Item("ID").Value
                Vs = rs.Fields.Item("Vs").Value
                Cp = rs.Fields.Item("Cp").Value
                Ts = rs.Fields.Item("text").Value.ToString
                mID = LTrim(RTrim(ID))
                If Len(mID) = 1 Then mID = "000" & mID
                If Len(mID) = 2 Then mID = "00" & mID
                If Len(mID) = 3 Then mID = "0" & mID
                Dt = mID & Tb & Cp & Tb & Vs & Tb & Ts
                ListBox2.Items.Add(Dt)
                rs.MoveNext()
            Next
            CpN = Cp
            rs.Close()
            ' Opens the window in slot PanBk + 1, placed using the same cascade rule as the
            ' no-heading case.
            WinPanBk(PanBk + 1) = New frm汎用聖書ウインドウK
            If PanBk = 0 Then
                WinPanBk(PanBk + 1).Location = New Point(winTreeK.Width, 0)
            Else
                WinPanBk(PanBk + 1).Location = New Point(winTreeK.Width + 30 * PanBk, 30 * (PanBk + 1))
            End If
            WinPanBk(PanBk + 1).Size = New Size(WinW_, WinH_)
            WinPanBk(PanBk + 1).MdiParent = StartMDI続編
            WinPanBk(PanBk + 1).Show()
        End If
    End Sub
End Class
