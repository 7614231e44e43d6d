' Drives the main form's virtual-folder tree and its file-property grid. Selecting a tree node
' looks up the saved DTSearch row whose _00_フルパス equals the node's path and turns its condition
' groups into a RowFilter on DSS.DTFile. Dragging a node copies or moves it and re-keys its search
' rows, and those of its descendants, under the new path. Loading a folder fills DSE through the
' Frm9020CANCEL dialog and binds an editable copy DSG to Dgvファイル編集, while DSE stays the baseline
' that edits are compared against and that 元に戻す restores. Plng変更数 counts changed cells and enables
' the update and revert buttons, and while Pflg処理 is set the value-change and sort handlers do
' nothing.
Imports System.IO
Imports System.ComponentModel

Partial Public Class Frm0000MAIN

#Region "Treeview"
#Region "Trv仮想フォルダ_AfterSelect"
    ''' <summary>
    ''' Builds the filter from up to three condition groups of the matched row. A group counts only
    ''' when both its 条件 and its 内容 are non-empty. Each comma-separated value of 内容 becomes one
    ''' predicate through F_WHERE_CREATE with that group's 条件. The predicates are joined by the
    ''' group's own AND/OR and wrapped in parentheses. Example: 内容1 "a,b" with ANDOR1 "OR" gives "(
    ''' P(a) OR P(b))".
    ''' </summary>
    Private Sub Trv仮想フォルダ_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Trv仮想フォルダ.AfterSelect
        Dim DV As DataView = DSS.DTFile.DefaultView
        Dim DTSR() As DS0000.DTSearchRow
        Dim Wstr条件 As String = ""
        ' The node path is escaped with F_SQL_STR because it is embedded inside a quoted filter
        ' literal.
        DTSR = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(Trv仮想フォルダ.SelectedNode.FullPath) & "'")
        Try

            S_ラベル_Disp("ファイル検索中")

            ' With no saved row for this node, RowFilter is left as it was. Exit Sub still runs
            ' the Finally block, so the buttons and the label are updated anyway.
            If DTSR.Length = 0 Then Exit Sub
            If DTSR(0)._02_条件1.Equals(String.Empty) = False And DTSR(0)._03_内容1.Equals(String.Empty) = False Then
                Wstr条件 &= "("
                For Each str As String In DTSR(0)._03_内容1.Split(","c)
                    ' An operator goes before every value except the first; the first is
                    ' recognised by the string still ending in the parenthesis just opened.
                    If Wstr条件.Substring(Wstr条件.Length - 1).Equals("(") = False Then
                        Wstr条件 &= " " & DTSR(0)._04_ANDOR1
                    End If
                    Wstr条件 &= " " & F_WHERE_CREATE(DTSR(0)._02_条件1, str)
                Next
                Wstr条件 &= ")"
            End If
            ' Removes any empty parenthesis pair so that a bare "()" cannot reach the filter.
            Wstr条件 = Wstr条件.Replace("()", "")
            If DTSR(0)._05_条件2.Equals(String.Empty) = False And DTSR(0)._06_内容2.Equals(String.Empty) = False Then
                ' The group connector _11_ANDOR is added only when an earlier group already
                ' produced text, so the filter may begin with group 2 or group 3.
                If Wstr条件.Equals(String.Empty) = False Then
                    Wstr条件 &= " " & DTSR(0)._11_ANDOR
                End If
                Wstr条件 &= "("
                For Each str As String In DTSR(0)._06_内容2.Split(","c)
                    If Wstr条件.Substring(Wstr条件.Length - 1).Equals("(") = False Then
                        Wstr条件 &= " " & DTSR(0)._07_ANDOR2
                    End If
                    Wstr条件 &= " " & F_WHERE_CREATE(DTSR(0)._05_条件2, str)
                Next
                Wstr条件 &= ")"
            End If
            Wstr条件 = Wstr条件.Replace("()", "")
            If Wstr条件.Length > 3 Then
                If Wstr条件.Substring(Wstr条件.Length - 3).Equals("OR") Or Wstr条件.Substring(Wstr条件.Length - 3).Equals("ND") Then
                    Wstr条件 = Wstr条件.Substring(0, Wstr条件.Length - 4)
                End If
            End If

            ' Group 3 follows the same pattern as group 2 and is joined by the same _11_ANDOR
            ' connector.
            If DTSR(0)._08_条件3.Equals(String.Empty) = False And DTSR(0)._09_内容3.Equals(String.Empty) = False Then
                If Wstr条件.Equals(String.Empty) = False Then
                    Wstr条件 &= " " & DTSR(0)._11_ANDOR
                End If
                Wstr条件 &= "("
                For Each str As String In DTSR(0)._09_内容3.Split(","c)
                    If Wstr条件.Substring(Wstr条件.Length - 1).Equals("(") = False Then
                        Wstr条件 &= " " & DTSR(0)._10_ANDOR3
                    End If
                    Wstr条件 &= " " & F_WHERE_CREATE(DTSR(0)._08_条件3, str)
                Next
                Wstr条件 &= ")"
            End If
            Wstr条件 = Wstr条件.Replace("()", "")
            If Wstr条件.Length > 3 Then
                If Wstr条件.Substring(Wstr条件.Length - 3).Equals("OR") Or Wstr条件.Substring(Wstr条件.Length - 3).Equals("ND") Then
                    Wstr条件 = Wstr条件.Substring(0, Wstr条件.Length - 4)
                End If
            End If

            Dgvファイル検索.SuspendLayout()

            S_ラベル_Disp("取得データ表示中")
            ' A malformed expression throws here and is reported through ZCMESSAGE, and the filter
            ' is not changed.
            DV.RowFilter = Wstr条件
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            ' The root node has no parent and may not be edited or deleted, so both the buttons
            ' and the menu items are disabled for it.
            If IsNothing(e.Node.Parent) = False Then
                Btn仮想フォルダ編集.Enabled = True
                Btn仮想フォルダ削除.Enabled = True
                Tsm仮想フォルダ編集.Enabled = True
                Tsm仮想フォルダ削除.Enabled = True
            Else
                Btn仮想フォルダ編集.Enabled = False
                Btn仮想フォルダ削除.Enabled = False
                Tsm仮想フォルダ編集.Enabled = False
                Tsm仮想フォルダ削除.Enabled = False
            End If
            S_ラベル_Disp("")
            Dgvファイル検索.ResumeLayout()
        End Try
    End Sub
#End Region

#Region "treeview　drag & drop"
    ''' <summary>
    ''' Selects and focuses the pressed node, then starts the drag. DoDragDrop blocks until the drop
    ''' ends. The DragDrop handler inserts a clone, so for a move the original node is removed here,
    ''' which completes the move. If the drop was refused, the returned effect is None and nothing
    ''' is removed.
    ''' </summary>
    Private Sub Trv仮想フォルダ_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles Trv仮想フォルダ.ItemDrag
        Dim T As TreeView = DirectCast(sender, TreeView)
        T.SelectedNode = DirectCast(e.Item, TreeNode)
        T.Focus()

        Dim De As DragDropEffects = T.DoDragDrop(e.Item, DragDropEffects.All)
        If (De And DragDropEffects.Move) = DragDropEffects.Move Then
            DirectCast(e.Item, TreeNode).Remove()
        End If
    End Sub

    Private Sub Trv仮想フォルダ_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Trv仮想フォルダ.DragOver
        If e.Data.GetDataPresent(GetType(TreeNode)) Then
            ' KeyState bit 8 is the Ctrl key, so holding Ctrl makes the drag a copy. Otherwise the
            ' drag is a move, when a move is allowed.
            If (e.KeyState And 8) = 8 And (e.AllowedEffect And DragDropEffects.Copy) = DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            ElseIf (e.AllowedEffect And DragDropEffects.Move) = DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If

        If e.Effect <> DragDropEffects.None Then
            Dim T As TreeView = CType(sender, TreeView)
            ' The event gives screen coordinates, which are converted to client coordinates before
            ' the node under the pointer is found.
            Dim TargetNode As TreeNode = T.GetNodeAt(T.PointToClient(New Point(e.X, e.Y)))
            Dim SourceNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)

            ' A node may not be dropped on empty space, on itself, or on one of its own
            ' descendants. Selecting the target gives hover feedback while dragging.
            If TargetNode IsNot Nothing AndAlso TargetNode IsNot SourceNode AndAlso Not IsChildNode(SourceNode, TargetNode) Then
                If Not TargetNode.IsSelected Then
                    T.SelectedNode = TargetNode
                End If
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub Trv仮想フォルダ_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Trv仮想フォルダ.DragDrop
        If e.Data.GetDataPresent(GetType(TreeNode)) Then
            Dim T As TreeView = CType(sender, TreeView)
            Dim SourceNode As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
            Dim TargetNode As TreeNode = T.GetNodeAt(T.PointToClient(New Point(e.X, e.Y)))

            ' The DragOver rule is checked again here at drop time.
            If TargetNode IsNot Nothing AndAlso TargetNode IsNot SourceNode AndAlso Not IsChildNode(SourceNode, TargetNode) Then
                Dim CloneNode As TreeNode = CType(SourceNode.Clone(), TreeNode)
                Dim Wint重複 As Integer = 0
                ' A child with the same text under the target refuses the drop. The exception is
                ' when the target is already the source's parent, because the match found there is
                ' the source itself.
                For Each Wtn As TreeNode In TargetNode.Nodes
                    If Wtn.Text = SourceNode.Text Then
                        If Wtn.Parent.Equals(SourceNode.Parent) = False Then

                            Call ZCMESSAGE.M_Msg("Eその他", "このフォルダには既に" & SourceNode.Text & "が存在します。", "")
                            Wint重複 = 1
                        End If
                    End If
                Next
                ' Setting the effect to None makes DoDragDrop in ItemDrag return None, so the
                ' source node is kept.
                If Wint重複 = 1 Then
                    e.Effect = DragDropEffects.None
                Else
                    Try
                        ' BeginUpdate holds back repainting until EndUpdate in Finally, which runs
                        ' even if re-keying the rows fails.
                        Trv仮想フォルダ.BeginUpdate()
                        TargetNode.Nodes.Add(CloneNode)
                        TargetNode.Expand()
                        T.SelectedNode = CloneNode

                        Dim DTSR() As DS0000.DTSearchRow
                        ' Search rows are keyed by the tree path. The node's own row is recreated
                        ' under the clone's path, and a move deletes the old row, while a copy keeps it.
                        DTSR = DSP.DTSearch.Select("_00_フルパス='" & F_SQL_STR(SourceNode.FullPath) & "'")

                        For Each DR As DS0000.DTSearchRow In DTSR
                            If DR._00_フルパス.ToString.Equals(SourceNode.FullPath) Then
                                ' Example: moving "Root\A" onto "Root\B" adds a row keyed
                                ' "Root\B\A" that carries the same name, conditions and
                                ' connectors.
                                DSP.DTSearch.AddDTSearchRow(CloneNode.FullPath, DR._01_名称, DR._02_条件1, DR._03_内容1, DR._04_ANDOR1, DR._05_条件2, DR._06_内容2, DR._07_ANDOR2, DR._08_条件3, DR._09_内容3, DR._10_ANDOR3, DR._11_ANDOR)
                                ' e.Effect still holds the value set by the last DragOver, so
                                ' whether Ctrl was held decides between copy and move.
                                If e.Effect = DragDropEffects.Move Then DR.Delete()
                                ' Only the first exact match is re-keyed.
                                Exit For
                            End If
                        Next
                        DTSR = Nothing

                        ' The trailing backslash limits the match to descendants, so "A\B" does
                        ' not catch "A\BC". Each descendant gets a row under the clone's path, with
                        ' the rest of its path kept, and only a move deletes the old one.
                        DTSR = DSP.DTSearch.Select("_00_フルパス LIKE '" & F_SQL_STR(SourceNode.FullPath) & "\%'")
                        For Each DR As DS0000.DTSearchRow In DTSR
                            ' The prefix test repeats the LIKE match by exact comparison. Example:
                            ' a row "Root\A\X\Y" is re-added as "Root\B\A\X\Y".
                            If DR._00_フルパス.Substring(0, SourceNode.FullPath.Length).Equals(SourceNode.FullPath) Then
                                DSP.DTSearch.AddDTSearchRow(CloneNode.FullPath & DR._00_フルパス.Substring(SourceNode.FullPath.Length), DR._01_名称, DR._02_条件1, DR._03_内容1, DR._04_ANDOR1, DR._05_条件2, DR._06_内容2, DR._07_ANDOR2, DR._08_条件3, DR._09_内容3, DR._10_ANDOR3, DR._11_ANDOR)
                                If e.Effect = DragDropEffects.Move Then DR.Delete()
                            End If
                        Next
                    Catch ex As Exception
                        ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
                    Finally
                        Trv仮想フォルダ.EndUpdate()
                    End Try
                End If
            Else
                e.Effect = DragDropEffects.None
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region

#Region "Dgvファイル検索_Enter"
    Private Sub Dgvファイル検索_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvファイル検索.Enter
        Dgvファイル検索.DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
        Dgvファイル検索.DefaultCellStyle.SelectionForeColor = SystemColors.HighlightText
    End Sub
#End Region

#Region "Dgvファイル検索_Leave"
    Private Sub Dgvファイル検索_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvファイル検索.Leave
        Dgvファイル検索.DefaultCellStyle.SelectionBackColor = SystemColors.Control
        Dgvファイル検索.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
    End Sub
#End Region

    ''' <summary>
    ''' Walks up from childNode through its ancestors and returns True as soon as one of them is
    ''' parentNode; reaching the root returns False. A node does not count as its own child, which
    ''' is why callers also test identity. The recursion depth equals the node's depth.
    ''' </summary>
    Private Shared Function IsChildNode(ByVal parentNode As TreeNode, ByVal childNode As TreeNode) As Boolean
        If childNode.Parent Is parentNode Then
            Return True
        ElseIf childNode.Parent IsNot Nothing Then
            Return IsChildNode(parentNode, childNode.Parent)
        Else
            Return False
        End If
    End Function

