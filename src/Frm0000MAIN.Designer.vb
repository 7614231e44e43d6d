Partial Public Class Frm0000MAIN
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm0000MAIN))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.Lblラベル = New System.Windows.Forms.ToolStripStatusLabel
        Me.Lblラベル2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Pgb処理 = New System.Windows.Forms.ToolStripProgressBar
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Tsmファイル = New System.Windows.Forms.ToolStripMenuItem
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm表示 = New System.Windows.Forms.ToolStripMenuItem
        Me.フルパスToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.現在の名前ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.拡張子ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.サイズToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.作成日時ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.更新日時ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.アクセス日時ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.タイトルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.表題ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.カテゴリToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.作成者ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.キーワードToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.コメントToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.会社名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.最終保存者ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.マネージャToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.改訂番号ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.アプリケーション名ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バイト数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.文字数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.スペースを含む文字数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.作成日ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.最終印刷日ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.最終保存日ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.非表示スライドの数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.行数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.マルチメディアクリップの数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.メモ数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ページ数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.段落数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.印刷形式ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.共有文書ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.スライド数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.テンプレートToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.編集時間ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.単語数ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョン情報VToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm更新 = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm最新確認 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Tsmバージョン情報 = New System.Windows.Forms.ToolStripMenuItem
        Me.TabMAIN = New System.Windows.Forms.TabControl
        Me.Tabプロパティ編集 = New System.Windows.Forms.TabPage
        Me.Dgvファイル編集 = New System.Windows.Forms.DataGridView
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Btn元に戻す = New System.Windows.Forms.Button
        Me.Btn更新 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Chkアクセス日時 = New System.Windows.Forms.CheckBox
        Me.BtnExcelImport = New System.Windows.Forms.Button
        Me.BtnExcelExport = New System.Windows.Forms.Button
        Me.Btnフォルダを開く = New System.Windows.Forms.Button
        Me.Tabフォルダ編集 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Btn元に戻すF = New System.Windows.Forms.Button
        Me.Btn更新F = New System.Windows.Forms.Button
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Chkアクセス日時F = New System.Windows.Forms.CheckBox
        Me.BtnExcelImportF = New System.Windows.Forms.Button
        Me.BtnExcelExportF = New System.Windows.Forms.Button
        Me.Btnフォルダを開くF = New System.Windows.Forms.Button
        Me.Tab仮想フォルダ = New System.Windows.Forms.TabPage
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Trv仮想フォルダ = New System.Windows.Forms.TreeView
        Me.Ctm分類 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Tsm仮想フォルダ追加 = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm仮想フォルダ編集 = New System.Windows.Forms.ToolStripMenuItem
        Me.Tsm仮想フォルダ削除 = New System.Windows.Forms.ToolStripMenuItem
        Me.Dgvファイル検索 = New System.Windows.Forms.DataGridView
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Btn仮想フォルダ削除 = New System.Windows.Forms.Button
        Me.Btn仮想フォルダ編集 = New System.Windows.Forms.Button
        Me.Btn仮想フォルダ追加 = New System.Windows.Forms.Button
        Me.Tab対象フォルダ = New System.Windows.Forms.TabPage
        Me.Lsv対象フォルダ = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Btn再読込 = New System.Windows.Forms.Button
        Me.Btn対象フォルダ削除 = New System.Windows.Forms.Button
        Me.Btn対象フォルダ追加 = New System.Windows.Forms.Button
        Me.Fbdフォルダ = New System.Windows.Forms.FolderBrowserDialog
        Me.Sfdファイル = New System.Windows.Forms.SaveFileDialog
        Me.Ofdファイル = New System.Windows.Forms.OpenFileDialog
        Me.DS0000 = New Properchange.DS0000
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Dgvフォルダ編集 = New System.Windows.Forms.DataGridView
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabMAIN.SuspendLayout()
        Me.Tabプロパティ編集.SuspendLayout()
        CType(Me.Dgvファイル編集, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Tabフォルダ編集.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Tab仮想フォルダ.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Ctm分類.SuspendLayout()
        CType(Me.Dgvファイル検索, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Tab対象フォルダ.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.DS0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dgvフォルダ編集, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        Me.ImageList1.Images.SetKeyName(5, "filter.ico")
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Lblラベル, Me.Lblラベル2, Me.Pgb処理})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 544)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 13
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Lblラベル
        '
        Me.Lblラベル.AutoSize = False
        Me.Lblラベル.Name = "Lblラベル"
        Me.Lblラベル.Size = New System.Drawing.Size(350, 17)
        Me.Lblラベル.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lblラベル2
        '
        Me.Lblラベル2.AutoSize = False
        Me.Lblラベル2.Name = "Lblラベル2"
        Me.Lblラベル2.Size = New System.Drawing.Size(100, 17)
        Me.Lblラベル2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Pgb処理
        '
        Me.Pgb処理.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Pgb処理.Name = "Pgb処理"
        Me.Pgb処理.Size = New System.Drawing.Size(140, 16)
        Me.Pgb処理.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.Pgb処理.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsmファイル, Me.Tsm表示, Me.バージョン情報VToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'Tsmファイル
        '
        Me.Tsmファイル.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.終了ToolStripMenuItem})
        Me.Tsmファイル.Name = "Tsmファイル"
        Me.Tsmファイル.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.Tsmファイル.Size = New System.Drawing.Size(73, 20)
        Me.Tsmファイル.Text = "ファイル(&F)"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.終了ToolStripMenuItem.Text = "終了(&X)"
        '
        'Tsm表示
        '
        Me.Tsm表示.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.フルパスToolStripMenuItem, Me.現在の名前ToolStripMenuItem, Me.拡張子ToolStripMenuItem, Me.サイズToolStripMenuItem, Me.作成日時ToolStripMenuItem, Me.更新日時ToolStripMenuItem, Me.アクセス日時ToolStripMenuItem, Me.タイトルToolStripMenuItem, Me.表題ToolStripMenuItem, Me.カテゴリToolStripMenuItem, Me.作成者ToolStripMenuItem, Me.キーワードToolStripMenuItem, Me.コメントToolStripMenuItem, Me.会社名ToolStripMenuItem, Me.最終保存者ToolStripMenuItem, Me.マネージャToolStripMenuItem, Me.改訂番号ToolStripMenuItem, Me.アプリケーション名ToolStripMenuItem, Me.バイト数ToolStripMenuItem, Me.文字数ToolStripMenuItem, Me.スペースを含む文字数ToolStripMenuItem, Me.作成日ToolStripMenuItem, Me.最終印刷日ToolStripMenuItem, Me.最終保存日ToolStripMenuItem, Me.非表示スライドの数ToolStripMenuItem, Me.行数ToolStripMenuItem, Me.マルチメディアクリップの数ToolStripMenuItem, Me.メモ数ToolStripMenuItem, Me.ページ数ToolStripMenuItem, Me.段落数ToolStripMenuItem, Me.印刷形式ToolStripMenuItem, Me.共有文書ToolStripMenuItem, Me.スライド数ToolStripMenuItem, Me.テンプレートToolStripMenuItem, Me.編集時間ToolStripMenuItem, Me.バージョンToolStripMenuItem, Me.単語数ToolStripMenuItem})
        Me.Tsm表示.Name = "Tsm表示"
        Me.Tsm表示.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.Tsm表示.Size = New System.Drawing.Size(57, 20)
        Me.Tsm表示.Text = "表示(&V)"
        '
        'フルパスToolStripMenuItem
        '
        Me.フルパスToolStripMenuItem.Checked = True
        Me.フルパスToolStripMenuItem.CheckOnClick = True
        Me.フルパスToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.フルパスToolStripMenuItem.Enabled = False
        Me.フルパスToolStripMenuItem.Name = "フルパスToolStripMenuItem"
        Me.フルパスToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.フルパスToolStripMenuItem.Text = "フォルダ"
        '
        '現在の名前ToolStripMenuItem
        '
        Me.現在の名前ToolStripMenuItem.Checked = True
        Me.現在の名前ToolStripMenuItem.CheckOnClick = True
        Me.現在の名前ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.現在の名前ToolStripMenuItem.Enabled = False
        Me.現在の名前ToolStripMenuItem.Name = "現在の名前ToolStripMenuItem"
        Me.現在の名前ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.現在の名前ToolStripMenuItem.Text = "名前"
        '
        '拡張子ToolStripMenuItem
        '
        Me.拡張子ToolStripMenuItem.Checked = True
        Me.拡張子ToolStripMenuItem.CheckOnClick = True
        Me.拡張子ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.拡張子ToolStripMenuItem.Name = "拡張子ToolStripMenuItem"
        Me.拡張子ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.拡張子ToolStripMenuItem.Text = "拡張子"
        '
        'サイズToolStripMenuItem
        '
        Me.サイズToolStripMenuItem.Checked = True
        Me.サイズToolStripMenuItem.CheckOnClick = True
        Me.サイズToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.サイズToolStripMenuItem.Name = "サイズToolStripMenuItem"
        Me.サイズToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.サイズToolStripMenuItem.Text = "サイズ"
        '
        '作成日時ToolStripMenuItem
        '
        Me.作成日時ToolStripMenuItem.Checked = True
        Me.作成日時ToolStripMenuItem.CheckOnClick = True
        Me.作成日時ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.作成日時ToolStripMenuItem.Name = "作成日時ToolStripMenuItem"
        Me.作成日時ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.作成日時ToolStripMenuItem.Text = "作成日時"
        '
        '更新日時ToolStripMenuItem
        '
        Me.更新日時ToolStripMenuItem.Checked = True
        Me.更新日時ToolStripMenuItem.CheckOnClick = True
        Me.更新日時ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.更新日時ToolStripMenuItem.Name = "更新日時ToolStripMenuItem"
        Me.更新日時ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.更新日時ToolStripMenuItem.Text = "更新日時"
        '
        'アクセス日時ToolStripMenuItem
        '
        Me.アクセス日時ToolStripMenuItem.Checked = True
        Me.アクセス日時ToolStripMenuItem.CheckOnClick = True
        Me.アクセス日時ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.アクセス日時ToolStripMenuItem.Name = "アクセス日時ToolStripMenuItem"
        Me.アクセス日時ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.アクセス日時ToolStripMenuItem.Text = "アクセス日時"
        '
        'タイトルToolStripMenuItem
        '
        Me.タイトルToolStripMenuItem.Checked = True
        Me.タイトルToolStripMenuItem.CheckOnClick = True
        Me.タイトルToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.タイトルToolStripMenuItem.Name = "タイトルToolStripMenuItem"
        Me.タイトルToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.タイトルToolStripMenuItem.Text = "タイトル"
        '
        '表題ToolStripMenuItem
        '
        Me.表題ToolStripMenuItem.Checked = True
        Me.表題ToolStripMenuItem.CheckOnClick = True
        Me.表題ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.表題ToolStripMenuItem.Name = "表題ToolStripMenuItem"
        Me.表題ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.表題ToolStripMenuItem.Text = "表題"
        '
        'カテゴリToolStripMenuItem
        '
        Me.カテゴリToolStripMenuItem.Checked = True
        Me.カテゴリToolStripMenuItem.CheckOnClick = True
        Me.カテゴリToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.カテゴリToolStripMenuItem.Name = "カテゴリToolStripMenuItem"
        Me.カテゴリToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.カテゴリToolStripMenuItem.Text = "カテゴリ"
        '
        '作成者ToolStripMenuItem
        '
        Me.作成者ToolStripMenuItem.Checked = True
        Me.作成者ToolStripMenuItem.CheckOnClick = True
        Me.作成者ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.作成者ToolStripMenuItem.Name = "作成者ToolStripMenuItem"
        Me.作成者ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.作成者ToolStripMenuItem.Text = "作成者"
        '
        'キーワードToolStripMenuItem
        '
        Me.キーワードToolStripMenuItem.Checked = True
        Me.キーワードToolStripMenuItem.CheckOnClick = True
        Me.キーワードToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.キーワードToolStripMenuItem.Name = "キーワードToolStripMenuItem"
        Me.キーワードToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.キーワードToolStripMenuItem.Text = "キーワード"
        '
        'コメントToolStripMenuItem
        '
        Me.コメントToolStripMenuItem.Checked = True
        Me.コメントToolStripMenuItem.CheckOnClick = True
        Me.コメントToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.コメントToolStripMenuItem.Name = "コメントToolStripMenuItem"
        Me.コメントToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.コメントToolStripMenuItem.Text = "コメント"
        '
        '会社名ToolStripMenuItem
        '
        Me.会社名ToolStripMenuItem.Checked = True
        Me.会社名ToolStripMenuItem.CheckOnClick = True
        Me.会社名ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.会社名ToolStripMenuItem.Name = "会社名ToolStripMenuItem"
        Me.会社名ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.会社名ToolStripMenuItem.Text = "会社名"
        '
        '最終保存者ToolStripMenuItem
        '
        Me.最終保存者ToolStripMenuItem.Checked = True
        Me.最終保存者ToolStripMenuItem.CheckOnClick = True
        Me.最終保存者ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.最終保存者ToolStripMenuItem.Name = "最終保存者ToolStripMenuItem"
        Me.最終保存者ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.最終保存者ToolStripMenuItem.Text = "最終保存者"
        '
        'マネージャToolStripMenuItem
        '
        Me.マネージャToolStripMenuItem.Checked = True
        Me.マネージャToolStripMenuItem.CheckOnClick = True
        Me.マネージャToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.マネージャToolStripMenuItem.Name = "マネージャToolStripMenuItem"
        Me.マネージャToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.マネージャToolStripMenuItem.Text = "マネージャ"
        '
        '改訂番号ToolStripMenuItem
        '
        Me.改訂番号ToolStripMenuItem.Checked = True
        Me.改訂番号ToolStripMenuItem.CheckOnClick = True
        Me.改訂番号ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.改訂番号ToolStripMenuItem.Name = "改訂番号ToolStripMenuItem"
        Me.改訂番号ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.改訂番号ToolStripMenuItem.Text = "改訂番号"
        '
        'アプリケーション名ToolStripMenuItem
        '
        Me.アプリケーション名ToolStripMenuItem.Checked = True
        Me.アプリケーション名ToolStripMenuItem.CheckOnClick = True
        Me.アプリケーション名ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.アプリケーション名ToolStripMenuItem.Name = "アプリケーション名ToolStripMenuItem"
        Me.アプリケーション名ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.アプリケーション名ToolStripMenuItem.Text = "アプリケーション名"
        '
        'バイト数ToolStripMenuItem
        '
        Me.バイト数ToolStripMenuItem.Checked = True
        Me.バイト数ToolStripMenuItem.CheckOnClick = True
        Me.バイト数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.バイト数ToolStripMenuItem.Name = "バイト数ToolStripMenuItem"
        Me.バイト数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.バイト数ToolStripMenuItem.Text = "バイト数"
        '
        '文字数ToolStripMenuItem
        '
        Me.文字数ToolStripMenuItem.Checked = True
        Me.文字数ToolStripMenuItem.CheckOnClick = True
        Me.文字数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.文字数ToolStripMenuItem.Name = "文字数ToolStripMenuItem"
        Me.文字数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.文字数ToolStripMenuItem.Text = "文字数"
        '
        'スペースを含む文字数ToolStripMenuItem
        '
        Me.スペースを含む文字数ToolStripMenuItem.Checked = True
        Me.スペースを含む文字数ToolStripMenuItem.CheckOnClick = True
        Me.スペースを含む文字数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.スペースを含む文字数ToolStripMenuItem.Name = "スペースを含む文字数ToolStripMenuItem"
        Me.スペースを含む文字数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.スペースを含む文字数ToolStripMenuItem.Text = "スペースを含む文字数"
        '
        '作成日ToolStripMenuItem
        '
        Me.作成日ToolStripMenuItem.Checked = True
        Me.作成日ToolStripMenuItem.CheckOnClick = True
        Me.作成日ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.作成日ToolStripMenuItem.Name = "作成日ToolStripMenuItem"
        Me.作成日ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.作成日ToolStripMenuItem.Text = "作成日"
        '
        '最終印刷日ToolStripMenuItem
        '
        Me.最終印刷日ToolStripMenuItem.Checked = True
        Me.最終印刷日ToolStripMenuItem.CheckOnClick = True
        Me.最終印刷日ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.最終印刷日ToolStripMenuItem.Name = "最終印刷日ToolStripMenuItem"
        Me.最終印刷日ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.最終印刷日ToolStripMenuItem.Text = "最終印刷日"
        '
        '最終保存日ToolStripMenuItem
        '
        Me.最終保存日ToolStripMenuItem.Checked = True
        Me.最終保存日ToolStripMenuItem.CheckOnClick = True
        Me.最終保存日ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.最終保存日ToolStripMenuItem.Name = "最終保存日ToolStripMenuItem"
        Me.最終保存日ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.最終保存日ToolStripMenuItem.Text = "最終保存日"
        '
        '非表示スライドの数ToolStripMenuItem
        '
        Me.非表示スライドの数ToolStripMenuItem.Checked = True
        Me.非表示スライドの数ToolStripMenuItem.CheckOnClick = True
        Me.非表示スライドの数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.非表示スライドの数ToolStripMenuItem.Name = "非表示スライドの数ToolStripMenuItem"
        Me.非表示スライドの数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.非表示スライドの数ToolStripMenuItem.Text = "非表示スライドの数"
        '
        '行数ToolStripMenuItem
        '
        Me.行数ToolStripMenuItem.Checked = True
        Me.行数ToolStripMenuItem.CheckOnClick = True
        Me.行数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.行数ToolStripMenuItem.Name = "行数ToolStripMenuItem"
        Me.行数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.行数ToolStripMenuItem.Text = "行数"
        '
        'マルチメディアクリップの数ToolStripMenuItem
        '
        Me.マルチメディアクリップの数ToolStripMenuItem.Checked = True
        Me.マルチメディアクリップの数ToolStripMenuItem.CheckOnClick = True
        Me.マルチメディアクリップの数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.マルチメディアクリップの数ToolStripMenuItem.Name = "マルチメディアクリップの数ToolStripMenuItem"
        Me.マルチメディアクリップの数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.マルチメディアクリップの数ToolStripMenuItem.Text = "マルチメディアクリップの数"
        '
        'メモ数ToolStripMenuItem
        '
        Me.メモ数ToolStripMenuItem.Checked = True
        Me.メモ数ToolStripMenuItem.CheckOnClick = True
        Me.メモ数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.メモ数ToolStripMenuItem.Name = "メモ数ToolStripMenuItem"
        Me.メモ数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.メモ数ToolStripMenuItem.Text = "メモ数"
        '
        'ページ数ToolStripMenuItem
        '
        Me.ページ数ToolStripMenuItem.Checked = True
        Me.ページ数ToolStripMenuItem.CheckOnClick = True
        Me.ページ数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ページ数ToolStripMenuItem.Name = "ページ数ToolStripMenuItem"
        Me.ページ数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.ページ数ToolStripMenuItem.Text = "ページ数"
        '
        '段落数ToolStripMenuItem
        '
        Me.段落数ToolStripMenuItem.Checked = True
        Me.段落数ToolStripMenuItem.CheckOnClick = True
        Me.段落数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.段落数ToolStripMenuItem.Name = "段落数ToolStripMenuItem"
        Me.段落数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.段落数ToolStripMenuItem.Text = "段落数"
        '
        '印刷形式ToolStripMenuItem
        '
        Me.印刷形式ToolStripMenuItem.Checked = True
        Me.印刷形式ToolStripMenuItem.CheckOnClick = True
        Me.印刷形式ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.印刷形式ToolStripMenuItem.Name = "印刷形式ToolStripMenuItem"
        Me.印刷形式ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.印刷形式ToolStripMenuItem.Text = "印刷形式"
        '
        '共有文書ToolStripMenuItem
        '
        Me.共有文書ToolStripMenuItem.Checked = True
        Me.共有文書ToolStripMenuItem.CheckOnClick = True
        Me.共有文書ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.共有文書ToolStripMenuItem.Name = "共有文書ToolStripMenuItem"
        Me.共有文書ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.共有文書ToolStripMenuItem.Text = "共有文書"
        '
        'スライド数ToolStripMenuItem
        '
        Me.スライド数ToolStripMenuItem.Checked = True
        Me.スライド数ToolStripMenuItem.CheckOnClick = True
        Me.スライド数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.スライド数ToolStripMenuItem.Name = "スライド数ToolStripMenuItem"
        Me.スライド数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.スライド数ToolStripMenuItem.Text = "スライド数"
        '
        'テンプレートToolStripMenuItem
        '
        Me.テンプレートToolStripMenuItem.Checked = True
        Me.テンプレートToolStripMenuItem.CheckOnClick = True
        Me.テンプレートToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.テンプレートToolStripMenuItem.Name = "テンプレートToolStripMenuItem"
        Me.テンプレートToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.テンプレートToolStripMenuItem.Text = "テンプレート"
        '
        '編集時間ToolStripMenuItem
        '
        Me.編集時間ToolStripMenuItem.Checked = True
        Me.編集時間ToolStripMenuItem.CheckOnClick = True
        Me.編集時間ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.編集時間ToolStripMenuItem.Name = "編集時間ToolStripMenuItem"
        Me.編集時間ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.編集時間ToolStripMenuItem.Text = "編集時間"
        '
        'バージョンToolStripMenuItem
        '
        Me.バージョンToolStripMenuItem.Checked = True
        Me.バージョンToolStripMenuItem.CheckOnClick = True
        Me.バージョンToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.バージョンToolStripMenuItem.Name = "バージョンToolStripMenuItem"
        Me.バージョンToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.バージョンToolStripMenuItem.Text = "バージョン"
        '
        '単語数ToolStripMenuItem
        '
        Me.単語数ToolStripMenuItem.Checked = True
        Me.単語数ToolStripMenuItem.CheckOnClick = True
        Me.単語数ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.単語数ToolStripMenuItem.Name = "単語数ToolStripMenuItem"
        Me.単語数ToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.単語数ToolStripMenuItem.Text = "単語数"
        '
        'バージョン情報VToolStripMenuItem
        '
        Me.バージョン情報VToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsm更新, Me.Tsm最新確認, Me.ToolStripSeparator2, Me.Tsmバージョン情報})
        Me.バージョン情報VToolStripMenuItem.Name = "バージョン情報VToolStripMenuItem"
        Me.バージョン情報VToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.バージョン情報VToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.バージョン情報VToolStripMenuItem.Text = "その他(&O)"
        '
        'Tsm更新
        '
        Me.Tsm更新.Name = "Tsm更新"
        Me.Tsm更新.Size = New System.Drawing.Size(228, 22)
        Me.Tsm更新.Text = "ソフトウェアの更新(&N)"
        '
        'Tsm最新確認
        '
        Me.Tsm最新確認.Checked = True
        Me.Tsm最新確認.CheckOnClick = True
        Me.Tsm最新確認.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Tsm最新確認.Name = "Tsm最新確認"
        Me.Tsm最新確認.Size = New System.Drawing.Size(228, 22)
        Me.Tsm最新確認.Text = "最新バージョンを自動的に確認"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'Tsmバージョン情報
        '
        Me.Tsmバージョン情報.Name = "Tsmバージョン情報"
        Me.Tsmバージョン情報.Size = New System.Drawing.Size(228, 22)
        Me.Tsmバージョン情報.Text = "バージョン情報(&V)"
        '
        'TabMAIN
        '
        Me.TabMAIN.Controls.Add(Me.Tabプロパティ編集)
        Me.TabMAIN.Controls.Add(Me.Tabフォルダ編集)
        Me.TabMAIN.Controls.Add(Me.Tab仮想フォルダ)
        Me.TabMAIN.Controls.Add(Me.Tab対象フォルダ)
        Me.TabMAIN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMAIN.ItemSize = New System.Drawing.Size(140, 17)
        Me.TabMAIN.Location = New System.Drawing.Point(0, 24)
        Me.TabMAIN.Name = "TabMAIN"
        Me.TabMAIN.SelectedIndex = 0
        Me.TabMAIN.Size = New System.Drawing.Size(792, 520)
        Me.TabMAIN.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabMAIN.TabIndex = 16
        Me.TabMAIN.TabStop = False
        '
        'Tabプロパティ編集
        '
        Me.Tabプロパティ編集.BackColor = System.Drawing.Color.Transparent
        Me.Tabプロパティ編集.Controls.Add(Me.Dgvファイル編集)
        Me.Tabプロパティ編集.Controls.Add(Me.Panel4)
        Me.Tabプロパティ編集.Controls.Add(Me.Panel1)
        Me.Tabプロパティ編集.Location = New System.Drawing.Point(4, 21)
        Me.Tabプロパティ編集.Name = "Tabプロパティ編集"
        Me.Tabプロパティ編集.Size = New System.Drawing.Size(784, 495)
        Me.Tabプロパティ編集.TabIndex = 2
        Me.Tabプロパティ編集.Text = "プロパティ編集"
        Me.Tabプロパティ編集.UseVisualStyleBackColor = True
        '
        'Dgvファイル編集
        '
        Me.Dgvファイル編集.AllowUserToAddRows = False
        Me.Dgvファイル編集.AllowUserToDeleteRows = False
        Me.Dgvファイル編集.AllowUserToOrderColumns = True
        Me.Dgvファイル編集.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.Dgvファイル編集.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Dgvファイル編集.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Dgvファイル編集.ColumnHeadersHeight = 26
        Me.Dgvファイル編集.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvファイル編集.DefaultCellStyle = DataGridViewCellStyle1
        Me.Dgvファイル編集.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgvファイル編集.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Dgvファイル編集.Location = New System.Drawing.Point(0, 30)
        Me.Dgvファイル編集.MultiSelect = False
        Me.Dgvファイル編集.Name = "Dgvファイル編集"
        Me.Dgvファイル編集.RowHeadersVisible = False
        Me.Dgvファイル編集.RowHeadersWidth = 26
        Me.Dgvファイル編集.RowTemplate.Height = 21
        Me.Dgvファイル編集.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dgvファイル編集.Size = New System.Drawing.Size(784, 435)
        Me.Dgvファイル編集.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Btn元に戻す)
        Me.Panel4.Controls.Add(Me.Btn更新)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 465)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(784, 30)
        Me.Panel4.TabIndex = 49
        '
        'Btn元に戻す
        '
        Me.Btn元に戻す.Enabled = False
        Me.Btn元に戻す.Location = New System.Drawing.Point(159, 4)
        Me.Btn元に戻す.Name = "Btn元に戻す"
        Me.Btn元に戻す.Size = New System.Drawing.Size(150, 23)
        Me.Btn元に戻す.TabIndex = 6
        Me.Btn元に戻す.Text = "元に戻す(&Z)"
        Me.Btn元に戻す.UseVisualStyleBackColor = True
        '
        'Btn更新
        '
        Me.Btn更新.Enabled = False
        Me.Btn更新.Location = New System.Drawing.Point(3, 4)
        Me.Btn更新.Name = "Btn更新"
        Me.Btn更新.Size = New System.Drawing.Size(150, 23)
        Me.Btn更新.TabIndex = 5
        Me.Btn更新.Text = "更新(&S)"
        Me.Btn更新.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Chkアクセス日時)
        Me.Panel1.Controls.Add(Me.BtnExcelImport)
        Me.Panel1.Controls.Add(Me.BtnExcelExport)
        Me.Panel1.Controls.Add(Me.Btnフォルダを開く)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 30)
        Me.Panel1.TabIndex = 47
        '
        'Chkアクセス日時
        '
        Me.Chkアクセス日時.AutoSize = True
        Me.Chkアクセス日時.Checked = True
        Me.Chkアクセス日時.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkアクセス日時.Location = New System.Drawing.Point(471, 8)
        Me.Chkアクセス日時.Name = "Chkアクセス日時"
        Me.Chkアクセス日時.Size = New System.Drawing.Size(258, 16)
        Me.Chkアクセス日時.TabIndex = 3
        Me.Chkアクセス日時.TabStop = False
        Me.Chkアクセス日時.Text = "ExcelImport時にアクセス日時を反映しない"
        Me.Chkアクセス日時.UseVisualStyleBackColor = True
        '
        'BtnExcelImport
        '
        Me.BtnExcelImport.Location = New System.Drawing.Point(315, 4)
        Me.BtnExcelImport.Name = "BtnExcelImport"
        Me.BtnExcelImport.Size = New System.Drawing.Size(150, 23)
        Me.BtnExcelImport.TabIndex = 2
        Me.BtnExcelImport.Text = "ExcelImport(&I)"
        Me.BtnExcelImport.UseVisualStyleBackColor = True
        '
        'BtnExcelExport
        '
        Me.BtnExcelExport.Enabled = False
        Me.BtnExcelExport.Location = New System.Drawing.Point(159, 4)
        Me.BtnExcelExport.Name = "BtnExcelExport"
        Me.BtnExcelExport.Size = New System.Drawing.Size(150, 23)
        Me.BtnExcelExport.TabIndex = 1
        Me.BtnExcelExport.Text = "ExcelExport(&E)"
        Me.BtnExcelExport.UseVisualStyleBackColor = True
        '
        'Btnフォルダを開く
        '
        Me.Btnフォルダを開く.Location = New System.Drawing.Point(3, 4)
        Me.Btnフォルダを開く.Name = "Btnフォルダを開く"
        Me.Btnフォルダを開く.Size = New System.Drawing.Size(150, 23)
        Me.Btnフォルダを開く.TabIndex = 0
        Me.Btnフォルダを開く.Text = "フォルダを開く(&A)"
        Me.Btnフォルダを開く.UseVisualStyleBackColor = True
        '
        'Tabフォルダ編集
        '
        Me.Tabフォルダ編集.Controls.Add(Me.Dgvフォルダ編集)
        Me.Tabフォルダ編集.Controls.Add(Me.Panel6)
        Me.Tabフォルダ編集.Controls.Add(Me.Panel5)
        Me.Tabフォルダ編集.Location = New System.Drawing.Point(4, 21)
        Me.Tabフォルダ編集.Name = "Tabフォルダ編集"
        Me.Tabフォルダ編集.Size = New System.Drawing.Size(784, 495)
        Me.Tabフォルダ編集.TabIndex = 3
        Me.Tabフォルダ編集.Text = "フォルダ編集"
        Me.Tabフォルダ編集.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Btn元に戻すF)
        Me.Panel6.Controls.Add(Me.Btn更新F)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 465)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(784, 30)
        Me.Panel6.TabIndex = 50
        '
        'Btn元に戻すF
        '
        Me.Btn元に戻すF.Enabled = False
        Me.Btn元に戻すF.Location = New System.Drawing.Point(159, 4)
        Me.Btn元に戻すF.Name = "Btn元に戻すF"
        Me.Btn元に戻すF.Size = New System.Drawing.Size(150, 23)
        Me.Btn元に戻すF.TabIndex = 6
        Me.Btn元に戻すF.Text = "元に戻す(&Z)"
        Me.Btn元に戻すF.UseVisualStyleBackColor = True
        '
        'Btn更新F
        '
        Me.Btn更新F.Enabled = False
        Me.Btn更新F.Location = New System.Drawing.Point(3, 4)
        Me.Btn更新F.Name = "Btn更新F"
        Me.Btn更新F.Size = New System.Drawing.Size(150, 23)
        Me.Btn更新F.TabIndex = 5
        Me.Btn更新F.Text = "更新(&S)"
        Me.Btn更新F.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Chkアクセス日時F)
        Me.Panel5.Controls.Add(Me.BtnExcelImportF)
        Me.Panel5.Controls.Add(Me.BtnExcelExportF)
        Me.Panel5.Controls.Add(Me.Btnフォルダを開くF)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(784, 30)
        Me.Panel5.TabIndex = 48
        '
        'Chkアクセス日時F
        '
        Me.Chkアクセス日時F.AutoSize = True
        Me.Chkアクセス日時F.Checked = True
        Me.Chkアクセス日時F.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkアクセス日時F.Location = New System.Drawing.Point(471, 8)
        Me.Chkアクセス日時F.Name = "Chkアクセス日時F"
        Me.Chkアクセス日時F.Size = New System.Drawing.Size(258, 16)
        Me.Chkアクセス日時F.TabIndex = 3
        Me.Chkアクセス日時F.TabStop = False
        Me.Chkアクセス日時F.Text = "ExcelImport時にアクセス日時を反映しない"
        Me.Chkアクセス日時F.UseVisualStyleBackColor = True
        '
        'BtnExcelImportF
        '
        Me.BtnExcelImportF.Location = New System.Drawing.Point(315, 4)
        Me.BtnExcelImportF.Name = "BtnExcelImportF"
        Me.BtnExcelImportF.Size = New System.Drawing.Size(150, 23)
        Me.BtnExcelImportF.TabIndex = 2
        Me.BtnExcelImportF.Text = "ExcelImport(&I)"
        Me.BtnExcelImportF.UseVisualStyleBackColor = True
        '
        'BtnExcelExportF
        '
        Me.BtnExcelExportF.Enabled = False
        Me.BtnExcelExportF.Location = New System.Drawing.Point(159, 4)
        Me.BtnExcelExportF.Name = "BtnExcelExportF"
        Me.BtnExcelExportF.Size = New System.Drawing.Size(150, 23)
        Me.BtnExcelExportF.TabIndex = 1
        Me.BtnExcelExportF.Text = "ExcelExport(&E)"
        Me.BtnExcelExportF.UseVisualStyleBackColor = True
        '
        'Btnフォルダを開くF
        '
        Me.Btnフォルダを開くF.Location = New System.Drawing.Point(3, 4)
        Me.Btnフォルダを開くF.Name = "Btnフォルダを開くF"
        Me.Btnフォルダを開くF.Size = New System.Drawing.Size(150, 23)
        Me.Btnフォルダを開くF.TabIndex = 0
        Me.Btnフォルダを開くF.Text = "フォルダを開く(&A)"
        Me.Btnフォルダを開くF.UseVisualStyleBackColor = True
        '
        'Tab仮想フォルダ
        '
        Me.Tab仮想フォルダ.BackColor = System.Drawing.Color.Transparent
        Me.Tab仮想フォルダ.Controls.Add(Me.SplitContainer1)
        Me.Tab仮想フォルダ.Controls.Add(Me.Panel3)
        Me.Tab仮想フォルダ.Location = New System.Drawing.Point(4, 21)
        Me.Tab仮想フォルダ.Name = "Tab仮想フォルダ"
        Me.Tab仮想フォルダ.Size = New System.Drawing.Size(784, 495)
        Me.Tab仮想フォルダ.TabIndex = 1
        Me.Tab仮想フォルダ.Text = "仮想フォルダ"
        Me.Tab仮想フォルダ.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 30)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Trv仮想フォルダ)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Dgvファイル検索)
        Me.SplitContainer1.Size = New System.Drawing.Size(784, 465)
        Me.SplitContainer1.SplitterDistance = 195
        Me.SplitContainer1.TabIndex = 50
        Me.SplitContainer1.TabStop = False
        '
        'Trv仮想フォルダ
        '
        Me.Trv仮想フォルダ.AllowDrop = True
        Me.Trv仮想フォルダ.ContextMenuStrip = Me.Ctm分類
        Me.Trv仮想フォルダ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Trv仮想フォルダ.ImageIndex = 0
        Me.Trv仮想フォルダ.ImageList = Me.ImageList1
        Me.Trv仮想フォルダ.LabelEdit = True
        Me.Trv仮想フォルダ.Location = New System.Drawing.Point(0, 0)
        Me.Trv仮想フォルダ.Name = "Trv仮想フォルダ"
        Me.Trv仮想フォルダ.SelectedImageIndex = 0
        Me.Trv仮想フォルダ.ShowNodeToolTips = True
        Me.Trv仮想フォルダ.Size = New System.Drawing.Size(195, 465)
        Me.Trv仮想フォルダ.TabIndex = 3
        '
        'Ctm分類
        '
        Me.Ctm分類.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Ctm分類.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tsm仮想フォルダ追加, Me.Tsm仮想フォルダ編集, Me.Tsm仮想フォルダ削除})
        Me.Ctm分類.Name = "Ctm分類"
        Me.Ctm分類.Size = New System.Drawing.Size(185, 70)
        '
        'Tsm仮想フォルダ追加
        '
        Me.Tsm仮想フォルダ追加.Name = "Tsm仮想フォルダ追加"
        Me.Tsm仮想フォルダ追加.Size = New System.Drawing.Size(184, 22)
        Me.Tsm仮想フォルダ追加.Text = "仮想フォルダ追加(&W)"
        '
        'Tsm仮想フォルダ編集
        '
        Me.Tsm仮想フォルダ編集.Name = "Tsm仮想フォルダ編集"
        Me.Tsm仮想フォルダ編集.Size = New System.Drawing.Size(184, 22)
        Me.Tsm仮想フォルダ編集.Text = "仮想フォルダ編集(&U)"
        '
        'Tsm仮想フォルダ削除
        '
        Me.Tsm仮想フォルダ削除.Name = "Tsm仮想フォルダ削除"
        Me.Tsm仮想フォルダ削除.Size = New System.Drawing.Size(184, 22)
        Me.Tsm仮想フォルダ削除.Text = "仮想フォルダ削除(&D)"
        '
        'Dgvファイル検索
        '
        Me.Dgvファイル検索.AllowUserToAddRows = False
        Me.Dgvファイル検索.AllowUserToDeleteRows = False
        Me.Dgvファイル検索.AllowUserToOrderColumns = True
        Me.Dgvファイル検索.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.Dgvファイル検索.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Dgvファイル検索.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Dgvファイル検索.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Dgvファイル検索.ColumnHeadersHeight = 26
        Me.Dgvファイル検索.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvファイル検索.DefaultCellStyle = DataGridViewCellStyle3
        Me.Dgvファイル検索.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgvファイル検索.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Dgvファイル検索.Location = New System.Drawing.Point(0, 0)
        Me.Dgvファイル検索.MultiSelect = False
        Me.Dgvファイル検索.Name = "Dgvファイル検索"
        Me.Dgvファイル検索.RowHeadersVisible = False
        Me.Dgvファイル検索.RowHeadersWidth = 20
        Me.Dgvファイル検索.RowTemplate.Height = 21
        Me.Dgvファイル検索.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dgvファイル検索.ShowCellErrors = False
        Me.Dgvファイル検索.Size = New System.Drawing.Size(585, 465)
        Me.Dgvファイル検索.StandardTab = True
        Me.Dgvファイル検索.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Btn仮想フォルダ削除)
        Me.Panel3.Controls.Add(Me.Btn仮想フォルダ編集)
        Me.Panel3.Controls.Add(Me.Btn仮想フォルダ追加)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(784, 30)
        Me.Panel3.TabIndex = 49
        '
        'Btn仮想フォルダ削除
        '
        Me.Btn仮想フォルダ削除.Enabled = False
        Me.Btn仮想フォルダ削除.Location = New System.Drawing.Point(315, 4)
        Me.Btn仮想フォルダ削除.Name = "Btn仮想フォルダ削除"
        Me.Btn仮想フォルダ削除.Size = New System.Drawing.Size(150, 23)
        Me.Btn仮想フォルダ削除.TabIndex = 2
        Me.Btn仮想フォルダ削除.TabStop = False
        Me.Btn仮想フォルダ削除.Text = "仮想フォルダ削除(&D)"
        Me.Btn仮想フォルダ削除.UseVisualStyleBackColor = True
        '
        'Btn仮想フォルダ編集
        '
        Me.Btn仮想フォルダ編集.Enabled = False
        Me.Btn仮想フォルダ編集.Location = New System.Drawing.Point(159, 4)
        Me.Btn仮想フォルダ編集.Name = "Btn仮想フォルダ編集"
        Me.Btn仮想フォルダ編集.Size = New System.Drawing.Size(150, 23)
        Me.Btn仮想フォルダ編集.TabIndex = 1
        Me.Btn仮想フォルダ編集.TabStop = False
        Me.Btn仮想フォルダ編集.Text = "仮想フォルダ編集(&U)"
        Me.Btn仮想フォルダ編集.UseVisualStyleBackColor = True
        '
        'Btn仮想フォルダ追加
        '
        Me.Btn仮想フォルダ追加.Location = New System.Drawing.Point(3, 4)
        Me.Btn仮想フォルダ追加.Name = "Btn仮想フォルダ追加"
        Me.Btn仮想フォルダ追加.Size = New System.Drawing.Size(150, 23)
        Me.Btn仮想フォルダ追加.TabIndex = 0
        Me.Btn仮想フォルダ追加.TabStop = False
        Me.Btn仮想フォルダ追加.Text = "仮想フォルダ追加(&A)"
        Me.Btn仮想フォルダ追加.UseVisualStyleBackColor = True
        '
        'Tab対象フォルダ
        '
        Me.Tab対象フォルダ.BackColor = System.Drawing.Color.Transparent
        Me.Tab対象フォルダ.Controls.Add(Me.Lsv対象フォルダ)
        Me.Tab対象フォルダ.Controls.Add(Me.Panel2)
        Me.Tab対象フォルダ.Location = New System.Drawing.Point(4, 21)
        Me.Tab対象フォルダ.Name = "Tab対象フォルダ"
        Me.Tab対象フォルダ.Size = New System.Drawing.Size(784, 495)
        Me.Tab対象フォルダ.TabIndex = 0
        Me.Tab対象フォルダ.Text = "仮想対象フォルダ"
        Me.Tab対象フォルダ.UseVisualStyleBackColor = True
        '
        'Lsv対象フォルダ
        '
        Me.Lsv対象フォルダ.AllowDrop = True
        Me.Lsv対象フォルダ.CheckBoxes = True
        Me.Lsv対象フォルダ.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.Lsv対象フォルダ.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lsv対象フォルダ.FullRowSelect = True
        Me.Lsv対象フォルダ.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.Lsv対象フォルダ.HideSelection = False
        Me.Lsv対象フォルダ.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Lsv対象フォルダ.Location = New System.Drawing.Point(0, 30)
        Me.Lsv対象フォルダ.Name = "Lsv対象フォルダ"
        Me.Lsv対象フォルダ.Size = New System.Drawing.Size(784, 465)
        Me.Lsv対象フォルダ.TabIndex = 3
        Me.Lsv対象フォルダ.UseCompatibleStateImageBehavior = False
        Me.Lsv対象フォルダ.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "フルパス"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "合計サイズ"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ファイル数"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 100
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Btn再読込)
        Me.Panel2.Controls.Add(Me.Btn対象フォルダ削除)
        Me.Panel2.Controls.Add(Me.Btn対象フォルダ追加)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(784, 30)
        Me.Panel2.TabIndex = 48
        '
        'Btn再読込
        '
        Me.Btn再読込.Location = New System.Drawing.Point(315, 4)
        Me.Btn再読込.Name = "Btn再読込"
        Me.Btn再読込.Size = New System.Drawing.Size(150, 23)
        Me.Btn再読込.TabIndex = 2
        Me.Btn再読込.Text = "対象ファイル再読込(&R)"
        Me.Btn再読込.UseVisualStyleBackColor = True
        '
        'Btn対象フォルダ削除
        '
        Me.Btn対象フォルダ削除.Enabled = False
        Me.Btn対象フォルダ削除.Location = New System.Drawing.Point(159, 4)
        Me.Btn対象フォルダ削除.Name = "Btn対象フォルダ削除"
        Me.Btn対象フォルダ削除.Size = New System.Drawing.Size(150, 23)
        Me.Btn対象フォルダ削除.TabIndex = 1
        Me.Btn対象フォルダ削除.Text = "対象フォルダ削除(&D)"
        Me.Btn対象フォルダ削除.UseVisualStyleBackColor = True
        '
        'Btn対象フォルダ追加
        '
        Me.Btn対象フォルダ追加.Location = New System.Drawing.Point(3, 4)
        Me.Btn対象フォルダ追加.Name = "Btn対象フォルダ追加"
        Me.Btn対象フォルダ追加.Size = New System.Drawing.Size(150, 23)
        Me.Btn対象フォルダ追加.TabIndex = 0
        Me.Btn対象フォルダ追加.Text = "対象フォルダ追加(&A)"
        Me.Btn対象フォルダ追加.UseVisualStyleBackColor = True
        '
        'Fbdフォルダ
        '
        Me.Fbdフォルダ.Description = "追加するフォルダを選択して下さい。"
        Me.Fbdフォルダ.ShowNewFolderButton = False
        '
        'Sfdファイル
        '
        '
        'Ofdファイル
        '
        '
        'DS0000
        '
        Me.DS0000.DataSetName = "DS0000"
        Me.DS0000.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(159, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(150, 23)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "元に戻す(&Z)"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(150, 23)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "更新(&S)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Dgvフォルダ編集
        '
        Me.Dgvフォルダ編集.AllowUserToAddRows = False
        Me.Dgvフォルダ編集.AllowUserToDeleteRows = False
        Me.Dgvフォルダ編集.AllowUserToOrderColumns = True
        Me.Dgvフォルダ編集.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        Me.Dgvフォルダ編集.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Dgvフォルダ編集.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Dgvフォルダ編集.ColumnHeadersHeight = 26
        Me.Dgvフォルダ編集.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Dgvフォルダ編集.DefaultCellStyle = DataGridViewCellStyle2
        Me.Dgvフォルダ編集.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dgvフォルダ編集.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Dgvフォルダ編集.Location = New System.Drawing.Point(0, 30)
        Me.Dgvフォルダ編集.MultiSelect = False
        Me.Dgvフォルダ編集.Name = "Dgvフォルダ編集"
        Me.Dgvフォルダ編集.RowHeadersVisible = False
        Me.Dgvフォルダ編集.RowHeadersWidth = 26
        Me.Dgvフォルダ編集.RowTemplate.Height = 21
        Me.Dgvフォルダ編集.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Dgvフォルダ編集.Size = New System.Drawing.Size(784, 435)
        Me.Dgvフォルダ編集.TabIndex = 51
        '
        'Frm0000MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.TabMAIN)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(450, 300)
        Me.Name = "Frm0000MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Properchange"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabMAIN.ResumeLayout(False)
        Me.Tabプロパティ編集.ResumeLayout(False)
        CType(Me.Dgvファイル編集, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Tabフォルダ編集.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Tab仮想フォルダ.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Ctm分類.ResumeLayout(False)
        CType(Me.Dgvファイル検索, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Tab対象フォルダ.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.DS0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dgvフォルダ編集, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
