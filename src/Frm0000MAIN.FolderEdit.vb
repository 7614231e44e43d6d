' Drives the folder-edit grid on the main form: opening a folder, tracking pending renames, saving
' or reverting them, and Excel export and import. DSFE keeps the data as loaded and serves as the
' reference copy. DSF is a copy of DSFE bound to the grid, so edits change only DSF, and reverting
' just copies DSFE again. Plng変更数F counts the cells currently highlighted as changed and decides
' whether to offer a save before a reload. Pflg処理 makes the grid handlers return early while the
' code itself is changing values.
Option Explicit On

Imports System.IO

Partial Public Class Frm0000MAIN

    Private Sub Btnフォルダを開くF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnフォルダを開くF.Click

        ' With unsaved changes the user is offered a save first; if that save fails, the open is
        ' abandoned and the grid and counter stay as they are.
        If Plng変更数F > 0 Then
            If ZCMESSAGE.M_Msg("Qその他2", "フォルダの変更を保存しますか？") = MsgBoxResult.Yes Then
                If F_フォルダ編集_SAVE() = False Then Exit Sub
            End If
        End If

        If Fbdフォルダ.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Declared outside the Try so the Finally block can close and dispose it on every
            ' path.
            Dim Frm9020 As Frm9020CANCEL = Nothing
            Try

                Dim column As Integer
                Dim direction As SortOrder

                Dim selectdirinfo As New DirectoryInfo(Fbdフォルダ.SelectedPath)

                ' The current sort, if any, is captured before the reload so it can be reapplied to
                ' the new data.
                If Dgvフォルダ編集.SortedColumn IsNot Nothing Then column = Dgvフォルダ編集.SortedColumn.Index
                ' The direction is read even when no column is sorted; SortOrder.None then selects
                ' the default sort further down.
                direction = Dgvフォルダ編集.SortOrder

                S_ラベル_Disp("対象フォルダ読込中")

                ' The reloaded data has no pending edits, so the counter is reset and the buttons
                ' refreshed before both tables are cleared.
                Plng変更数F = 0

                S_フォルダ編集ボタン設定()

                DSFE.DTFolder.Clear()
                DSF.DTFolder.Clear()

                ' The recursive prompt appears only when the folder has at least one direct
                ' subfolder. Pshr処理 is 7 for the recursive load and 6 for direct subfolders only,
                ' and the same value is passed to the dialog.
                If selectdirinfo.GetDirectories.Length > 0 AndAlso ZCMESSAGE.M_Msg("Qその他1", "サブフォルダ内のフォルダも読み込みますか？") = MsgBoxResult.Yes Then

                    Pshr処理 = 7

                    Dim alist As New ArrayList

                    ' The number of entries GetSubfolders puts in alist becomes the progress bar
                    ' maximum.
                    GetSubfolders(selectdirinfo.FullName, alist)

                    Frm9020 = New Frm9020CANCEL
                    With Frm9020

                        .PstrDirPath = selectdirinfo.FullName
                        .Pshr処理 = 7

                        .Pgb処理.Maximum = alist.Count
                        .Pgb処理.Value = 0
                        .Pgb処理.Visible = True

                        ' The counter label starts as "0/N", for example "0/12" for twelve
                        ' entries.
                        .Lbl件数.Text = "0/" & .Pgb処理.Maximum.ToString

                        ' Shown modally, so this method continues only after the dialog closes.
                        .ShowDialog()
                    End With
                Else

                    Pshr処理 = 6

                    Frm9020 = New Frm9020CANCEL
                    With Frm9020

                        .PstrDirPath = selectdirinfo.FullName
                        .Pshr処理 = 6

                        ' Here the maximum is the count of direct subfolders only.
                        .Pgb処理.Maximum = selectdirinfo.GetDirectories.Length
                        .Pgb処理.Value = 0
                        .Pgb処理.Visible = True

                        .Lbl件数.Text = "0/" & .Pgb処理.Maximum.ToString

                        .ShowDialog()
                    End With
                End If

                ' Layout is suspended during rebinding; the matching ResumeLayout sits in Finally,
                ' so it runs even after an exception.
                Dgvフォルダ編集.SuspendLayout()

                S_ラベル_Disp("取得データ表示中")

                ' DSF is replaced by a full copy of DSFE and bound to the grid, leaving DSFE
                ' untouched as the reference for comparison and revert.
                DSF = CType(DSFE.Copy, DS0000)
                Dgvフォルダ編集.DataSource = DSF.DTFolder

                ' With no earlier sort, column 0 is sorted ascending. Otherwise direction - 1 maps
                ' SortOrder to ListSortDirection, e.g. Descending (2) - 1 = 1 = Descending. If no
                ' column was sorted, column keeps its default of 0.
                If direction = SortOrder.None Then
                    Dgvフォルダ編集.Sort(Dgvフォルダ編集.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
                Else
                    Dgvフォルダ編集.Sort(Dgvフォルダ編集.Columns(column), direction - 1)
                End If

                Dgvフォルダ編集.Focus()

            Catch ex As Exception
                ' Any failure is reported with the method name; the Finally block still cleans up.
                ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            Finally

                ' The dialog shown above, if any, is closed and released.
                If Frm9020 IsNot Nothing Then
                    ' The progress bar is hidden before the dialog is closed and released.
                    Frm9020.Pgb処理.Visible = False
                    Frm9020.Close()
                    Frm9020.Dispose()
                End If

                Dgvフォルダ編集.ResumeLayout()

                ' The status label is cleared on every path, success or failure.
                S_ラベル_Disp("")

            End Try

        End If

    End Sub

    Private Sub Btn更新F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn更新F.Click

        ' Does nothing without pending changes; the buttons are refreshed only after a successful
        ' save.
        If Plng変更数F > 0 Then
            If ZCMESSAGE.M_Msg("Qその他1", "フォルダの変更を保存しますか？") = MsgBoxResult.Yes Then
                If F_フォルダ編集_SAVE() = False Then Exit Sub
                S_フォルダ編集ボタン設定()
            End If
        End If

    End Sub

    Private Sub Btn元に戻すF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn元に戻すF.Click

        ' Revert throws away the grid's edits by rebinding a fresh copy of DSFE and resetting the
        ' change counter.
        S_ラベル_Disp("データ復元中")

        DSF = CType(DSFE.Copy, DS0000)
        Dgvフォルダ編集.DataSource = DSF.DTFolder

        Plng変更数F = 0

        S_フォルダ編集ボタン設定()

        S_ラベル_Disp("")

        Dgvフォルダ編集.Focus()

    End Sub

    Private Sub BtnExcelExportF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcelExportF.Click

        Dim objExcel As Object = Nothing
        Dim objBooks As Object = Nothing

        Try
            ' Creating the Excel.Application COM object tests whether Excel is available; on
            ' failure the user is told and the export stops. The test instance goes to MRComObject
            ' in Finally on both paths.
            objExcel = CreateObject("Excel.Application")
            objBooks = objExcel.Workbooks
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Eその他", "この機能を利用するにはMicrosoft Office Excelがインストールされている必要があります。")
            Exit Sub
        Finally
            MRComObject(objExcel)
        End Try

        ' Only after a successful export is the file at PstrExcelPath opened with its associated
        ' program; a Win32Exception from that is shown to the user.
        If F_Excel_Export2() Then

            Try
                System.Diagnostics.Process.Start(PstrExcelPath)
            Catch ex_win32 As System.ComponentModel.Win32Exception
                ZCMESSAGE.M_Msg("Eその他", ex_win32.Message)
            End Try

        End If

    End Sub

    Private Sub BtnExcelImportF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExcelImportF.Click

        Dim objExcel As Object = Nothing
        Dim objBooks As Object = Nothing

        Try
            objExcel = CreateObject("Excel.Application")
            objBooks = objExcel.Workbooks
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Eその他", "この機能を利用するにはMicrosoft Office Excelがインストールされている必要があります。")
            Exit Sub
        Finally
            MRComObject(objExcel)
        End Try

        ' The file name is the text after the last backslash, e.g. "C:\work\list.xls" gives
        ' "list.xls". Split always returns at least one element, so a path with no backslash is
        ' used whole.
        Dim arrpath() As String = PstrExcelPath.Split("\")
        Dim fname As String = String.Empty

        If arrpath.Length > 0 Then
            fname = arrpath(arrpath.Length - 1)
        End If

        Ofdファイル.FileName = fname
        Ofdファイル.InitialDirectory = IO.Path.GetDirectoryName(PstrExcelPath)
        Ofdファイル.Filter = "Microsoft Office Excel ファイル(*.xls)|*.xls"

        If Ofdファイル.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen path is stored before the import, so the next export or import starts
            ' from it.
            PstrExcelPath = Ofdファイル.FileName
            S_Excel_Import2()
        End If

    End Sub

    Private Sub Dgvフォルダ編集_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvフォルダ編集.CellValueChanged

        ' Returns while Pflg処理 is set, so the value rewrite below does not re-enter this handler.
        If Pflg処理 Then Exit Sub

        If DSFE.DTFolder.Rows.Count = 0 Then Exit Sub

        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim dt As DS0000.DTFolderDataTable = Mod0000.DSFE.DTFolder
        Dim drtemp As DS0000.DTFolderRow
        Dim drarr() As DS0000.DTFolderRow
        Dim dr As DS0000.DTFolderRow

        ' The filter finds DSFE rows by parent folder (column 0) and current name (column 1). The
        ' loop then keeps the first row whose values match exactly. If none matches, dr stays
        ' Nothing and only the character stripping below takes place.
        drarr = dt.Select("_00_親フォルダ='" & Mod0000.F_SQL_STR(dgv.Rows(e.RowIndex).Cells(0).Value) & "' and _01_現在の名前='" & Mod0000.F_SQL_STR(dgv.Rows(e.RowIndex).Cells(1).Value) & "'")

        dr = Nothing

        If drarr.Length > 0 Then
            For Each drtemp In drarr
                If Equals(drtemp._00_親フォルダ, dgv.Rows(e.RowIndex).Cells(0).Value) And Equals(drtemp._01_現在の名前, dgv.Rows(e.RowIndex).Cells(1).Value) Then
                    dr = drtemp
                    Exit For
                End If
            Next
        End If

        ' Column 2 holds the new name. The characters \ / : * ? " < > | are removed because Windows
        ' does not allow them in folder names.
        If e.ColumnIndex = 2 Then
            Pflg処理 = True
            ' For example "a:b?c" becomes "abc". Setting Value raises CellValueChanged again,
            ' which returns at once because Pflg処理 is True.
            dgv.CurrentCell.Value = dgv.CurrentCell.Value.ToString _
                                        .Replace("\", String.Empty) _
                                        .Replace("/", String.Empty) _
                                        .Replace(":", String.Empty) _
                                        .Replace("*", String.Empty) _
                                        .Replace("?", String.Empty) _
                                        .Replace("<", String.Empty) _
                                        .Replace(">", String.Empty) _
                                        .Replace("|", String.Empty) _
                                        .Replace(Chr(34), String.Empty)
            Pflg処理 = False
        End If

        If Not IsNothing(dr) Then

            ' The folder path is formed by joining columns 0 and 1 with no separator added.
            If System.IO.Directory.Exists(dr._00_親フォルダ & dr._01_現在の名前) Then

                ' The edited value is compared with the DSFE original in the same column. The
                ' LightCyan color marks a counted cell, so repeated edits never count twice.
                ' Renaming A to B gives 1, B to C stays 1, and C back to A returns to 0.
                If dr.Item(e.ColumnIndex).ToString.Equals(dgv.CurrentCell.Value.ToString) Then

                    If dgv.CurrentCell.Style.BackColor.Equals(Color.LightCyan) Then
                        Plng変更数F -= 1
                        dgv.CurrentCell.Style.BackColor = SystemColors.Window
                        S_フォルダ編集ボタン設定()
                        S_ラベル_Disp("")
                    End If

                Else

                    If Not dgv.CurrentCell.Style.BackColor.Equals(Color.LightCyan) Then
                        Plng変更数F += 1
                        dgv.CurrentCell.Style.BackColor = Color.LightCyan

                        S_フォルダ編集ボタン設定()
                        S_ラベル_Disp("")
                    End If

                End If

            Else

                ' If the folder no longer exists, columns 2 to 6 of the row are greyed and the
                ' counter is left unchanged.
                Dgvフォルダ編集.Rows(e.RowIndex).Cells(2).Style.BackColor = SystemColors.ControlDark
                For intCol As Integer = 3 To 6
                    Dgvフォルダ編集.Rows(e.RowIndex).Cells(intCol).Style.BackColor = SystemColors.ControlDark
                Next

            End If

        End If

    End Sub

    Private Sub Dgvフォルダ編集_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Dgvフォルダ編集.CellDoubleClick

        Dim dgv As DataGridView = CType(sender, DataGridView)

        Try

            ' Header double-clicks have a row index of -1 and are ignored.
            If e.RowIndex < 0 Then Exit Sub

            ' Column 0 opens the parent folder in the shell; any other column opens the folder
            ' itself, found by joining columns 0 and 1.
            Select Case e.ColumnIndex
                Case 0
                    If System.IO.Directory.Exists(dgv(0, e.RowIndex).Value) Then
                        System.Diagnostics.Process.Start(dgv(0, e.RowIndex).Value)
                    Else
                        ZCMESSAGE.M_Msg("Eその他", dgv(0, e.RowIndex).Value + vbCrLf + "フォルダが見つかりません。")
                    End If

                Case Else
                    If System.IO.Directory.Exists(dgv(0, e.RowIndex).Value + dgv(1, e.RowIndex).Value) Then
                        System.Diagnostics.Process.Start(dgv(0, e.RowIndex).Value + dgv(1, e.RowIndex).Value)
                    Else
                        ZCMESSAGE.M_Msg("Eその他", dgv(0, e.RowIndex).Value + dgv(1, e.RowIndex).Value + vbCrLf + "フォルダが見つかりません。")
                    End If

            End Select

        Catch ex_win32 As System.ComponentModel.Win32Exception
            ZCMESSAGE.M_Msg("Eその他", ex_win32.Message)
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try

    End Sub

    Private Sub Dgvフォルダ編集_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles Dgvフォルダ編集.DataError
        Dim dgv As DataGridView = CType(sender, DataGridView)
        ZCMESSAGE.M_Msg("Eその他", "入力形式が正しくありません。")
        ' CancelEdit puts the cell back to its value from before the invalid input.
        dgv.CancelEdit()
    End Sub

    Private Sub Dgvフォルダ編集_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dgvフォルダ編集.KeyDown

        Dim dgv As DataGridView = CType(sender, DataGridView)

        If dgv.Rows.Count = 0 Then Exit Sub

        Select Case e.KeyCode
            Case Keys.ControlKey, Keys.Back
                ' Ctrl or Backspace starts editing the current cell, with its text selected.
                dgv.BeginEdit(True)
            Case Else

        End Select

    End Sub

    Private Sub Dgvフォルダ編集_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvフォルダ編集.Sorted

        If Pflg処理 Then Exit Sub

        ' A sort made by the user runs S_フォルダ編集_Check(False); sorts done while Pflg処理 is set skip
        ' it.
        S_フォルダ編集_Check(False)

    End Sub

    Private Sub Dgvフォルダ編集_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvフォルダ編集.Enter
        ' The selection uses full highlight colors while the grid has focus and muted control
        ' colors after focus leaves.
        Dgvフォルダ編集.DefaultCellStyle.SelectionBackColor = SystemColors.Highlight
        Dgvフォルダ編集.DefaultCellStyle.SelectionForeColor = SystemColors.HighlightText
    End Sub

    Private Sub Dgvフォルダ編集_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dgvフォルダ編集.Leave
        Dgvフォルダ編集.DefaultCellStyle.SelectionBackColor = SystemColors.Control
        Dgvフォルダ編集.DefaultCellStyle.SelectionForeColor = SystemColors.ControlText
    End Sub

End Class