#Region "treeview_menu"
    ''' <summary>
    ''' Each context-menu item only hands off to the matching insert, update or delete routine.
    ''' </summary>
    Private Sub Tsm仮想フォルダ追加_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsm仮想フォルダ追加.Click
        S_Trv仮想フォルダ_Insert()
    End Sub

    Private Sub Tsm仮想フォルダ編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsm仮想フォルダ編集.Click
        S_Trv仮想フォルダ_Update()
    End Sub

    Private Sub Tsm仮想フォルダ削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tsm仮想フォルダ削除.Click
        S_Trv仮想フォルダ_Delete()
    End Sub

#End Region

#End Region

#Region "File_Search"
#Region "S_プロパティ編集ボタン設定"
    ''' <summary>
    ''' Plng変更数 counts the grid cells marked as changed. With none marked there is nothing to save
    ''' or revert, so both buttons are disabled.
    ''' </summary>
    Private Sub S_プロパティ編集ボタン設定()
        If Plng変更数 = 0 Then
            Btn更新.Enabled = False
            Btn元に戻す.Enabled = False
        Else
            Btn更新.Enabled = True
            Btn元に戻す.Enabled = True
        End If
    End Sub
#End Region

#Region "Btnフォルダを開く"
    Private Sub Btnフォルダを開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnフォルダを開く.Click
        Dim DIR As DirectoryInfo
        Dim Frm9020 As Frm9020CANCEL = Nothing
        ' Pending edits are offered for saving first. A failed save cancels the folder change,
        ' while answering No lets the reload discard the edits.
        If Plng変更数 > 0 Then
            If ZCMESSAGE.M_Msg("Qその他2", "プロパティの変更を保存しますか？", "") = MsgBoxResult.Yes Then
                If F_ファイル編集_SAVE() = False Then Exit Sub
            End If
        End If
        If Fbdフォルダ.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                DIR = New DirectoryInfo(Fbdフォルダ.SelectedPath)
                S_ラベル_Disp("対象ファイル読込中")
                ' The change counter and both tables are reset before loading, so no edits or rows
                ' from the previous folder survive.
                Plng変更数 = 0
                S_プロパティ編集ボタン設定()
                DSE.DTFile.Clear()
                DSG.DTFile.Clear()

                ' Mode 3 is used when subfolders exist and the user includes them, with the
                ' progress maximum taken from F_ファイル_Count. Otherwise mode 2 is used, with the top
                ' folder's own file count. The dialog runs modally, and DSE is copied into the
                ' grid only after it closes.
                If DIR.GetDirectories.Length > 0 Then
                    If ZCMESSAGE.M_Msg("Qその他1", "サブフォルダ内のファイルも読み込みますか？", "") = MsgBoxResult.Yes Then
                        Frm9020 = New Frm9020CANCEL
                        With Frm9020
                            .PstrDirPath = DIR.FullName
                            .Pshr処理 = 3
                            .Pgb処理.Maximum = CInt(F_ファイル_Count(DIR.FullName))
                            .Pgb処理.Value = 0
                            .Pgb処理.Visible = True
                            .Lbl件数.Text = "0/" & .Pgb処理.Maximum.ToString
                            .ShowDialog()
                        End With
                    Else
                        Frm9020 = New Frm9020CANCEL
                        With Frm9020
                            .PstrDirPath = DIR.FullName
                            .Pshr処理 = 2
                            .Pgb処理.Maximum = DIR.GetFiles.Length
                            .Pgb処理.Value = 0
                            .Pgb処理.Visible = True
                            .Lbl件数.Text = "0/" & .Pgb処理.Maximum.ToString
                            .ShowDialog()
                        End With
                    End If
                Else
                    Frm9020 = New Frm9020CANCEL
                    With Frm9020
                        .PstrDirPath = DIR.FullName
                        .Pshr処理 = 2
                        .Pgb処理.Maximum = DIR.GetFiles.Length
                        .Pgb処理.Value = 0
                        .Pgb処理.Visible = True
                        .Lbl件数.Text = "0/" & .Pgb処理.Maximum.ToString
                        .ShowDialog()
                    End With
                End If

                Dgvファイル編集.SuspendLayout()

                S_ラベル_Disp("取得データ表示中")
                ' DSG is a full copy of DSE and the grid edits only DSG. DSE therefore keeps the
                ' loaded values, which CellValueChanged compares against and which 元に戻す restores.
                DSG = CType(DSE.Copy, DS0000)
                Dgvファイル編集.DataSource = DSG.DTFile
                Dgvファイル編集.Focus()
            Catch ex As Exception
                ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Finally
                ' The dialog shown above, if any, is closed and released.
                If Frm9020 IsNot Nothing Then
                    Frm9020.Pgb処理.Visible = False
                    Frm9020.Close()
                    Frm9020.Dispose()
                End If
                Dgvファイル編集.ResumeLayout()
                S_ラベル_Disp("")
            End Try
        End If
    End Sub
#End Region

#Region "Btn更新_Click"
    Private Sub Btn更新_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn更新.Click
        ' Nothing happens when there are no pending changes or the user declines. After a
        ' successful save, the buttons are refreshed from the counter.
        If Plng変更数 > 0 Then
            If ZCMESSAGE.M_Msg("Qその他1", "プロパティの変更を保存しますか？", "") = MsgBoxResult.Yes Then
                If F_ファイル編集_SAVE() = False Then Exit Sub
                S_プロパティ編集ボタン設定()
            End If
        End If
    End Sub
#End Region

#Region "Btn元に戻す_Click"
    Private Sub Btn元に戻す_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn元に戻す.Click
        S_ラベル_Disp("データ復元中")
        ' Reverting replaces DSG with a fresh copy of the baseline DSE and rebinds the grid, so
        ' the counter is reset to match.
        DSG = CType(DSE.Copy, DS0000)
        Dgvファイル編集.DataSource = DSG.DTFile
        Plng変更数 = 0
        S_プロパティ編集ボタン設定()
        S_ラベル_Disp("")
        Dgvファイル編集.Focus()
    End Sub
#End Region

#Region "BtnExcelExport_Click"
    Private Sub BtnExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcelExport.Click
        Dim OBJ_EXCEL As Object = Nothing
        Dim OBJ_CELL As Object = Nothing

        Try
            ' Excel is created through COM only to test that it is available. If either step
            ' fails, the export is not attempted. The object is passed to MRComObject in Finally
            ' on both paths.
            OBJ_EXCEL = CreateObject("Excel.Application")
            OBJ_CELL = OBJ_EXCEL.Workbooks
        Catch ex As Exception
            Call ZCMESSAGE.M_Msg("Eその他", "この機能を利用するにはMicrosoft Office Excelがインストールされている必要があります。", "")
            Exit Sub
        Finally
            Call MRComObject(OBJ_EXCEL)
        End Try

        ' When F_Excel_Export returns True, the file at PstrExcelPath is opened through its shell
        ' association. A Win32Exception, raised when that file cannot be opened, is shown as a
        ' message.
        If F_Excel_Export() Then
            Try
                System.Diagnostics.Process.Start(PstrExcelPath)
            Catch ex As Win32Exception
                Call ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
            End Try
        End If
    End Sub
#End Region

#Region "BtnExcelImport_Click"
    Private Sub BtnExcelImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcelImport.Click
        Dim OBJ_EXCEL As Object = Nothing
        Dim OBJ_CELL As Object = Nothing
        Dim WstrPath() As String
        Dim WstrFILE As String
        Try
            OBJ_EXCEL = CreateObject("Excel.Application")
            OBJ_CELL = OBJ_EXCEL.Workbooks
        Catch ex As Exception
            Call ZCMESSAGE.M_Msg("Eその他", "この機能を利用するにはMicrosoft Office Excelがインストールされている必要があります。", "")
            Exit Sub
        Finally
            Call MRComObject(OBJ_EXCEL)
        End Try

        ' The open dialog is preset from the last Excel path: its last backslash-separated part
        ' becomes the file name and its directory the start folder. Only .xls files are offered.
        WstrPath = PstrExcelPath.Split("\"c)
        WstrFILE = String.Empty
        If WstrPath.Length > 0 Then
            WstrFILE = WstrPath(WstrPath.Length - 1)
        End If
        Ofdファイル.FileName = WstrFILE
        Ofdファイル.InitialDirectory = IO.Path.GetDirectoryName(PstrExcelPath)
        Ofdファイル.Filter = "Microsoft Office Excel ファイル(*.xls)|*.xls"

        If Ofdファイル.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen path is kept in PstrExcelPath before S_Excel_Import runs, so later
            ' exports and imports start from it.
            PstrExcelPath = Ofdファイル.FileName
            S_Excel_Import()
        End If
    End Sub
#End Region

#Region "Dgvファイル編集_CellValueChanged"
    Private Sub Dgvファイル編集_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvファイル編集.CellValueChanged
        ' Pflg処理 is set while this handler rewrites a cell, because that write raises
        ' CellValueChanged again; the nested call then returns at once.
        If Pflg処理 Then
            Exit Sub
        End If

        ' With no loaded rows in DSE there is no baseline to compare against.
        If DSE.DTFile.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim Dgv As DataGridView = CType(sender, DataGridView)
        Dim DTFleR As DS0000.DTFileRow
        Dim DTFleRS() As DS0000.DTFileRow
        ' The baseline row is found in DSE by folder and current name, taken from grid columns 0
        ' and 1. The loop keeps only an exact .Equals match, since DataTable.Select compares
        ' strings case-insensitively unless CaseSensitive is set.
        DTFleRS = DSE.DTFile.Select("_00_フォルダ='" & F_SQL_STR(Dgv.Rows(e.RowIndex).Cells(0).Value) & "' and _01_現在の名前='" & F_SQL_STR(Dgv.Rows(e.RowIndex).Cells(1).Value) & "'")
        DTFleR = Nothing
        If DTFleRS.Length > 0 Then
            For Each DTFleR2 As DS0000.DTFileRow In DTFleRS
                If DTFleR2._00_フォルダ.Equals(Dgv.Rows(e.RowIndex).Cells(0).Value) And DTFleR2._01_現在の名前.Equals(Dgv.Rows(e.RowIndex).Cells(1).Value) Then
                    DTFleR = DTFleR2
                    Exit For
                End If
            Next
        End If

        ' Columns 2 and 3 have characters that Windows file names forbid removed; for example
        ' "a:b?" becomes "ab". Column 3 also loses dots and both half-width and full-width spaces.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
            Pflg処理 = True
            Dgv.CurrentCell.Value = Dgv.CurrentCell.Value.ToString().Replace("\", String.Empty).Replace("/", String.Empty).Replace(":", String.Empty).Replace("*", String.Empty).Replace("?", String.Empty).Replace("<", String.Empty).Replace(">", String.Empty).Replace("|", String.Empty).Replace(Chr(34), String.Empty)
            Pflg処理 = False
        End If
        If e.ColumnIndex = 3 Then
            Pflg処理 = True
            Dgv.CurrentCell.Value = Dgv.CurrentCell.Value.ToString().Replace(".", String.Empty).Replace(" ", String.Empty).Replace("　", String.Empty)
            Pflg処理 = False
        End If

        If IsNothing(DTFleR) = False Then
            ' The path is the folder and the name joined with no separator added, so the stored
            ' folder value must end with one.
            If File.Exists(DTFleR._00_フォルダ & DTFleR._01_現在の名前) Then

                ' The cell is compared with the same column index in the DSE row, so the grid and
                ' table columns must stay in the same order. A first change marks the cell
                ' LightCyan and adds one to the count. Going back to the original value clears the
                ' mark and subtracts one. The colour check stops repeated edits of a marked cell
                ' from counting twice. Example: "a" to "b" takes the count from 0 to 1; back to
                ' "a" returns it to 0.
                If DTFleR.Item(e.ColumnIndex).ToString.Equals(Dgv.CurrentCell.Value.ToString) Then
                    If Dgv.CurrentCell.Style.BackColor.Equals(Color.LightCyan) Then
                        Plng変更数 -= 1
                        Dgv.CurrentCell.Style.BackColor = SystemColors.Window
                        S_プロパティ編集ボタン設定()
                        S_ラベル_Disp("")
                    End If
                Else
                    If Dgv.CurrentCell.Style.BackColor.Equals(Color.LightCyan) = False Then
                        Plng変更数 += 1
                        Dgv.CurrentCell.Style.BackColor = Color.LightCyan
                        S_プロパティ編集ボタン設定()
                        S_ラベル_Disp("")
                    End If
                End If
            Else

                ' If the file no longer exists, the row's editable cells 2 through 16 are greyed
                ' out and not counted.
                Dgvファイル編集.Rows(e.RowIndex).Cells(2).Style.BackColor = SystemColors.ControlDark
                Dgvファイル編集.Rows(e.RowIndex).Cells(3).Style.BackColor = SystemColors.ControlDark
                For i_int As Integer = 4 To 16
                    Dgvファイル編集.Rows(e.RowIndex).Cells(i_int).Style.BackColor = SystemColors.ControlDark
                Next
            End If
        End If
    End Sub
#End Region

#Region "Dgvファイル編集_CellDoubleClick"
    Private Sub Dgvファイル編集_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvファイル編集.CellDoubleClick
        Dim Dgv As DataGridView = CType(sender, DataGridView)
        Try
            ' Header double-clicks arrive with row index −1 and are ignored.
            If e.RowIndex < 0 Then Exit Sub
            ' Column 0 opens the folder; any other column opens the file itself, both through
            ' Process.Start's shell association. A Win32Exception, raised when nothing can open
            ' the target, is reported apart from other errors.
            Select Case e.ColumnIndex
                Case 0
                    If Directory.Exists(CType(Dgv(0, e.RowIndex).Value, String)) Then
                        Process.Start(Dgv(0, e.RowIndex).Value)
                    Else
                        Call ZCMESSAGE.M_Msg("Eその他", CStr(Dgv(0, e.RowIndex).Value + vbCrLf + "フォルダが見つかりません。"), "")
                    End If
                Case Else
                    ' As with the existence check above, the folder value must already end with a
                    ' separator for this joined path to be valid.
                    If File.Exists(CType(Dgv(0, e.RowIndex).Value + Dgv(1, e.RowIndex).Value, String)) Then
                        Process.Start(Dgv(0, e.RowIndex).Value + Dgv(1, e.RowIndex).Value)
                    Else
                        Call ZCMESSAGE.M_Msg("Eその他", CStr(Dgv(0, e.RowIndex).Value + Dgv(1, e.RowIndex).Value + vbCrLf + "ファイルが見つかりません。"), "")
                    End If
            End Select
        Catch ex As Win32Exception
            Call ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As Exception
            Call ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub
#End Region

#Region "Dgvファイル編集_DataError"
    ''' <summary>
    ''' Raised when a typed value cannot be stored in the bound column. CancelEdit returns the cell
    ''' to its value from before the edit.
    ''' </summary>
    Private Sub Dgvファイル編集_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Dgvファイル編集.DataError
        Dim Dgv As DataGridView = CType(sender, DataGridView)
        Call ZCMESSAGE.M_Msg("Eその他", "入力形式が正しくありません。", "")
        Dgv.CancelEdit()
    End Sub
#End Region

#Region "Dgvファイル編集_KeyDown"
    Private Sub Dgvファイル編集_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgvファイル編集.KeyDown
        Dim Dgv As DataGridView = CType(sender, DataGridView)
        If Dgv.Rows.Count = 0 Then Exit Sub
        ' Ctrl or Backspace starts editing the current cell with its whole content selected.
        Select Case e.KeyCode
            Case Keys.ControlKey, Keys.Back
                Dgv.BeginEdit(True)
        End Select
    End Sub
#End Region

#Region "Dgvファイル編集_Sorted"
    Private Sub Dgvファイル編集_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvファイル編集.Sorted
        ' Skipped while Pflg処理 is set; after any other re-sort, S_ファイル編集_Check runs with False.
        If Pflg処理 Then
            Exit Sub
        End If

        Call S_ファイル編集_Check(False)
    End Sub
#End Region

#Region "Dgvファイル編集_Enter"
    Private Sub Dgvファイル編集_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvファイル編集.Enter
        ' The selection shows in highlight colours only while the grid has focus, and the Leave
        ' handler switches it back to plain control colours.
        Dgvファイル編集.DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
        Dgvファイル編集.DefaultCellStyle.SelectionForeColor = SystemColors.HighlightText
    End Sub
#End Region

#Region "Dgvファイル編集_Leave"
    Private Sub Dgvファイル編集_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvファイル編集.Leave
        Dgvファイル編集.DefaultCellStyle.SelectionBackColor = SystemColors.Control
        Dgvファイル編集.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
    End Sub
#End Region

#End Region

#Region "Folder_Search"
    ''' <summary>
    ''' Follows the same rule as S_プロパティ編集ボタン設定, but uses the separate counter Plng変更数F and the F
    ''' buttons.
    ''' </summary>
    Private Sub S_フォルダ編集ボタン設定()
        If Plng変更数F = 0 Then
            Btn更新F.Enabled = False
            Btn元に戻すF.Enabled = False
        Else
            Btn更新F.Enabled = True
            Btn元に戻すF.Enabled = True
        End If
    End Sub
#End Region

End Class
