<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm聖書ウインドウS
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm聖書ウインドウS))
        Me.TextBox1 = New System.Windows.Forms.RichTextBox()
        Me.CMB2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.すべてを選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択範囲コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.ContextMenuStrip = Me.CMB2
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(337, 266)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.Text = ""
        '
        'CMB2
        '
        Me.CMB2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.すべてを選択ToolStripMenuItem, Me.選択範囲コピーToolStripMenuItem})
        Me.CMB2.Name = "ContextMenuStrip2"
        Me.CMB2.Size = New System.Drawing.Size(155, 48)
        '
        'すべてを選択ToolStripMenuItem
        '
        Me.すべてを選択ToolStripMenuItem.Image = CType(resources.GetObject("すべてを選択ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.すべてを選択ToolStripMenuItem.Name = "すべてを選択ToolStripMenuItem"
        Me.すべてを選択ToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.すべてを選択ToolStripMenuItem.Text = "すべてを選択 "
        '
        '選択範囲コピーToolStripMenuItem
        '
        Me.選択範囲コピーToolStripMenuItem.Image = CType(resources.GetObject("選択範囲コピーToolStripMenuItem.Image"), System.Drawing.Image)
        Me.選択範囲コピーToolStripMenuItem.Name = "選択範囲コピーToolStripMenuItem"
        Me.選択範囲コピーToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.選択範囲コピーToolStripMenuItem.Text = "選択範囲をコピー"
        '
        'frm聖書ウインドウS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(337, 266)
        Me.Controls.Add(Me.TextBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm聖書ウインドウS"
        Me.ShowInTaskbar = False
        Me.Text = "frm聖書ウインドウS"
        Me.CMB2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents CMB2 As ContextMenuStrip
    Friend WithEvents すべてを選択ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 選択範囲コピーToolStripMenuItem As ToolStripMenuItem
End Class
