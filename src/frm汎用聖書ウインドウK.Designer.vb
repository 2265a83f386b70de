<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm汎用聖書ウインドウK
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm汎用聖書ウインドウK))
        Me.CMB2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.すべてを選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択範囲コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択文字列を検索画面に送るToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox1 = New System.Windows.Forms.RichTextBox()
        Me.CMB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMB2
        '
        Me.CMB2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.すべてを選択ToolStripMenuItem, _
                Me.選択範囲コピーToolStripMenuItem, Me.選択文字列を検索画面に送るToolStripMenuItem})
        Me.CMB2.Name = "ContextMenuStrip2"
        Me.CMB2.Size = New System.Drawing.Size(218, 70)
        '
        'すべてを選択ToolStripMenuItem
        '
        Me.すべてを選択ToolStripMenuItem.Image = CType(resources.GetObject("すべてを選択ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.すべてを選択ToolStripMenuItem.Name = "すべてを選択ToolStripMenuItem"
        Me.すべてを選択ToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.すべてを選択ToolStripMenuItem.Text = "すべてを選択 "
        '
        '選択範囲コピーToolStripMenuItem
        '
        Me.選択範囲コピーToolStripMenuItem.Image = CType(resources.GetObject("選択範囲コピーToolStripMenuItem.Image"), System.Drawing.Image)
        Me.選択範囲コピーToolStripMenuItem.Name = "選択範囲コピーToolStripMenuItem"
        Me.選択範囲コピーToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.選択範囲コピーToolStripMenuItem.Text = "選択範囲をコピー"
        '
        '選択文字列を検索画面に送るToolStripMenuItem
        '
        Me.選択文字列を検索画面に送るToolStripMenuItem.Image = CType(resources.GetObject("選択文字列を検索画面に送るToolStripMenuItem.Image"), System.Drawing.Image)
        Me.選択文字列を検索画面に送るToolStripMenuItem.Name = "選択文字列を検索画面に送るToolStripMenuItem"
        Me.選択文字列を検索画面に送るToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.選択文字列を検索画面に送るToolStripMenuItem.Text = "選択文字列を検索画面に送る"
        '
        'TextBox1
        '
        Me.TextBox1.ContextMenuStrip = Me.CMB2
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(293, 266)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = ""
        '
        'frm汎用聖書ウインドウK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(293, 266)
        Me.Controls.Add(Me.TextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm汎用聖書ウインドウK"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frm汎用聖書ウインドウK"
        Me.CMB2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CMB2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents すべてを選択ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択範囲コピーToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents 選択文字列を検索画面に送るToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
