<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmマニュアル
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("はじめに")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("書・章から開く")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("「小見出し」から開く")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("続編を読む(Alt+R)", New System.Windows.Forms.TreeNode() {TreeNode33, TreeNode34})
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ひとつの語句の検索 ")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("完全一致検索")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("AND　検索")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("OR　検索")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("章表示 ")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("検索結果をコピーする")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("語句検索(Alt+K)", New System.Windows.Forms.TreeNode() {TreeNode36, TreeNode37, TreeNode38, TreeNode39, TreeNode40, TreeNode41})
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("続編の書名・略号表")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("本登録画面")
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("オプション(Alt+O)", New System.Windows.Forms.TreeNode() {TreeNode43, TreeNode44})
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("マニュアル")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("表示フォントの書式・サイズの変更")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("設定", New System.Windows.Forms.TreeNode() {TreeNode47})
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("メールによるサポートの書式")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("オンライン・サポート")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("サポートの方法 ", New System.Windows.Forms.TreeNode() {TreeNode49, TreeNode50})
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ヘルプ(Alt+H)", New System.Windows.Forms.TreeNode() {TreeNode46, TreeNode48, TreeNode51})
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("終了の方法")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("続編ウインドウ・「全閉」")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("続編ウインドウ・「メニュー」")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("オンラインQ&A")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("付録", New System.Windows.Forms.TreeNode() {TreeNode54, TreeNode55, TreeNode56})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmマニュアル))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Panel2.Margin = New System.Windows.Forms.Padding(3)
        Me.SplitContainer1.Size = New System.Drawing.Size(866, 594)
        Me.SplitContainer1.SplitterDistance = 179
        Me.SplitContainer1.TabIndex = 0
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ImageList1
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        TreeNode32.ImageKey = "NewInfo.ico"
        TreeNode32.Name = "intro"
        TreeNode32.SelectedImageKey = "NewInfo.ico"
        TreeNode32.Text = "はじめに"
        TreeNode33.ImageKey = "book03.ico"
        TreeNode33.Name = "R01"
        TreeNode33.SelectedImageKey = "book03.ico"
        TreeNode33.Text = "書・章から開く"
        TreeNode34.ImageKey = "book03.ico"
        TreeNode34.Name = "R02"
        TreeNode34.SelectedImageKey = "book03.ico"
        TreeNode34.Text = "「小見出し」から開く"
        TreeNode35.ImageKey = "1.png"
        TreeNode35.Name = "R00"
        TreeNode35.SelectedImageKey = "1.png"
        TreeNode35.Text = "続編を読む(Alt+R)"
        TreeNode36.ImageKey = "mg_g2.gif"
        TreeNode36.Name = "K01"
        TreeNode36.SelectedImageKey = "mg_g2.gif"
        TreeNode36.Text = "ひとつの語句の検索 "
        TreeNode37.ImageKey = "mg_g2.gif"
        TreeNode37.Name = "K04"
        TreeNode37.SelectedImageKey = "mg_g2.gif"
        TreeNode37.Text = "完全一致検索"
        TreeNode38.ImageKey = "mg_g2.gif"
        TreeNode38.Name = "K02"
        TreeNode38.SelectedImageKey = "mg_g2.gif"
        TreeNode38.Text = "AND　検索"
        TreeNode39.ImageKey = "mg_g2.gif"
        TreeNode39.Name = "K03"
        TreeNode39.SelectedImageKey = "mg_g2.gif"
        TreeNode39.Text = "OR　検索"
        TreeNode40.ImageKey = "book03.ico"
        TreeNode40.Name = "K05"
        TreeNode40.SelectedImageKey = "book03.ico"
        TreeNode40.Text = "章表示 "
        TreeNode41.ImageKey = "copy.png"
        TreeNode41.Name = "K06"
        TreeNode41.SelectedImageKey = "copy.png"
        TreeNode41.Text = "検索結果をコピーする"
        TreeNode42.ImageKey = "2.png"
        TreeNode42.Name = "K00"
        TreeNode42.SelectedImageKey = "2.png"
        TreeNode42.Text = "語句検索(Alt+K)"
        TreeNode43.ImageKey = "表.ico"
        TreeNode43.Name = "OP01"
        TreeNode43.SelectedImageKey = "表.ico"
        TreeNode43.Text = "続編の書名・略号表"
        TreeNode44.Name = "OP02"
        TreeNode44.Text = "本登録画面"
        TreeNode45.ImageKey = "3.png"
        TreeNode45.Name = "OP00"
        TreeNode45.SelectedImageKey = "3.png"
        TreeNode45.Text = "オプション(Alt+O)"
        TreeNode46.ImageKey = "表.ico"
        TreeNode46.Name = "H01"
        TreeNode46.SelectedImageKey = "表.ico"
        TreeNode46.Text = "マニュアル"
        TreeNode47.Name = "H04"
        TreeNode47.Text = "表示フォントの書式・サイズの変更"
        TreeNode48.ImageKey = "表.ico"
        TreeNode48.Name = "CH04-2"
        TreeNode48.SelectedImageKey = "表.ico"
        TreeNode48.Text = "設定"
        TreeNode49.Name = "H02-1"
        TreeNode49.Text = "メールによるサポートの書式"
        TreeNode50.Name = "H02-2"
        TreeNode50.Text = "オンライン・サポート"
        TreeNode51.ImageKey = "表.ico"
        TreeNode51.Name = "CH04-3"
        TreeNode51.SelectedImageKey = "表.ico"
        TreeNode51.Text = "サポートの方法 "
        TreeNode52.ImageKey = "4.png"
        TreeNode52.Name = "H00"
        TreeNode52.SelectedImageKey = "4.png"
        TreeNode52.Text = "ヘルプ(Alt+H)"
        TreeNode53.ImageKey = "close.bmp"
        TreeNode53.Name = "X00"
        TreeNode53.SelectedImageKey = "close.bmp"
        TreeNode53.Text = "終了の方法"
        TreeNode54.Name = "SP"
        TreeNode54.Text = "続編ウインドウ・「全閉」"
        TreeNode55.Name = "SPP"
        TreeNode55.Text = "続編ウインドウ・「メニュー」"
        TreeNode56.Name = "AppendixHelp"
        TreeNode56.Text = "オンラインQ&A"
        TreeNode57.Name = "Appendix"
        TreeNode57.Text = "付録"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode32, TreeNode35, TreeNode42, TreeNode45, TreeNode52, TreeNode53, TreeNode57})
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(179, 594)
        Me.TreeView1.TabIndex = 2
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "ブランク.png")
        Me.ImageList1.Images.SetKeyName(1, "JB3.ICO")
        Me.ImageList1.Images.SetKeyName(2, "JB1.ico")
        Me.ImageList1.Images.SetKeyName(3, "JB2.ico")
        Me.ImageList1.Images.SetKeyName(4, "JLXX.ico")
        Me.ImageList1.Images.SetKeyName(5, "copy.png")
        Me.ImageList1.Images.SetKeyName(6, "右.png")
        Me.ImageList1.Images.SetKeyName(7, "E.png")
        Me.ImageList1.Images.SetKeyName(8, "J.png")
        Me.ImageList1.Images.SetKeyName(9, "左.png")
        Me.ImageList1.Images.SetKeyName(10, "mg_g2.gif")
        Me.ImageList1.Images.SetKeyName(11, "CD-Drive.ico")
        Me.ImageList1.Images.SetKeyName(12, "book03.ico")
        Me.ImageList1.Images.SetKeyName(13, "表.ico")
        Me.ImageList1.Images.SetKeyName(14, "NewInfo.ico")
        Me.ImageList1.Images.SetKeyName(15, "1.png")
        Me.ImageList1.Images.SetKeyName(16, "2.png")
        Me.ImageList1.Images.SetKeyName(17, "10.png")
        Me.ImageList1.Images.SetKeyName(18, "3.png")
        Me.ImageList1.Images.SetKeyName(19, "4.png")
        Me.ImageList1.Images.SetKeyName(20, "5.png")
        Me.ImageList1.Images.SetKeyName(21, "6.png")
        Me.ImageList1.Images.SetKeyName(22, "7.png")
        Me.ImageList1.Images.SetKeyName(23, "9.png")
        Me.ImageList1.Images.SetKeyName(24, "8.png")
        Me.ImageList1.Images.SetKeyName(25, "Openbook.ico")
        Me.ImageList1.Images.SetKeyName(26, "vER-1.gif")
        Me.ImageList1.Images.SetKeyName(27, "Earth01.ico")
        Me.ImageList1.Images.SetKeyName(28, "MAIL2.png")
        Me.ImageList1.Images.SetKeyName(29, "bblexp.ICO")
        Me.ImageList1.Images.SetKeyName(30, "JBM.ICO")
        Me.ImageList1.Images.SetKeyName(31, "close.bmp")
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(683, 594)
        Me.WebBrowser1.TabIndex = 1
        '
        'frmマニュアル
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(866, 594)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmマニュアル"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "J-ばいぶる 2008 アドオン　新共同訳　旧約続編 電子マニュアル"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

End Class
