' Sets up the columns of the file-editing grid and switches columns of both file grids on or off
' from the checked state of the column menu items. S_Dgvファイル編集_INIT builds thirty-eight columns,
' prefixed _00 to _37, through S_Grid_DGVT, taking each name from the DTFile table of DSG so that
' grid columns and table columns share names. S_DgvCol_Visible then walks the search grid and the
' edit grid by column position, tying position n in each grid to the menu item for the column
' whose prefix is _n. Both grids share one set of menu items. The edit grid's columns must exist
' before the visibility pass has anything there to set.
Partial Public Class Frm0000MAIN

    '-----------------------------------------------------------------------------------------------------------------------------------
    'INIT
    '-----------------------------------------------------------------------------------------------------------------------------------

    '-------------------------------------------------------------------------------
    'Dgvファイル編集 初期設定
    '-------------------------------------------------------------------------------
    Public Sub S_Dgvファイル編集_INIT()
        ' Each column is declared through one S_Grid_DGVT call with fifteen arguments in the same
        ' order: grid, column name, value type, width, alignment, then ten further settings. Names
        ' are read from DSG.DTFile's ColumnName properties instead of typed as text, so a renamed
        ' data-set column carries through to the grid without editing this routine.
        With DSG
            With .DTFile
                ' The folder and current-name columns (_00, _01) share one argument pattern: width
                ' 100, MiddleLeft, 0 in the sixth place, True in the tenth, 1 in the thirteenth
                ' and Automatic sorting. Later calls are easiest to read against this pattern.
                S_Grid_DGVT(Dgvファイル編集, ._00_フォルダColumn.ColumnName, GetType(String), 100, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                ' _01 is set up exactly like _00, and the edit grid pins both of them visible in
                ' S_DgvCol_Visible, so neither one can be hidden from the menu there.
                S_Grid_DGVT(Dgvファイル編集, ._01_現在の名前Column.ColumnName, GetType(String), 100, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                ' _02 and _03 are the only calls with 255 in the sixth place. With False in the
                ' tenth place, 0 in the thirteenth and NotSortable, they differ from _00 and _01
                ' in every one of those settings, not just one.
                S_Grid_DGVT(Dgvファイル編集, ._02_名前Column.ColumnName, GetType(String), 100, _
                            DataGridViewContentAlignment.MiddleLeft, 255, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                ' The extension column keeps the name column's settings and only narrows the width
                ' from 100 to 50.
                S_Grid_DGVT(Dgvファイル編集, ._03_拡張子Column.ColumnName, GetType(String), 50, _
                            DataGridViewContentAlignment.MiddleLeft, 255, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                ' _04 is passed as String yet aligned MiddleRight, like the Integer count columns
                ' from _19 on. Its settings otherwise match _00 and _01, including Automatic
                ' sorting.
                S_Grid_DGVT(Dgvファイル編集, ._04_サイズColumn.ColumnName, GetType(String), 66, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                ' _05 to _07 are the only DateTime columns and the only ones given a text pattern,
                ' yyyy/MM/dd HH:mm:ss, in the eighth place. All three are width 120 and
                ' NotSortable, with False in the tenth place and 0 in the thirteenth.
                S_Grid_DGVT(Dgvファイル編集, ._05_作成日時Column.ColumnName, GetType(DateTime), 120, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._06_更新日時Column.ColumnName, GetType(DateTime), 120, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._07_アクセス日時Column.ColumnName, GetType(DateTime), 120, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                ' _08 to _16 form one block of width-200 String columns that are MiddleLeft and
                ' NotSortable, with False in the tenth place and 0 in the thirteenth. That matches
                ' _05 to _07 except for type, width and the empty eighth argument.
                S_Grid_DGVT(Dgvファイル編集, ._08_タイトルColumn.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._09_表題Column.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._10_カテゴリColumn.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._11_作成者Column.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._12_キーワードColumn.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._13_コメントColumn.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._14_会社名Column.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._15_最終保存者Column.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                S_Grid_DGVT(Dgvファイル編集, ._16_マネージャColumn.ColumnName, GetType(String), 200, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.NotSortable)
                ' From _17 to the end, every call returns to the _00 and _01 pattern (0 in the
                ' sixth place, True in the tenth, 1 in the thirteenth, Automatic sorting) at width
                ' 70. Only the type and the alignment vary within this tail.
                S_Grid_DGVT(Dgvファイル編集, ._17_改訂番号Column.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._18_アプリケーション名Column.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                ' The Integer columns in the tail are _19 to _21, _25 to _30, _33, _35 and _37,
                ' and each is MiddleRight. The String columns in the tail are all MiddleLeft.
                S_Grid_DGVT(Dgvファイル編集, ._19_バイト数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._20_文字数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._21_スペースを含む文字数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                ' _22 to _24 have date-like names but are passed as String with an empty eighth
                ' argument. Unlike _05 to _07, they get no date pattern, so their stored text is
                ' handed over unchanged.
                S_Grid_DGVT(Dgvファイル編集, ._22_作成日Column.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._23_最終印刷日Column.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._24_最終保存日Column.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._25_非表示スライドの数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._26_行数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._27_マルチメディアクリップ数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._28_メモ数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._29_ページ数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._30_段落数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                ' _31, _32, _34 and _36 are the String columns scattered among the Integer counts.
                ' Each is MiddleLeft, which is the only thing separating their calls from the
                ' neighbouring count columns.
                S_Grid_DGVT(Dgvファイル編集, ._31_印刷形式Column.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._32_共有文書Column.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._33_スライド数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._34_テンプレートColumn.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._35_編集時間Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                S_Grid_DGVT(Dgvファイル編集, ._36_バージョンColumn.ColumnName, GetType(String), 70, _
                            DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
                ' _37 is the last column, and 37 is also the highest Case in both loops of
                ' S_DgvCol_Visible. A column added after it would need a new Case in each loop, or
                ' its visibility would never follow the menu.
                S_Grid_DGVT(Dgvファイル編集, ._37_単語数Column.ColumnName, GetType(Integer), 70, _
                            DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
            End With
        End With
    End Sub

    '-------------------------------------------------------------------------------
    'Dgvファイル検索 可視・不可視設定
    'Dgvファイル編集 可視・不可視設定
    '-------------------------------------------------------------------------------
    Private Sub S_DgvCol_Visible()
        ' Col is reused by both loops below. Each pass reads the menu items' Checked values as
        ' they stand at the moment of the call, so the grids only reflect a menu change once this
        ' routine runs again.
        Dim Col As DataGridViewColumn
        ' The search grid is handled first. Columns are matched by Index, not by name, so the
        ' mapping is right only while this grid holds its columns in the same _00 to _37 order
        ' that S_Dgvファイル編集_INIT gives the edit grid.
        For Each Col In Dgvファイル検索.Columns
            ' There is no Case Else, so any column at position 38 or above keeps whatever Visible
            ' value it already had.
            Select Case Col.Index
                ' Positions 0 and 2 are forced visible whatever the menu holds, so no menu item
                ' can hide them in this grid.
                Case 0, 2
                    '非表示にできないやつはTRUE
                    Col.Visible = True
                ' Position 1 is forced hidden in the search grid even though the edit grid below
                ' pins the same position visible. No menu state can reveal it here.
                Case 1 'これはメニューにあってはいけない列だ
                    Col.Visible = False
                ' From position 3 on, column n takes the Checked value of the menu item for the _n
                ' column. For example, if 拡張子ToolStripMenuItem is unchecked, position 3 is hidden
                ' here and in the edit grid alike.
                Case 3 : Col.Visible = 拡張子ToolStripMenuItem.Checked
                Case 4 : Col.Visible = サイズToolStripMenuItem.Checked
                Case 5 : Col.Visible = 作成日時ToolStripMenuItem.Checked
                Case 6 : Col.Visible = 更新日時ToolStripMenuItem.Checked
                Case 7 : Col.Visible = アクセス日時ToolStripMenuItem.Checked
                Case 8 : Col.Visible = タイトルToolStripMenuItem.Checked
                Case 9 : Col.Visible = 表題ToolStripMenuItem.Checked
                Case 10 : Col.Visible = カテゴリToolStripMenuItem.Checked
                Case 11 : Col.Visible = 作成者ToolStripMenuItem.Checked
                Case 12 : Col.Visible = キーワードToolStripMenuItem.Checked
                Case 13 : Col.Visible = コメントToolStripMenuItem.Checked
                Case 14 : Col.Visible = 会社名ToolStripMenuItem.Checked
                ' Each of these lines assigns its menu item's Checked value directly, with no
                ' other condition, so a checked item always shows its column and an unchecked one
                ' always hides it.
                Case 15 : Col.Visible = 最終保存者ToolStripMenuItem.Checked
                Case 16 : Col.Visible = マネージャToolStripMenuItem.Checked
                Case 17 : Col.Visible = 改訂番号ToolStripMenuItem.Checked
                Case 18 : Col.Visible = アプリケーション名ToolStripMenuItem.Checked
                Case 19 : Col.Visible = バイト数ToolStripMenuItem.Checked
                Case 20 : Col.Visible = 文字数ToolStripMenuItem.Checked
                Case 21 : Col.Visible = スペースを含む文字数ToolStripMenuItem.Checked
                Case 22 : Col.Visible = 作成日ToolStripMenuItem.Checked
                Case 23 : Col.Visible = 最終印刷日ToolStripMenuItem.Checked
                Case 24 : Col.Visible = 最終保存日ToolStripMenuItem.Checked
                Case 25 : Col.Visible = 非表示スライドの数ToolStripMenuItem.Checked
                Case 26 : Col.Visible = 行数ToolStripMenuItem.Checked
                ' The menu item is named マルチメディアクリップの数 while the table column is _27_マルチメディアクリップ数.
                ' The only link between them is position 27, so renaming either one does not break
                ' the mapping, but moving the column does.
                Case 27 : Col.Visible = マルチメディアクリップの数ToolStripMenuItem.Checked
                Case 28 : Col.Visible = メモ数ToolStripMenuItem.Checked
                Case 29 : Col.Visible = ページ数ToolStripMenuItem.Checked
                Case 30 : Col.Visible = 段落数ToolStripMenuItem.Checked
                Case 31 : Col.Visible = 印刷形式ToolStripMenuItem.Checked
                Case 32 : Col.Visible = 共有文書ToolStripMenuItem.Checked
                Case 33 : Col.Visible = スライド数ToolStripMenuItem.Checked
                Case 34 : Col.Visible = テンプレートToolStripMenuItem.Checked
                Case 35 : Col.Visible = 編集時間ToolStripMenuItem.Checked
                Case 36 : Col.Visible = バージョンToolStripMenuItem.Checked
                ' Position 37 is the last one mapped in the search grid; the Case list covers 0 to
                ' 37 with no gaps.
                Case 37 : Col.Visible = 単語数ToolStripMenuItem.Checked
            End Select
        Next

        ' The edit grid gets the same menu-driven mapping for positions 3 to 37, so one menu item
        ' hides or shows the matching column in both grids at once.
        For Each Col In Dgvファイル編集.Columns
            Select Case Col.Index
                ' Here positions 0, 1 and 2 are all pinned visible. The column at position 1,
                ' hidden in the search grid, therefore always shows in the edit grid, and no menu
                ' item exists to change that.
                Case 0, 1, 2
                    '非表示にできないやつはTRUE
                    Col.Visible = True
                ' The Case lines from here to 37 mirror the search grid's list above. Changing a
                ' position in one list but not the other would make the same menu item drive
                ' different columns in the two grids.
                Case 3 : Col.Visible = 拡張子ToolStripMenuItem.Checked
                Case 4 : Col.Visible = サイズToolStripMenuItem.Checked
                Case 5 : Col.Visible = 作成日時ToolStripMenuItem.Checked
                Case 6 : Col.Visible = 更新日時ToolStripMenuItem.Checked
                Case 7 : Col.Visible = アクセス日時ToolStripMenuItem.Checked
                Case 8 : Col.Visible = タイトルToolStripMenuItem.Checked
                Case 9 : Col.Visible = 表題ToolStripMenuItem.Checked
                Case 10 : Col.Visible = カテゴリToolStripMenuItem.Checked
                Case 11 : Col.Visible = 作成者ToolStripMenuItem.Checked
                Case 12 : Col.Visible = キーワードToolStripMenuItem.Checked
                Case 13 : Col.Visible = コメントToolStripMenuItem.Checked
                Case 14 : Col.Visible = 会社名ToolStripMenuItem.Checked
                Case 15 : Col.Visible = 最終保存者ToolStripMenuItem.Checked
                Case 16 : Col.Visible = マネージャToolStripMenuItem.Checked
                Case 17 : Col.Visible = 改訂番号ToolStripMenuItem.Checked
                Case 18 : Col.Visible = アプリケーション名ToolStripMenuItem.Checked
                Case 19 : Col.Visible = バイト数ToolStripMenuItem.Checked
                Case 20 : Col.Visible = 文字数ToolStripMenuItem.Checked
                Case 21 : Col.Visible = スペースを含む文字数ToolStripMenuItem.Checked
                Case 22 : Col.Visible = 作成日ToolStripMenuItem.Checked
                Case 23 : Col.Visible = 最終印刷日ToolStripMenuItem.Checked
                Case 24 : Col.Visible = 最終保存日ToolStripMenuItem.Checked
                Case 25 : Col.Visible = 非表示スライドの数ToolStripMenuItem.Checked
                Case 26 : Col.Visible = 行数ToolStripMenuItem.Checked
                Case 27 : Col.Visible = マルチメディアクリップの数ToolStripMenuItem.Checked
                Case 28 : Col.Visible = メモ数ToolStripMenuItem.Checked
                Case 29 : Col.Visible = ページ数ToolStripMenuItem.Checked
                Case 30 : Col.Visible = 段落数ToolStripMenuItem.Checked
                Case 31 : Col.Visible = 印刷形式ToolStripMenuItem.Checked
                Case 32 : Col.Visible = 共有文書ToolStripMenuItem.Checked
                Case 33 : Col.Visible = スライド数ToolStripMenuItem.Checked
                Case 34 : Col.Visible = テンプレートToolStripMenuItem.Checked
                Case 35 : Col.Visible = 編集時間ToolStripMenuItem.Checked
                Case 36 : Col.Visible = バージョンToolStripMenuItem.Checked
                ' Positions 0 to 37 line up one to one with the thirty-eight S_Grid_DGVT calls in
                ' S_Dgvファイル編集_INIT. Adding or removing a column there means adjusting both Case
                ' lists here.
                Case 37 : Col.Visible = 単語数ToolStripMenuItem.Checked
            End Select
        Next
    End Sub
End Class
