' Shows fifteen books as a tree and opens their chapters as text windows. Loading adds one node
' per book under the "SKDZ" node. Selecting a book adds its chapter nodes once. Selecting a
' chapter reads its verses into ListBox1 and opens a frm汎用聖書ウインドウ inside StartMDI続編. Windows held
' in WinPanB(1..PanB) are closed with this form. Option Compare Text makes the InStr tests compare
' as text rather than binary.
Option Compare Text
Imports System.Reflection

Public Class frm続編書TreeView

    Private Sub frm続編書TreeView_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        mkTree = 0

        ' Each window in WinPanB from 1 to PanB is closed, then the count is reset so the next
        ' window goes back to the first slot and position.
        If PanB <> 0 Then
            Dim ix1 As Integer
            For ix1 = 1 To PanB
                WinPanB(ix1).Close()
            Next
            PanB = 0
        End If
        StartMDI続編.全閉ToolStripMenuItem.Enabled = False

    End Sub

    Private Sub frm続編書TreeView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mkTree = 1
        Text = "旧約続編を「書・章」から開く"
        Cursor.Current = Cursors.WaitCursor

        rootNode = TreeView1.Nodes("SKDZ")

        i = 1

        Do
            ' newNode1 keeps each book node by its 1-based index so chapter nodes can later be
            ' attached by that same index; Name holds Ebka and the tooltip holds Ebk.
            newNode1(i) = New TreeNode(Jbk(i))
            rootNode.Nodes.Add(newNode1(i))
            newNode1(i).Name = Ebka(i)
            newNode1(i).ToolTipText = Ebk(i)
            i = i + 1
        Loop Until i > 15

        TreeView1.ShowNodeToolTips = True
        rootNode.Expand()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

        Dt = TreeView1.SelectedNode.Text
        i = TreeView1.SelectedNode.Index + 1

        ' Text containing 旧約 (the root) is ignored, text containing 章 marks a chapter node, and
        ' anything else is a book node.
        If InStr(Dt, "旧約") Then
        Else
            If InStr(Dt, "章") Then
                Dt = LTrim(RTrim(TreeView1.SelectedNode.Text))
                ' Chapter text has the form built further down: abbreviation, number and 章
                ' separated by single spaces. For "ABC 12 章", L is 4 and L1 is 7, so Mid takes 3
                ' characters from position 5, giving "12 ".
                L = InStr(Dt, Space(1))
                L1 = InStr(L + 1, Dt, Space(1))
                CpN = Mid(Dt, L + 1, L1 - L)

                Dim bkAbb As String = Strings.Left(Dt, 3)
                FileName1 = "AppTableDb.mdb"
                ' Quotes inside the abbreviation are doubled so they stay within the string
                ' literal.
                Data = "select * From 続編表 Where Eabb = " & Chr(34) & Replace(bkAbb, Chr(34), Chr(34) & Chr(34)) & Chr(34)
                UseDb()
                rs.Open(f, Missing.Value, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                n = rs.RecordCount
                ' i is replaced by the ID of the first matching row and then indexes Ns, which
                ' turns 1 to 15 into two-digit strBkn values, for example 7 into "07".
                i = rs.Fields("ID").Value
                rs.Close()

                FileName1 = "AppBibleDb.mdb"
                Dim Ns(15) As String
                Ns(1) = "01" : Ns(2) = "02" : Ns(3) = "03" : Ns(4) = "04" : Ns(5) = "05" : Ns(6) = "06"
                Ns(7) = "07" : Ns(8) = "08" : Ns(9) = "09" : Ns(10) = "10" : Ns(11) = "11" : Ns(12) = "12"
                Ns(13) = "13" : Ns(14) = "14" : Ns(15) = "15"
                Data = "Select * From Skdz Where (strBkn =" & Chr(34) & Ns(i) & Chr(34) & ") and ( Cp = " & CpN & ")"
                zBkN = Ns(i)
                UseDb()
                rs.Open(f, Missing.Value, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                n = rs.RecordCount
                ListBox1.Items.Clear()

                Dim ID, Vs, Cp As Integer
                Dim Ts As String
                For J = 1 To n
                    ID = rs.Fields("ID").Value
                    Vs = rs.Fields("Vs").Value
                    Cp = rs.Fields("Cp").Value
                    Ts = rs.Fields("text").Value.ToString
                    Dt = LTrim(RTrim(ID))
                    ' IDs are left-padded to four digits, so 7 becomes 0007 and 123 becomes 0123.
                    If Len(Dt) = 1 Then Dt = "000" & Dt
                    If Len(Dt) = 2 Then Dt = "00" & Dt
                    If Len(Dt) = 3 Then Dt = "0" & Dt
                    ' Each list line is ID, chapter, verse and text separated by Tb.
                    Dt = Dt & Tb & Cp & Tb & Vs & Tb & Ts
                    ListBox1.Items.Add(Dt)
                    rs.MoveNext()
                Next
                rs.Close()

                WinPanB(PanB + 1) = New frm汎用聖書ウインドウ
                If PanB = 0 Then
                    ' Windows cascade 30 px per open window to the right of the tree. With PanB=2
                    ' the window opens at (winTree.Width+60, 90).
                    WinPanB(PanB + 1).Location = New Point(winTree.Width, 0)
                Else
                    WinPanB(PanB + 1).Location = New Point(winTree.Width + (30 * PanB), 30 * (PanB + 1))
                End If
                WinPanB(PanB + 1).Size = New Size(WinW_, WinH_)
                WinPanB(PanB + 1).MdiParent = StartMDI続編
                WinPanB(PanB + 1).Show()
            Else
                ' i, the book node's position plus one, selects that book's chapter count; book 7,
                ' for example, gets 51 chapter nodes.
                Select Case i
                    Case 1
                        CpN = 14
                    Case 2
                        CpN = 16
                    Case 3
                        CpN = 10
                    Case 4
                        CpN = 16
                    Case 5
                        CpN = 15
                    Case 6
                        CpN = 19
                    Case 7
                        CpN = 51
                    Case 8
                        CpN = 5
                    Case 9
                        CpN = 1
                    Case 10
                        CpN = 1
                    Case 11
                        CpN = 1
                    Case 12
                        CpN = 1
                    Case 13
                        CpN = 9
                    Case 14
                        CpN = 16
                    Case 15
                        CpN = 1
                End Select

                Nc = TreeView1.SelectedNode.Nodes.Count

                ' Chapter nodes are added only when the book has none, so selecting it again
                ' creates no duplicates.
                If Nc = 0 Then
                    Dim newNode2(CpN) As TreeNode
                    For J = 1 To CpN
                        newNode2(J) = New TreeNode(LTrim(RTrim(Ebka(i))) + Space(1) + LTrim(RTrim(J)) + Space(1) + "章")
                        newNode1(i).Nodes.Add(newNode2(J))
                        newNode2(J).ToolTipText = "z" & J
                    Next
                    newNode1(i).Expand()
                End If
            End If
        End If

    End Sub
End Class
