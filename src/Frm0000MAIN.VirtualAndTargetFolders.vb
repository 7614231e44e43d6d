' Keeps the virtual-folder tree in step with the DSP.DTSearch rows, whose _00_フルパス values are
' backslash-separated paths, and handles the form's target-folder list, file grid and menu events.
' S_Trv仮想_Disp rebuilds the whole tree from the rows. Insert and update go through the
' Frm0010SEARCH dialog and then rebuild and re-expand the tree, while delete and label rename
' change the matching row and its descendant rows and adjust the existing nodes in place. Pflg処理
' is shared with other handlers: while it is True, the change events here exit early, so values
' the code sets itself are not handled again.
Option Explicit On

Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

Partial Public Class Frm0000MAIN

    '処理

#Region "メソッド"
    ''' <summary>
    ''' Rebuilds the tree from scratch: each row's path is split on "\" and walked level by level
    ''' from the root collection, reusing a node whose text matches a segment and creating one with
    ''' image indices 3/4 otherwise. For example, rows "仮想フォルダ\A" then "仮想フォルダ\A\B" match the root,
    ''' create A, then reuse A and create B under it. Because paths are matched by text, row order
    ''' only decides which rows create nodes.
    ''' </summary>
    Private Sub S_Trv仮想_Disp()
        Dim nodesChild As TreeNodeCollection
        Dim nodeParent As TreeNode
        Dim flagFind As Boolean
        Try
            Trv仮想フォルダ.BeginUpdate()

            S_Trv仮想_Clear()

            ' A tooltip is attached only when a node is created for the last segment of the
            ' current row's path; a node that already exists keeps whatever tooltip it had.
            For Each drwItem As DS0000.DTSearchRow In DSP.DTSearch.Rows
                nodesChild = Trv仮想フォルダ.Nodes
                nodeParent = Nothing
                For Each Str As String In drwItem._00_フルパス.Split("\")
                    flagFind = False
                    ' An empty level has nothing to search, so the new node is added directly in
                    ' the Else branch.
                    If nodesChild.Count > 0 Then
                        For Each nodeChild As TreeNode In nodesChild
                            If nodeChild.Text = Str Then
                                nodeParent = nodeChild
                                nodesChild = nodeChild.Nodes
                                flagFind = True
                                Exit For
                            End If
                        Next
                        If flagFind = False Then
                            Dim node1 As New TreeNode(Str, 3, 4)
                            ' FullPath joins node texts with the tree's PathSeparator, which is a
                            ' backslash by default, so this compares the row path with the path
                            ' the new node will have.
                            If drwItem._00_フルパス.Equals(nodeParent.FullPath & "\" & Str) Then
                                node1.ToolTipText = F_Trv仮想_Tooltip(drwItem)
                            End If
                            nodesChild.Add(node1)
                            ' Descends into the node just added, which is the last item of the
                            ' collection.
                            nodesChild = nodesChild.Item(nodesChild.Count - 1).Nodes
                        End If
                    Else
                        Dim node1 As New TreeNode(Str, 3, 4)
                        nodesChild.Add(node1)
                        ' The collection was empty before the Add, so index 0 is the node just
                        ' created.
                        If drwItem._00_フルパス.Equals(nodesChild(0).FullPath) Then
                            nodesChild(0).ToolTipText = F_Trv仮想_Tooltip(drwItem)
                        End If
                        nodesChild = nodesChild(0).Nodes
                    End If
                Next Str
            Next drwItem
            ' Nodes(0) is the root that S_Trv仮想_Clear always adds, so it exists even when DTSearch
            ' has no rows.
            Trv仮想フォルダ.Nodes(0).Expand()

        Catch ex As Exception
            M_Msg("Cその他", ex.Message, MethodBase.GetCurrentMethod.Name)
        Finally
            ' EndUpdate sits in Finally so the tree repaints again even when building it throws.
            Trv仮想フォルダ.EndUpdate()
        End Try
    End Sub

    ''' <summary>
    ''' Builds up to three lines of the form "condition に content を含む", one per condition whose
    ''' condition and content are both non-empty. Commas in a content value become "および" when that
    ''' clause's own ANDOR is "AND", and "または" otherwise. For example, 条件1 "名前", 内容1 "見積,請求" and
    ''' ANDOR1 "AND" give "名前に見積および請求を含む". Clauses are joined by _11_ANDOR on its own line, and only
    ''' when an earlier clause produced text.
    ''' </summary>
    Private Function F_Trv仮想_Tooltip(objRow As DS0000.DTSearchRow) As String
        F_Trv仮想_Tooltip = String.Empty

        If Not objRow._02_条件1.Equals(String.Empty) And Not objRow._03_内容1.Equals(String.Empty) Then
            F_Trv仮想_Tooltip &= (objRow._02_条件1 & "に" & objRow._03_内容1.Replace(",", IIf(objRow._04_ANDOR1 = "AND", "および", "または")) & "を含む")
        End If
        If Not objRow._05_条件2.Equals(String.Empty) And Not objRow._06_内容2.Equals(String.Empty) Then
            If Not F_Trv仮想_Tooltip.Equals(String.Empty) Then
                F_Trv仮想_Tooltip &= vbCrLf
                F_Trv仮想_Tooltip &= IIf(objRow._11_ANDOR = "AND", "および", "または")
                F_Trv仮想_Tooltip &= vbCrLf
            End If
            F_Trv仮想_Tooltip &= (objRow._05_条件2 & "に" & objRow._06_内容2.Replace(",", IIf(objRow._07_ANDOR2 = "AND", "および", "または")) & "を含む")
        End If
        If Not objRow._08_条件3.Equals(String.Empty) And Not objRow._09_内容3.Equals(String.Empty) Then
            If Not F_Trv仮想_Tooltip.Equals(String.Empty) Then
                F_Trv仮想_Tooltip &= vbCrLf
                F_Trv仮想_Tooltip &= IIf(objRow._11_ANDOR = "AND", "および", "または")
                F_Trv仮想_Tooltip &= vbCrLf
            End If
            F_Trv仮想_Tooltip &= (objRow._08_条件3 & "に" & objRow._09_内容3.Replace(",", IIf(objRow._10_ANDOR3 = "AND", "および", "または")) & "を含む")
        End If

    End Function

    ''' <summary>
    ''' 仮想フォルダ初期表示
    ''' </summary>
    Private Sub S_Trv仮想_Clear()
        ' Clears every node, then adds the single root; S_Trv仮想_Disp and S_Trv仮想フォルダ_Insert both
        ' rely on it being Nodes(0).
        Trv仮想フォルダ.Nodes.Clear()
        Trv仮想フォルダ.Nodes.Add(New TreeNode("仮想フォルダ", 5, 5))
    End Sub

    ''' <summary>
    ''' 仮想フォルダ取得した経路を表示
    ''' </summary>
    Private Sub S_Trv仮想_Expand(ByVal strFullPass As String)
        ' Walks the path segments down the tree, expanding each node whose text matches and
        ' descending into it, then selects the deepest node matched. If no segment matches, the
        ' selection is left unchanged.
        Try
            Dim nodesChild As TreeNodeCollection
            Dim nodeParent As TreeNode = Nothing

            nodesChild = Trv仮想フォルダ.Nodes
            With Trv仮想フォルダ
                For Each Str As String In Split(strFullPass, "\")
                    ' The For Each keeps enumerating the collection it started on, so when two
                    ' siblings share a text, the later one is the one descended into.
                    For Each nodeChild As TreeNode In nodesChild
                        If nodeChild.Text = Str Then
                            nodeChild.Expand()
                            nodeParent = nodeChild
                            nodesChild = nodeChild.Nodes
                        End If
                    Next
                Next Str
                If Not IsNothing(nodeParent) Then .SelectedNode = nodeParent
            End With
        Catch ex As Exception
            M_Msg("Cその他", ex.Message, MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a grid column caption from DSS.DTFile to its column name, then appends a LIKE filter
    ''' that matches the word anywhere. For example, the caption of _02_名前 with "abc" gives
    ''' "&lt;column name&gt; LIKE '%abc%'". The word is passed through F_SQL_STR before it goes into
    ''' the filter.
    ''' </summary>
    Private Function F_WHERE_CREATE(ByVal strCaption As String, ByVal strWord As String) As String
        F_WHERE_CREATE = String.Empty

        Select Case strCaption
            Case DSS.DTFile._00_フォルダColumn.Caption
                F_WHERE_CREATE &= (DSS.DTFile._00_フォルダColumn.ColumnName)
            Case DSS.DTFile._02_名前Column.Caption
                F_WHERE_CREATE &= (DSS.DTFile._02_名前Column.ColumnName)
            Case DSS.DTFile._03_拡張子Column.Caption
                F_WHERE_CREATE &= (DSS.DTFile._03_拡張子Column.ColumnName)
            Case DSS.DTFile._08_タイトルColumn.Caption
                F_WHERE_CREATE &= (DSS.DTFile._08_タイトルColumn.ColumnName)
            Case DSS.DTFile._09_表題Column.Caption
                F_WHERE_CREATE &= (DSS.DTFile._09_表題Column.ColumnName)
            Case DSS.DTFile._10_カテゴリColumn.Caption
                F_WHERE_CREATE &= (DSS.DTFile._10_カテゴリColumn.ColumnName)
            Case DSS.DTFile._11_作成者Column.Caption
                F_WHERE_CREATE &= (DSS.DTFile._11_作成者Column.ColumnName)
            Case DSS.DTFile._12_キーワードColumn.Caption
                F_WHERE_CREATE &= (DSS.DTFile._12_キーワードColumn.ColumnName)
            Case DSS.DTFile._13_コメントColumn.Caption
                F_WHERE_CREATE &= (DSS.DTFile._13_コメントColumn.ColumnName)
            Case DSS.DTFile._14_会社名Column.Caption
                F_WHERE_CREATE &= (DSS.DTFile._14_会社名Column.ColumnName)
            Case DSS.DTFile._15_最終保存者Column.Caption
                F_WHERE_CREATE &= (DSS.DTFile._15_最終保存者Column.ColumnName)
            Case DSS.DTFile._16_マネージャColumn.Caption
                F_WHERE_CREATE &= (DSS.DTFile._16_マネージャColumn.ColumnName)
        End Select
        F_WHERE_CREATE &= (" LIKE '%" & F_SQL_STR(strWord) & "%'")
    End Function

    ''' <summary>
    ''' 仮想フォルダ検索グリッド登録
    ''' </summary>
    Private Sub S_Trv仮想フォルダ_Insert()
        ' Opens the search dialog in mode 0 with the selected node's path as the place for the new
        ' entry, or the root's path when nothing is selected. On OK the tree is rebuilt and
        ' expanded to the path the dialog hands back.
        Dim inpForm As New Frm0010SEARCH

        If Not IsNothing(Trv仮想フォルダ.SelectedNode) Then
            inpForm.PstrFullPath = Trv仮想フォルダ.SelectedNode.FullPath
        Else
            inpForm.PstrFullPath = Trv仮想フォルダ.Nodes(0).FullPath
        End If
        inpForm.Pshrモード = 0

        If inpForm.ShowDialog = Windows.Forms.DialogResult.OK Then

            S_Trv仮想_Disp()
            S_Trv仮想_Expand(inpForm.PstrFullPath)

        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        inpForm.Dispose()

    End Sub

    ''' <summary>
    ''' 仮想フォルダ検索グリッド変更
    ''' </summary>
    Private Sub S_Trv仮想フォルダ_Update()
        ' Editing needs a selected node, whose path and text are passed to the dialog in mode 1;
        ' on OK the tree is rebuilt and re-expanded like an insert.
        If IsNothing(Trv仮想フォルダ.SelectedNode) Then
            Exit Sub
        End If

        Dim inpForm As New Frm0010SEARCH
        inpForm.PstrFullPath = V_ToStr(Trv仮想フォルダ.SelectedNode.FullPath, False)
        inpForm.PstrName = V_ToStr(Trv仮想フォルダ.SelectedNode.Text, False)
        inpForm.Pshrモード = 1

        If inpForm.ShowDialog = Windows.Forms.DialogResult.OK Then

            S_Trv仮想_Disp()
            S_Trv仮想_Expand(inpForm.PstrFullPath)

        End If
        inpForm.Dispose()
    End Sub

    ''' <summary>
    ''' 仮想フォルダ検索グリッド削除
    ''' </summary>
    Private Sub S_Trv仮想フォルダ_Delete()
        ' The root node is never deleted, as for the buttons and menu items.
        If IsNothing(Trv仮想フォルダ.SelectedNode) OrElse IsNothing(Trv仮想フォルダ.SelectedNode.Parent) Then
            Exit Sub
        End If
        If M_Msg("Qその他2", Trv仮想フォルダ.SelectedNode.Text & " を削除しますか？", "") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' The path is taken before any row changes, because the node itself is only removed at the
        ' end.
        Dim objFullPass = Trv仮想フォルダ.SelectedNode.FullPath
        Dim DrwItems() As DS0000.DTSearchRow

        DrwItems = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(objFullPass) & "'")
        For Each drwItem As DS0000.DTSearchRow In DrwItems
            ' DataTable.Select compares strings case-insensitively unless CaseSensitive is set, so
            ' the exact path is checked again here before the one matching row is deleted.
            If drwItem._00_フルパス.ToString.Equals(objFullPass) Then
                drwItem.Delete()
                Exit For
            End If
        Next
        DrwItems = Nothing

        ' The "\%" pattern matches only rows strictly below the deleted path, so a sibling such as
        ' "A2" next to "A" is not caught. The Substring test then confirms the prefix with an
        ' exact comparison.
        DrwItems = DSP.DTSearch.Select("_00_フルパス LIKE '" & F_SQL_STR(objFullPass) & "\%'")
        For Each drwItem As DS0000.DTSearchRow In DrwItems
            If drwItem._00_フルパス.Substring(0, objFullPass.Length).Equals(objFullPass) Then
                drwItem.Delete()
            End If
        Next
        ' The node is removed directly and the tree is not rebuilt; removing the node also removes
        ' its child nodes.
        Trv仮想フォルダ.SelectedNode.Remove()

    End Sub


#End Region

#Region "イベント"

    Private Sub TabMAIN_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabMAIN.SelectedIndexChanged

        ' Tab changes made while Pflg処理 is set leave the status label alone.
        If Pflg処理 = True Then
            Exit Sub
        End If

        S_ラベル_Disp("")
    End Sub

#Region "メニューイベント"

    Private Sub 終了ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Tsmバージョン情報_Click(sender As System.Object, e As System.EventArgs) Handles Tsmバージョン情報.Click
        Frm9010VER.ShowDialog()
    End Sub

    Private Sub Tsm更新_Click(sender As System.Object, e As System.EventArgs) Handles Tsm更新.Click
        Call S_UPDATE_CHECK(0)

    End Sub

#End Region

#Region "ファイル検索"

    Private Sub ToolStripMenuItem_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles 拡張子ToolStripMenuItem.CheckedChanged,
                        アクセス日時ToolStripMenuItem.CheckedChanged,
                        サイズToolStripMenuItem.CheckedChanged,
                        作成日時ToolStripMenuItem.CheckedChanged,
                        更新日時ToolStripMenuItem.CheckedChanged,
                        タイトルToolStripMenuItem.CheckedChanged,
                        表題ToolStripMenuItem.CheckedChanged,
                        カテゴリToolStripMenuItem.CheckedChanged,
                        作成者ToolStripMenuItem.CheckedChanged,
                        キーワードToolStripMenuItem.CheckedChanged,
                        コメントToolStripMenuItem.CheckedChanged,
                        会社名ToolStripMenuItem.CheckedChanged,
                        最終保存者ToolStripMenuItem.CheckedChanged,
                        マネージャToolStripMenuItem.CheckedChanged,
                        改訂番号ToolStripMenuItem.CheckedChanged,
                        アプリケーション名ToolStripMenuItem.CheckedChanged,
                        バイト数ToolStripMenuItem.CheckedChanged,
                        文字数ToolStripMenuItem.CheckedChanged,
                        スペースを含む文字数ToolStripMenuItem.CheckedChanged,
                        作成日ToolStripMenuItem.CheckedChanged,
                        最終印刷日ToolStripMenuItem.CheckedChanged,
                        最終保存日ToolStripMenuItem.CheckedChanged,
                        非表示スライドの数ToolStripMenuItem.CheckedChanged,
                        行数ToolStripMenuItem.CheckedChanged,
                        マルチメディアクリップの数ToolStripMenuItem.CheckedChanged,
                        メモ数ToolStripMenuItem.CheckedChanged,
                        ページ数ToolStripMenuItem.CheckedChanged,
                        段落数ToolStripMenuItem.CheckedChanged,
                        印刷形式ToolStripMenuItem.CheckedChanged,
                        共有文書ToolStripMenuItem.CheckedChanged,
                        スライド数ToolStripMenuItem.CheckedChanged,
                        テンプレートToolStripMenuItem.CheckedChanged,
                        編集時間ToolStripMenuItem.CheckedChanged,
                        バージョンToolStripMenuItem.CheckedChanged,
                        単語数ToolStripMenuItem.CheckedChanged
        ' Every column-visibility menu item shares this handler, so any check change re-applies
        ' the visibility of all grid columns.
        Call S_DgvCol_Visible()
    End Sub

    Private Sub Btnフォルダ追加_Click(sender As System.Object, e As System.EventArgs) Handles Btn対象フォルダ追加.Click
        Try
            Dim addDir As DirectoryInfo
            ' DTSubDir is cleared and refilled for each folder pick, so only the folders from this
            ' pick are passed to S_Lsv対象フォルダ_Add.
            If Fbdフォルダ.ShowDialog() = Windows.Forms.DialogResult.OK Then
                addDir = New DirectoryInfo(Fbdフォルダ.SelectedPath)
                S_ラベル_Disp("フォルダ追加中")
                DSP.DTSubDir.Clear()
                DSP.DTSubDir.AddDTSubDirRow(True, Fbdフォルダ.SelectedPath)
                ' GetDirectories can throw, for example on a folder that cannot be read; the Catch
                ' below reports it as a message.
                If addDir.GetDirectories.Length > 0 Then
                    If M_Msg("Qその他1", "サブフォルダも追加しますか？", "") = MsgBoxResult.Yes Then
                        DSP.DTSubDir.AddDTSubDirRow(True, Fbdフォルダ.SelectedPath)
                        S_サブフォルダ(Fbdフォルダ.SelectedPath)
                    End If
                End If

                Lsv対象フォルダ.BeginUpdate()
                For Each drwDir As DS0000.DTSubDirRow In DSP.DTSubDir.Rows
                    S_Lsv対象フォルダ_Add(drwDir._02_フルパス, drwDir._01_有効)
                Next
            End If
        Catch ex As Exception
            M_Msg("Cその他", ex.Message, MethodBase.GetCurrentMethod.Name)
        Finally
            ' Runs even when the dialog was cancelled or an error occurred, and resets the status
            ' label at the end.
            Lsv対象フォルダ.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
            Lsv対象フォルダ.EndUpdate()
            S_ラベル_Disp("")
        End Try
    End Sub

    Private Sub Btnフォルダ削除_Click(sender As System.Object, e As System.EventArgs) Handles Btn対象フォルダ削除.Click
        ' Deleting needs at least one selected item and a Yes answer to the confirmation.
        If Lsv対象フォルダ.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        If M_Msg("Qその他2", "選択されたフォルダを削除します。" & vbCrLf & "よろしいですか？", "") = MsgBoxResult.Yes Then
            S_Lsv対象フォルダ_Delete()
        End If

    End Sub

    Private Sub Lsv対象フォルダ_ItemChecked(sender As System.Object, e As System.Windows.Forms.ItemCheckedEventArgs) Handles Lsv対象フォルダ.ItemChecked
        If Pflg処理 = True Then
            Exit Sub
        End If

        ' The list item's index is used as the DTDir row index, so this relies on the list items
        ' and DTDir rows being in the same order; column 0 holds the enabled flag.
        DSP.DTDir.Rows(e.Item.Index).Item(0) = e.Item.Checked

        ' The status label is refreshed only while fewer than 10 items are selected.
        If Lsv対象フォルダ.SelectedItems.Count < 10 Then
            S_ラベル_Disp("")
        End If

    End Sub

    Private Sub Lsv対象フォルダ_ItemSelectionChanged(sender As System.Object, e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles Lsv対象フォルダ.ItemSelectionChanged
        ' Keeps the delete button enabled only while some item is selected.
        If Lsv対象フォルダ.SelectedItems.Count = 0 Then
            Btn対象フォルダ削除.Enabled = False
        Else
            Btn対象フォルダ削除.Enabled = True
        End If
    End Sub

    Private Sub Lsv対象フォルダ_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Lsv対象フォルダ.KeyDown
        If Lsv対象フォルダ.SelectedItems.Count <= 0 Then
            Exit Sub
        End If
        Select Case e.KeyCode
            Case Keys.Delete
                If M_Msg("Qその他2", "選択されたフォルダを削除します。" & vbCrLf & "よろしいですか？", "") = MsgBoxResult.Yes Then
                    S_Lsv対象フォルダ_Delete()
                End If
        End Select
    End Sub

    Private Sub Btn再読込_Click(sender As System.Object, e As System.EventArgs) Handles Btn再読込.Click
        ' DSS is cleared first. The reload form is then shown modeless with Pshr処理 = 1 only when
        ' there are target folders, so this handler returns at once.
        DSS.Clear()

        If Lsv対象フォルダ.Items.Count > 0 Then
            Dim inpForm As New Frm9020CANCEL
            inpForm.Pshr処理 = 1
            inpForm.Show()
        End If

    End Sub

#End Region

#Region "仮想フォルダ"

    Private Sub Btn仮想フォルダ追加_Click(sender As System.Object, e As System.EventArgs) Handles Btn仮想フォルダ追加.Click
        S_Trv仮想フォルダ_Insert()
    End Sub

    Private Sub Btn仮想フォルダ編集_Click(sender As System.Object, e As System.EventArgs) Handles Btn仮想フォルダ編集.Click
        S_Trv仮想フォルダ_Update()
    End Sub

    Private Sub Btn仮想フォルダ削除_Click(sender As System.Object, e As System.EventArgs) Handles Btn仮想フォルダ削除.Click
        S_Trv仮想フォルダ_Delete()
    End Sub

    Private Sub Dgvファイル検索_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvファイル検索.CellDoubleClick
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        Try
            ' A negative row index means the header row was double-clicked.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            Select Case e.ColumnIndex
                Case 0
                    ' Column 0 holds the folder, so double-clicking it opens the folder itself;
                    ' other columns open the file.
                    If Directory.Exists(dgv(0, e.RowIndex).Value) Then
                        Process.Start(dgv(0, e.RowIndex).Value)
                    Else
                        Call M_Msg("Eその他", dgv(0, e.RowIndex).Value + vbCrLf + "フォルダが見つかりません。", "")
                    End If
                Case Else
                    ' Folder and file name are joined with no separator in between, so the column
                    ' 0 value must already end with one.
                    If File.Exists(dgv(0, e.RowIndex).Value + dgv(1, e.RowIndex).Value) Then
                        Process.Start(dgv(0, e.RowIndex).Value + dgv(1, e.RowIndex).Value)
                    Else
                        Call M_Msg("Eその他", dgv(0, e.RowIndex).Value + dgv(1, e.RowIndex).Value + vbCrLf + "ファイルが見つかりません。", "")
                    End If
            End Select
        Catch ex As Win32Exception
            Call M_Msg("Eその他", ex.Message, "")
        Catch ex As Exception
            M_Msg("Cその他", ex.Message, MethodBase.GetCurrentMethod.Name)
        End Try

    End Sub

    Private Sub Dgvファイル検索_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvファイル検索.CellValueChanged
        If Pflg処理 = True Then
            Exit Sub
        End If
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' Columns 2 and 3 lose every character that Windows forbids in file names. Pflg処理 is set
        ' around the assignment because setting the value raises this event again, and the nested
        ' call must exit at once.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            Pflg処理 = True
            dgv.CurrentCell.Value = dgv.CurrentCell.Value.ToString.Replace("\", String.Empty).Replace("/", String.Empty).Replace(":", String.Empty).Replace("*", String.Empty).Replace("?", String.Empty).Replace("<", String.Empty).Replace(">", String.Empty).Replace("|", String.Empty).Replace(Chr(34), String.Empty)
            Pflg処理 = False
        End If


        ' Column 3 also loses dots and both half-width and full-width spaces. For example,
        ' "a:b?.txt" first becomes "ab.txt" and then "abtxt".
        If e.ColumnIndex = 3 Then
            Pflg処理 = True
            dgv.CurrentCell.Value = dgv.CurrentCell.Value.ToString.Replace(".", String.Empty).Replace(" ", String.Empty).Replace("　", String.Empty)
            Pflg処理 = False

        End If

        ' When F_検索グリッド_SAVE reports failure, the grid's edit is cancelled.
        If F_検索グリッド_SAVE(e.ColumnIndex, e.RowIndex) = False Then
            Dgvファイル検索.CancelEdit()

        End If
    End Sub

    Private Sub Dgvファイル検索_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Dgvファイル検索.KeyDown
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        If dgv.Rows.Count = 0 Then
            Exit Sub
        End If

        Select Case e.KeyCode
            ' BeginEdit(True) puts the current cell into edit mode with its text selected.
            Case Keys.ControlKey, Keys.Back
                dgv.BeginEdit(True)

        End Select
    End Sub

    ''' <summary>
    ''' Handling DataError suppresses the grid's default error dialog, shows a short message instead
    ''' and cancels the edit.
    ''' </summary>
    Private Sub Dgvファイル検索_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Dgvファイル検索.DataError
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        M_Msg("Eその他", "入力形式が正しくありません。", "")
        dgv.CancelEdit()
    End Sub

    Private Sub Trv仮想フォルダ_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Trv仮想フォルダ.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                If IsNothing(Trv仮想フォルダ.SelectedNode) Then
                    Exit Sub
                End If
                ' The root (Level 0) is never renamed; AfterLabelEdit checks this again.
                If Trv仮想フォルダ.SelectedNode.Level = 0 Then
                    Exit Sub
                End If
                Trv仮想フォルダ.SelectedNode.BeginEdit()

        End Select
    End Sub

    Private Sub Trv仮想フォルダ_AfterLabelEdit(sender As Object, e As System.Windows.Forms.NodeLabelEditEventArgs) Handles Trv仮想フォルダ.AfterLabelEdit

        ' Label is Nothing when the edit ended with no change, for example after Esc. Setting
        ' CancelEdit keeps the old text.
        If IsNothing(e.Label) OrElse e.Node.Level = 0 Then
            e.CancelEdit = True
            Exit Sub
        End If
        Dim InvalidChars As Char() = {"\", "/", ":", "*", "?", "<", ">", "|", Chr(34)}
        If e.Label.IndexOfAny(InvalidChars) >= 0 Then
            Call M_Msg("Eその他", "フォルダ名に次の文字は使えません" & vbCrLf & "\ / : * ? "" < > |", "")
            e.CancelEdit = True
            Exit Sub
        End If

        If e.Label.Equals(e.Node.Text) Then
            e.CancelEdit = True
            Exit Sub
        End If
        If e.Label.Equals(String.Empty) Then
            Call M_Msg("Eその他", "仮想フォルダ名が未入力です。", "")
            e.CancelEdit = True
            Exit Sub
        End If

        Dim DrwItems() As DS0000.DTSearchRow
        Dim strNewPath As String = String.Empty
        Dim strFullPath As String = e.Node.FullPath
        Dim strNodeName As String = e.Node.Text

        ' Cuts the node's name off the end of its path, appends the new label and collapses the
        ' doubled backslash. For example, "仮想フォルダ\A\B" renamed to "C" goes through "仮想フォルダ\A\\C"
        ' to "仮想フォルダ\A\C".
        strNewPath = (strFullPath.Substring(0, strFullPath.Length - strNodeName.Length) & "\" & e.Label).Replace("\\", "\")

        Try
            ' The exact path is checked again because Select may match without regard to case; a
            ' rename that would duplicate an existing path is refused before any row changes.
            DrwItems = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(strNewPath) & "'")
            For Each drwItem As DS0000.DTSearchRow In DrwItems
                If drwItem._00_フルパス.ToString.Equals(strNewPath) Then
                    Call M_Msg("Eその他", "指定された名前は既に存在します。別の名前を指定してください。", "")
                    e.CancelEdit = True
                    Exit Sub
                End If
            Next

            ' Only the node's own row gets the new name in _01_名称; descendant rows keep their
            ' names.
            DrwItems = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(strFullPath) & "'")
            For Each drwItem As DS0000.DTSearchRow In DrwItems
                If drwItem._00_フルパス.ToString.Equals(strFullPath) Then
                    drwItem._00_フルパス = strNewPath
                    drwItem._01_名称 = e.Label
                    Exit For
                End If
            Next
            DrwItems = Nothing

            ' Descendants keep everything after the old prefix. For example, "仮想フォルダ\A\B\D"
            ' becomes "仮想フォルダ\A\C" plus "\D". The child nodes need no update because their
            ' FullPath follows the renamed parent once the edit is accepted.
            DrwItems = DSP.DTSearch.Select("_00_フルパス LIKE '" & F_SQL_STR(strFullPath) & "\%'")
            For Each drwItem As DS0000.DTSearchRow In DrwItems
                If drwItem._00_フルパス.Substring(0, strFullPath.Length).Equals(strFullPath) Then
                    drwItem._00_フルパス = strNewPath & (drwItem._00_フルパス.Substring(strFullPath.Length))
                End If
            Next

        Catch ex As Exception
            M_Msg("Cその他", ex.Message, MethodBase.GetCurrentMethod.Name)
        End Try


    End Sub

#End Region


#End Region

End Class
