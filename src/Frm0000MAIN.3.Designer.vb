Partial Class Frm0000MAIN
    Inherits System.Windows.Forms.Form

    Friend WithEvents 作成日DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最終印刷日DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最終保存日DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 非表示スライドの数DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 最終保存者DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 行DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents マネージャDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents マルチメディアクリップDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents メモDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ページ数DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 段落DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 印刷の形式DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 共有文書DataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents スライドDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents テンプレートDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 編集時間DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents バージョンDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 単語数DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Trv仮想フォルダ As System.Windows.Forms.TreeView
    Friend WithEvents Dgvファイル検索 As System.Windows.Forms.DataGridView
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フルパスToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 現在の名前ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 拡張子ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents サイズToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 作成日時ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 更新日時ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アクセス日時ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents タイトルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 表題ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents カテゴリToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 作成者ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents キーワードToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コメントToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 会社名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 最終保存者ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マネージャToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 改訂番号ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents アプリケーション名ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バイト数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
