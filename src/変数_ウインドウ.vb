''' <summary>
''' Shared window state: 0/1 open flags, the counts PanB and PanBk with arrays of the windows
''' counted, the book tree nodes and one reference per form.
''' </summary>
Module 変数_ウインドウ

    '開いている間 1
    Public mkTree, mkTreeK, mkKen, mkZt, mkBwS As Integer
    Public oMtHelp, oMeTry, oMfmH, oMwos, oMexT, OpenMakerWeB, OpenMakerVeR As Integer

    '開いている続編ウインドウの数
    Public PanB, PanBk As Integer
    Public WinPanB(100) As frm汎用聖書ウインドウ
    ''' <summary>
    ''' Used from index 1 to PanBk.
    ''' </summary>
    Public WinPanBk(100) As frm汎用聖書ウインドウK

    Public rootNode As TreeNode
    Public newNode1(15) As TreeNode

    Public winTree As frm続編書TreeView
    Public winTreeK As frmTree小見出し
    Public winKen As frmZ語句検索
    Public winZt As frm続編_書名_略号一覧
    Public winManual As frmマニュアル
    Public winVer As frmバージョン情報
    Public winfmH As frmメール書式
    Public winWoS As frmオンラインサポート
    Public winEtry As frm本登録画面_新規
    Public winExT As frm本登録の方法
    Public winBwS As frm聖書ウインドウS

End Module
