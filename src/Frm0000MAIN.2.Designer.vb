Partial Class Frm0000MAIN
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents Lblラベル As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Pgb処理 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Tsmファイル As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsm表示 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsm更新 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsmバージョン情報 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lblラベル2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Tsm最新確認 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabMAIN As System.Windows.Forms.TabControl
    Friend WithEvents Tab対象フォルダ As System.Windows.Forms.TabPage
    Friend WithEvents Tab仮想フォルダ As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Tabプロパティ編集 As System.Windows.Forms.TabPage
    Friend WithEvents Btn対象フォルダ削除 As System.Windows.Forms.Button
    Friend WithEvents Btn対象フォルダ追加 As System.Windows.Forms.Button
    Friend WithEvents Btn仮想フォルダ削除 As System.Windows.Forms.Button
    Friend WithEvents Btn仮想フォルダ編集 As System.Windows.Forms.Button
    Friend WithEvents Btn仮想フォルダ追加 As System.Windows.Forms.Button
    Friend WithEvents BtnExcelImport As System.Windows.Forms.Button
    Friend WithEvents BtnExcelExport As System.Windows.Forms.Button
    Friend WithEvents Btnフォルダを開く As System.Windows.Forms.Button
    Friend WithEvents Dgvファイル編集 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Btn元に戻す As System.Windows.Forms.Button
    Friend WithEvents Btn更新 As System.Windows.Forms.Button
    Friend WithEvents Fbdフォルダ As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Lsv対象フォルダ As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents フルパスDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 名前DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents サイズDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 更新日時DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents タイトルDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 表題DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents カテゴリDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 作成者DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents キーワードDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents コメントDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 改訂番号DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents アプリケーション名DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents バイト数DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 分類DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 文字数DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents スペースを含む文字数DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 会社名DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
