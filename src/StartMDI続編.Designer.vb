<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartMDI続編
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartMDI続編))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.続編を開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.書章節から開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.小見出しから開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.語句検索ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.書名略号ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.本登録ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.マニュアルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.サポートの方法ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.メールによるサポートの書式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オンラインサポートToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全閉ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.最新情報を入手ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.自動更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.続編を開くToolStripMenuItem, Me.語句検索ToolStripMenuItem, Me.オプションStripMenuItem1, Me.ヘルプToolStripMenuItem, Me.全閉ToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(636, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '続編を開くToolStripMenuItem
        '
        Me.続編を開くToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.書章節から開くToolStripMenuItem, Me.小見出しから開くToolStripMenuItem, Me.終了ToolStripMenuItem1})
        Me.続編を開くToolStripMenuItem.Name = "続編を開くToolStripMenuItem"
        Me.続編を開くToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.続編を開くToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.続編を開くToolStripMenuItem.Text = "続編を読む（&R）"
        '
        '書章節から開くToolStripMenuItem
        '
        Me.書章節から開くToolStripMenuItem.Name = "書章節から開くToolStripMenuItem"
        Me.書章節から開くToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.書章節から開くToolStripMenuItem.Text = "書章から開く"
        '
        '小見出しから開くToolStripMenuItem
        '
        Me.小見出しから開くToolStripMenuItem.Name = "小見出しから開くToolStripMenuItem"
        Me.小見出しから開くToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.小見出しから開くToolStripMenuItem.Text = "「小見出し」から開く"
        '
        '終了ToolStripMenuItem1
        '
        Me.終了ToolStripMenuItem1.Name = "終了ToolStripMenuItem1"
        Me.終了ToolStripMenuItem1.Size = New System.Drawing.Size(163, 22)
        Me.終了ToolStripMenuItem1.Text = "終了"
        '
        '語句検索ToolStripMenuItem
        '
        Me.語句検索ToolStripMenuItem.Name = "語句検索ToolStripMenuItem"
        Me.語句検索ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.語句検索ToolStripMenuItem.Size = New System.Drawing.Size(88, 20)
        Me.語句検索ToolStripMenuItem.Text = "語句検索（&K） "
        '
        'オプションStripMenuItem1
        '
        Me.オプションStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.書名略号ToolStripMenuItem, Me.本登録ToolStripMenuItem})
        Me.オプションStripMenuItem1.Name = "オプションStripMenuItem1"
        Me.オプションStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.オプションStripMenuItem1.Size = New System.Drawing.Size(80, 20)
        Me.オプションStripMenuItem1.Text = "オプション（&O）"
        '
        '書名略号ToolStripMenuItem
        '
        Me.書名略号ToolStripMenuItem.Name = "書名略号ToolStripMenuItem"
        Me.書名略号ToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.書名略号ToolStripMenuItem.Text = "書名・略号"
        '
        '本登録ToolStripMenuItem
        '
        Me.本登録ToolStripMenuItem.Name = "本登録ToolStripMenuItem"
        Me.本登録ToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.本登録ToolStripMenuItem.Text = "本登録の方法・費用"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.マニュアルToolStripMenuItem, Me.設定ToolStripMenuItem, Me.サポートの方法ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ（&H）"
        '
        'マニュアルToolStripMenuItem
        '
        Me.マニュアルToolStripMenuItem.Name = "マニュアルToolStripMenuItem"
        Me.マニュアルToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.マニュアルToolStripMenuItem.Text = "マニュアル"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.設定ToolStripMenuItem.Text = "設定"
        '
        'サポートの方法ToolStripMenuItem
        '
        Me.サポートの方法ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.メールによるサポートの書式ToolStripMenuItem, Me.オンラインサポートToolStripMenuItem})
        Me.サポートの方法ToolStripMenuItem.Name = "サポートの方法ToolStripMenuItem"
        Me.サポートの方法ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.サポートの方法ToolStripMenuItem.Text = "サポートの方法"
        '
        'メールによるサポートの書式ToolStripMenuItem
        '
        Me.メールによるサポートの書式ToolStripMenuItem.Name = "メールによるサポートの書式ToolStripMenuItem"
        Me.メールによるサポートの書式ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.メールによるサポートの書式ToolStripMenuItem.Text = "メールによるサポートの書式"
        '
        'オンラインサポートToolStripMenuItem
        '
        Me.オンラインサポートToolStripMenuItem.Name = "オンラインサポートToolStripMenuItem"
        Me.オンラインサポートToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.オンラインサポートToolStripMenuItem.Text = "オンライン・サポート"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        '全閉ToolStripMenuItem
        '
        Me.全閉ToolStripMenuItem.Name = "全閉ToolStripMenuItem"
        Me.全閉ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.全閉ToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.全閉ToolStripMenuItem.Text = "全閉（&S） "
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.終了ToolStripMenuItem.Text = "終了（&X）"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.最新情報を入手ToolStripMenuItem, Me.自動更新ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(151, 48)
        '
        '最新情報を入手ToolStripMenuItem
        '
        Me.最新情報を入手ToolStripMenuItem.Image = CType(resources.GetObject("最新情報を入手ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.最新情報を入手ToolStripMenuItem.Name = "最新情報を入手ToolStripMenuItem"
        Me.最新情報を入手ToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.最新情報を入手ToolStripMenuItem.Text = "[続編]最新情報"
        '
        '自動更新ToolStripMenuItem
        '
        Me.自動更新ToolStripMenuItem.Image = CType(resources.GetObject("自動更新ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.自動更新ToolStripMenuItem.Name = "自動更新ToolStripMenuItem"
        Me.自動更新ToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.自動更新ToolStripMenuItem.Text = "[続編]自動更新"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "EvnorexOnLine"
        Me.NotifyIcon1.Visible = True
        '
        'StartMDI続編
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 266)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "StartMDI続編"
        Me.Text = "新共同訳　旧約続編　2008  起動画面"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 続編を開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 書章節から開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 小見出しから開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オプションStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 語句検索ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マニュアルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全閉ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 書名略号ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サポートの方法ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents メールによるサポートの書式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents オンラインサポートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 最新情報を入手ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自動更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents 本登録ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
