Partial Class Frm0000MAIN
    Inherits System.Windows.Forms.Form

    Friend WithEvents 文字数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スペースを含む文字数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 作成日ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 最終印刷日ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 最終保存日ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 非表示スライドの数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 行数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents マルチメディアクリップの数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents メモ数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ページ数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 段落数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 印刷形式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 共有文書ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents スライド数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents テンプレートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集時間ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョンToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 単語数ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents DS0000 As Properchange.DS0000
    Friend WithEvents Sfdファイル As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Ofdファイル As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Chkアクセス日時 As System.Windows.Forms.CheckBox
    Friend WithEvents Ctm分類 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Tsm仮想フォルダ追加 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsm仮想フォルダ編集 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tsm仮想フォルダ削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Btn再読込 As System.Windows.Forms.Button
    Friend WithEvents Tabフォルダ編集 As System.Windows.Forms.TabPage
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Btn元に戻すF As System.Windows.Forms.Button
    Friend WithEvents Btn更新F As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Chkアクセス日時F As System.Windows.Forms.CheckBox
    Friend WithEvents BtnExcelImportF As System.Windows.Forms.Button
    Friend WithEvents BtnExcelExportF As System.Windows.Forms.Button
    Friend WithEvents Btnフォルダを開くF As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Dgvフォルダ編集 As System.Windows.Forms.DataGridView
End Class
