''' <summary>
''' Shows the program's manual: a topic tree on the left, and the page for the selected topic in an
''' embedded browser. Loading the form sets the shared flag oMtHelp to 1, expands the top-level
''' sections and records base paths. Closing the form sets oMtHelp back to 0. Selecting a node
''' passes its Name through the shared strNodeName to setNode, which maps it to a local HTML file.
''' The one exception is AppendixHelp, which opens a separate online support window instead.
''' </summary>
Public Class frmマニュアル
    Private Sub frmマニュアル_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' oMtHelp is 1 only while this form is open, set in Load and cleared here.
        oMtHelp = 0
    End Sub

    Private Sub frmマニュアル_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        oMtHelp = 1

        Dim nodR00 As TreeNode
        ' The string indexer looks up root-level nodes by key and returns Nothing if no node has
        ' that key, so each of these keys must exist before the Expand calls below.
        nodR00 = TreeView1.Nodes("R00")
        Dim nodK00 As TreeNode
        nodK00 = TreeView1.Nodes("K00")
        Dim nodOP00 As TreeNode
        nodOP00 = TreeView1.Nodes("OP00")
        Dim nodH00 As TreeNode
        nodH00 = TreeView1.Nodes("H00")
        Dim nodAppendix As TreeNode '付録
        nodAppendix = TreeView1.Nodes("Appendix")



        ' Expanding the five sections shows their child topics as soon as the form opens.
        nodAppendix.Expand() '付録

        nodR00.Expand()
        nodK00.Expand()
        nodOP00.Expand()
        nodH00.Expand()

        Working = False

        FileLoc1_ = My.Application.Info.DirectoryPath & "\help\Manual\"

    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Navigate returns before the page finishes loading, so the wait cursor covers only the
        ' lookup and the navigation request.
        Cursor.Current = Cursors.WaitCursor
        ' setNode reads the node name from this shared field rather than a parameter, so it must
        ' be assigned before the call.
        strNodeName = Me.TreeView1.SelectedNode.Name
        setNode()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub setNode()

        Dim FileLoc As String
        Dim p As String

        ' Most pages are named after the node, lowercased, plus ".htm". For example, "H02-1" gives
        ' help\manual\www\h02-1.htm, while "intro" maps to cover.htm.
        FileLoc = My.Application.Info.DirectoryPath & "\help\manual\www\"
        ' Names with no Case here, such as the "Appendix" parent, leave the browser on its current
        ' page.
        Select Case strNodeName
            Case "intro"
                p = "cover.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "R00"
                p = "r00.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "R01"
                p = "r01.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "R02"
                p = "r02.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "R03"
                p = "r03.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)

            Case "K00"
                p = "k00.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "K01"
                p = "k01.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "K02"
                p = "k02.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "K03"
                p = "k03.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "K04"
                p = "k04.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "K05"
                p = "k05.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "K06"
                p = "k06.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "OP00"
                p = "op00.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "OP01"
                p = "op01.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "OP02"
                p = "op02.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "H00"
                p = "h00.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "H01"
                p = "h01.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "H02-1"
                p = "h02-1.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "H02-2"
                p = "h02-2.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "H03"
                p = "h03.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "H04"
                p = "h04.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)
            Case "X00"
                p = "x00.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)

            Case "AppendixHelp" '付録
                OpenHelpOnLine()
            Case "SP"
                p = "sp.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)

            Case "SPP"
                p = "spp.htm"
                Me.WebBrowser1.Navigate(FileLoc & p)

        End Select
    End Sub
    Private Sub OpenHelpOnLine()
        ' The support page lives under the application's own www folder, not the manual folder.
        FileLoc1 = My.Application.Info.DirectoryPath & "\www\Jb2008_Z.htm"


        ' When oMwos is 1, the window held in winWoS is closed first, so the new window replaces
        ' it rather than adding another.
        If oMwos = 1 Then
            winWoS.Close()
        End If

        winWoS = New frmオンラインサポート
        winWoS.WebBrowser1.Navigate(FileLoc1)
        ' The support window opens as an MDI child of StartMDI続編, not as a child of this form.
        winWoS.MdiParent = StartMDI続編
        winWoS.Show()
    End Sub

End Class
