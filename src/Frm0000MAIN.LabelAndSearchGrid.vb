' Keeps the main form's status labels in step with the selected tab and sets up the columns of the
' file search grid. The label routine does one of two things. If the caller passes a message, it
' shows that message. Otherwise it builds a count summary from the grid, change counter or folder
' table behind the current tab, toggles that tab's export button, and then repaints the form at
' once. The message path calls Mod0000.S_二重実行防止 with 0 and the summary path calls it with 1, so a
' call with a message is expected to be followed later by a call without one. The grid setup
' passes every column name of DSS.DTFile, in numbered order, to Mod0000.S_Grid_DGVT together with
' a type, width, alignment and other settings.
Partial Public Class Frm0000MAIN

    ''' <summary>ラベルを更新する</summary>
    Sub S_ラベル_Disp(Optional ByVal Str文字 As String = "")
        ' Any message other than an empty string takes this branch. The default argument and an
        ' explicit "" both fall through to the summary, and so does Nothing, because Visual Basic
        ' string comparison treats Nothing as equal to "".
        If Str文字 <> "" Then
            ' Only the 0 call is made on this path; the matching 1 call comes only at the end of
            ' the summary branch. Several messages can therefore be shown in a row before one
            ' final call with no argument closes the pair.
            Mod0000.S_二重実行防止(Me, 0)
            Lblラベル.Text = Str文字
            ' The second label is cleared so that size text set by the folder summary case does
            ' not stay beside an unrelated message.
            Lblラベル2.Text = ""
        Else
            ' The summary depends on the selected tab. An index outside 0 to 3 leaves both labels
            ' as they were but still reaches the 1 call below.
            Select Case Me.TabMAIN.SelectedIndex
                Case 0
                    ' Reads the live row count of the file edit grid and the change counter; with
                    ' 3 rows and Plng変更数 at 5, the label reads "ファイル数 3, 変更箇所 5".
                    Lblラベル.Text = "ファイル数 " & Dgvファイル編集.Rows.Count.ToString & ", 変更箇所 " & Plng変更数.ToString
                    Lblラベル2.Text = ""
                    ' The export button is switched off whenever the grid is empty at the moment
                    ' of this refresh, and switched back on as soon as a refresh sees at least one
                    ' row.
                    If Dgvファイル編集.Rows.Count = 0 Then
                        Me.BtnExcelExport.Enabled = False
                    Else
                        Me.BtnExcelExport.Enabled = True
                    End If

                Case 1
                    ' Works like the file edit tab, but uses the folder edit grid, the folder
                    ' change counter Plng変更数F and the folder export button.
                    Lblラベル.Text = "フォルダ数 " & Dgvフォルダ編集.Rows.Count.ToString & ", 変更箇所 " & Plng変更数F.ToString
                    Lblラベル2.Text = ""
                    If Dgvフォルダ編集.Rows.Count = 0 Then
                        Me.BtnExcelExportF.Enabled = False
                    Else
                        Me.BtnExcelExportF.Enabled = True
                    End If

                Case 2
                    ' The search tab shows only its row count; there is no change counter or
                    ' export button to update for it here.
                    Lblラベル.Text = "ファイル数 " & Dgvファイル検索.Rows.Count.ToString
                    Lblラベル2.Text = ""

                Case 3

                    ' Long, so the running sum is not limited to the Integer range.
                    Dim Lng合計ファイル数 As Long = 0
                    ' Sizes are summed as a Double, so very large totals do not overflow, though
                    ' integer precision is lost above the range a Double holds exactly.
                    Dim Dbl合計ファイルサイズ As Double = 0

                    Dim Rowサイズ As DS0000.DTDirRow
                    ' Every row of DSP.DTDir is visited, and only rows whose _01_有効 flag is True
                    ' add to the totals. Two enabled rows with 10 and 4 files and sizes 1000 and
                    ' 500 give 14 files and a size of 1500, while a disabled third row adds
                    ' nothing.
                    For Each Rowサイズ In DSP.DTDir.Rows
                        If Rowサイズ._01_有効 Then
                            Dbl合計ファイルサイズ += Rowサイズ._03_合計サイズ
                            Lng合計ファイル数 += Rowサイズ._04_ファイル数
                        End If
                    Next

                    ' The file total is stored in Pdbl合計ファイル数F so that it stays available after
                    ' this method returns.
                    Pdbl合計ファイル数F = Lng合計ファイル数
                    ' The folder count shown is the number of checked items in Lsv対象フォルダ, taken
                    ' separately from the _01_有効 flags used for the file total. The two figures on
                    ' this label therefore come from different sources.
                    Lblラベル.Text = "ファイル数 " & Lng合計ファイル数.ToString & ", フォルダ数 " & Lsv対象フォルダ.CheckedItems.Count.ToString
                    ' The size total goes to the second label as the text returned by
                    ' ZCVALOPE.V_ToSize.
                    Lblラベル2.Text = ZCVALOPE.V_ToSize(Dbl合計ファイルサイズ, 0)
            End Select

            ' Reached after every summary refresh, including tab indexes that matched no case.
            Mod0000.S_二重実行防止(Me, 1)
        End If
        ' Control.Update paints the invalidated parts of the form immediately, so the new text
        ' appears even while the caller keeps the UI thread busy.
        Me.Update()
    End Sub

    ''' <summary>
    ''' Each column is configured by one call with the same argument order: grid, column name, data
    ''' type, width and alignment, followed by a run of further settings. Column names are read from
    ''' the typed DSS.DTFile table, so the names passed here follow that table's column definitions.
    ''' </summary>
    Sub S_Dgvファイル検索_INIT()
        ' The folder and current-name columns differ only in width and in the second Boolean
        ' argument. _01_現在の名前 is the only column in this method where that Boolean is False.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._00_フォルダColumn.ColumnName, GetType(String), 100, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._01_現在の名前Column.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, False, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        ' Wherever the first Boolean argument is False, the integer after
        ' DataGridViewTriState.True is 2; everywhere else it is 0. This pairing holds for every
        ' call in this method.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._02_名前Column.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._03_拡張子Column.ColumnName, GetType(String), 50, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._04_サイズColumn.ColumnName, GetType(String), 66, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        ' The three timestamp columns are typed as Date and use the .NET custom pattern yyyy/MM/dd
        ' HH:mm:ss, which gives a four-digit year and a 24-hour clock.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._05_作成日時Column.ColumnName, GetType(Date), 120, DataGridViewContentAlignment.MiddleLeft, 0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._06_更新日時Column.ColumnName, GetType(Date), 120, DataGridViewContentAlignment.MiddleLeft, 0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._07_アクセス日時Column.ColumnName, GetType(Date), 120, DataGridViewContentAlignment.MiddleLeft, 0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        ' The text properties _08 to _16 get width 200 and the same settings as the name and
        ' timestamp columns.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._08_タイトルColumn.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._09_表題Column.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._10_カテゴリColumn.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._11_作成者Column.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._12_キーワードColumn.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._13_コメントColumn.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._14_会社名Column.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._15_最終保存者Column.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._16_マネージャColumn.ColumnName, GetType(String), 200, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 2, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        ' From _17 on, every column uses width 70 and the same settings as _00, varying only in
        ' data type and alignment.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._17_改訂番号Column.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._18_アプリケーション名Column.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        ' In this block, columns typed as Integer are right-aligned and String columns stay
        ' left-aligned.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._19_バイト数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._20_文字数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._21_スペースを含む文字数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        ' _22 to _24 are typed as String with no format pattern, unlike the Date-typed _05 to _07,
        ' so their text is shown as stored.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._22_作成日Column.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._23_最終印刷日Column.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._24_最終保存日Column.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._25_非表示スライドの数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._26_行数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._27_マルチメディアクリップ数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._28_メモ数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._29_ページ数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._30_段落数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._31_印刷形式Column.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._32_共有文書Column.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._33_スライド数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._34_テンプレートColumn.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._35_編集時間Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._36_バージョンColumn.ColumnName, GetType(String), 70, DataGridViewContentAlignment.MiddleLeft, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)

        ' This is the final call. The configured columns run from _00 to _37 with no number
        ' skipped.
        Mod0000.S_Grid_DGVT(Dgvファイル検索, DSS.DTFile._37_単語数Column.ColumnName, GetType(Integer), 70, DataGridViewContentAlignment.MiddleRight, 0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 0, DataGridViewAutoSizeColumnMode.NotSet, DataGridViewColumnSortMode.Automatic)
    End Sub

End Class
