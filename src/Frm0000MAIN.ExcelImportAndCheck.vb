' Reads the first worksheet of the workbook at PstrExcelPath into the file-edit or folder-edit
' grid, then marks which grid cells differ from the reference rows in DSE or DSFE. Each import
' method clears both of its datasets and detaches its grid. It then hands the sheet's values to a
' modal Frm9020CANCEL dialog and, in Finally, releases the Excel COM objects before rebinding the
' grid to DSG.DTFile or DSF.DTFolder. The matching check method then runs on the rebound grid,
' even when the import failed, colouring compared cells and counting changed cells in Plng変更数 or
' Plng変更数F.
Option Explicit On

Imports System.IO

Partial Public Class Frm0000MAIN

    Public Sub S_Excel_Import()
        ' Every intermediate Excel object is kept in its own variable so that the Finally block
        ' can release each one individually.
        Dim EXCEL_APP = CreateObject("Excel.Application")
        Dim EXCEL_BOOKS = EXCEL_APP.Workbooks
        ' The third argument of Workbooks.Open opens the book read-only, so the later Close(False)
        ' never writes back to the file.
        Dim EXCEL_BOOK = EXCEL_BOOKS.Open(PstrExcelPath, , True)
        Dim EXCEL_SHEETS = EXCEL_BOOK.Worksheets
        Dim EXCEL_SHEET = EXCEL_SHEETS.Item(1)
        Dim EXCEL_CELLS = EXCEL_SHEET.Cells
        Dim EXCEL_COLUMNS = EXCEL_SHEET.Columns
        Dim EXCEL_RANGE = Nothing
        Dim obj出力データ(,) As Object
        Dim int出力行 As Integer
        Dim INT最終列 As Integer
        Dim Frm9020 As Frm9020CANCEL
        Dim BOOLDisplayAlerts As Boolean = True

        S_ラベル_Disp("ExcelImport中")

        Try
            ' The application's DisplayAlerts setting is saved here so that Finally can restore it
            ' after Quit.
            BOOLDisplayAlerts = EXCEL_APP.DisplayAlerts
            EXCEL_SHEET.Unprotect()
            ' SpecialCells(11) is xlCellTypeLastCell, the bottom-right cell of the used area, and
            ' subtracting 1 drops header row 1; for example, a last cell in row 101 gives 100 data
            ' rows.
            int出力行 = EXCEL_CELLS.SpecialCells(11).Row - 1
            INT最終列 = 38
            ' The block runs from A2 to column 38 (AL) of the last used row, so 100 data rows give
            ' A2:AL101.
            EXCEL_RANGE = EXCEL_SHEET.Range(EXCEL_CELLS(2, 1), EXCEL_CELLS(int出力行 + 1, INT最終列))
            ' Value of a multi-cell range is a 1-based two-dimensional Object array indexed (row,
            ' column), where array row 1 is sheet row 2.
            obj出力データ = EXCEL_RANGE.Value

            DSE.Clear()
            DSG.Clear()
            ' A fresh empty DTFile table keeps the grid off DSG.DTFile until Finally rebinds it;
            ' layout is suspended until then.
            Dgvファイル編集.DataSource = New DS0000.DTFileDataTable
            Dgvファイル編集.SuspendLayout()

            ' The dialog receives the array, mode value 4 and the row count, with its progress bar
            ' maximum set to that count (the label reads "0/100" in the example); ShowDialog
            ' blocks until the dialog closes.
            Frm9020 = New Frm9020CANCEL
            With Frm9020
                .PobjData = obj出力データ
                .Pshr処理 = 4
                .PlngRow = int出力行
                .Pgb処理.Maximum = int出力行
                .Pgb処理.Value = 0
                .Pgb処理.Visible = True
                .Lbl件数.Text = "0/" & .Pgb処理.Maximum.ToString
                .ShowDialog()
            End With

            ' The book is closed without saving, and only when no exception was raised above.
            EXCEL_BOOK.Close(False)

        Catch ex As Exception
            M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Finally

            ' Alerts are switched off so that Quit raises no prompt, and the objects are released
            ' from the range back up to Workbooks before the application itself quits and is
            ' released last.
            If Not EXCEL_APP Is Nothing Then EXCEL_APP.DisplayAlerts = False

            MRComObject(EXCEL_RANGE)
            MRComObject(EXCEL_COLUMNS)
            MRComObject(EXCEL_CELLS)
            MRComObject(EXCEL_SHEET)
            MRComObject(EXCEL_SHEETS)
            MRComObject(EXCEL_BOOK)
            MRComObject(EXCEL_BOOKS)

            If Not EXCEL_APP Is Nothing Then EXCEL_APP.Quit()
            If Not EXCEL_APP Is Nothing Then EXCEL_APP.DisplayAlerts = BOOLDisplayAlerts

            MRComObject(EXCEL_APP)

            ' Rebinding and the change check sit in Finally, so the grid shows whatever DSG.DTFile
            ' holds even after a failed import.
            S_ラベル_Disp("グリッド表示中")

            Dgvファイル編集.DataSource = DSG.DTFile
            Dgvファイル編集.ResumeLayout()
            S_ファイル編集_Check(False)
            S_ラベル_Disp("")
        End Try
    End Sub
    ''' <summary>
    ''' Runs the same sequence as S_Excel_Import for the folder list: 7 columns, datasets DSFE and
    ''' DSF, dialog mode 9, and grid Dgvフォルダ編集 rebound to DSF.DTFolder.
    ''' </summary>
    Public Sub S_Excel_Import2()
        Dim EXCEL_APP = CreateObject("Excel.Application")
        Dim EXCEL_BOOKS = EXCEL_APP.Workbooks
        Dim EXCEL_BOOK = EXCEL_BOOKS.Open(PstrExcelPath, , True)
        Dim EXCEL_SHEETS = EXCEL_BOOK.Worksheets
        Dim EXCEL_SHEET = EXCEL_SHEETS.Item(1)
        Dim EXCEL_CELLS = EXCEL_SHEET.Cells
        Dim EXCEL_COLUMNS = EXCEL_SHEET.Columns
        Dim EXCEL_RANGE = Nothing
        Dim obj出力データ(,) As Object
        Dim int出力行 As Integer
        Dim INT最終列 As Integer
        Dim Frm9020 As Frm9020CANCEL
        Dim BOOLDisplayAlerts As Boolean = True

        S_ラベル_Disp("ExcelImport中")

        Try
            BOOLDisplayAlerts = EXCEL_APP.DisplayAlerts
            EXCEL_SHEET.Unprotect()
            int出力行 = EXCEL_CELLS.SpecialCells(11).Row - 1
            ' Seven columns means 100 data rows read as A2:G101.
            INT最終列 = 7
            EXCEL_RANGE = EXCEL_SHEET.Range(EXCEL_CELLS(2, 1), EXCEL_CELLS(int出力行 + 1, INT最終列))
            obj出力データ = EXCEL_RANGE.Value

            DSFE.Clear()
            DSF.Clear()
            Dgvフォルダ編集.DataSource = New DS0000.DTFolderDataTable
            Dgvフォルダ編集.SuspendLayout()

            Frm9020 = New Frm9020CANCEL
            With Frm9020
                .PobjData = obj出力データ
                .Pshr処理 = 9
                .PlngRow = int出力行
                .Pgb処理.Maximum = int出力行
                .Pgb処理.Value = 0
                .Pgb処理.Visible = True
                .Lbl件数.Text = "0/" & .Pgb処理.Maximum.ToString
                .ShowDialog()
            End With

            EXCEL_BOOK.Close(False)

        Catch ex As Exception
            M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Finally

            If Not EXCEL_APP Is Nothing Then EXCEL_APP.DisplayAlerts = False

            MRComObject(EXCEL_RANGE)
            MRComObject(EXCEL_COLUMNS)
            MRComObject(EXCEL_CELLS)
            MRComObject(EXCEL_SHEET)
            MRComObject(EXCEL_SHEETS)
            MRComObject(EXCEL_BOOK)
            MRComObject(EXCEL_BOOKS)

            If Not EXCEL_APP Is Nothing Then EXCEL_APP.Quit()
            If Not EXCEL_APP Is Nothing Then EXCEL_APP.DisplayAlerts = BOOLDisplayAlerts

            MRComObject(EXCEL_APP)

            S_ラベル_Disp("グリッド表示中")

            Dgvフォルダ編集.DataSource = DSF.DTFolder
            Dgvフォルダ編集.ResumeLayout()
            S_フォルダ編集_Check(False)
            S_ラベル_Disp("")
        End Try
    End Sub
    ''' <summary>
    ''' Compares every file grid row with its reference row in DSE.DTFile: cells that differ turn
    ''' LightCyan and are counted, equal cells turn White, and rows with no reference or no file on
    ''' disk turn Silver.
    ''' </summary>
    Private Sub S_ファイル編集_Check(Optional ByVal boo変更数 As Boolean = False)
        Dim DRF() As DS0000.DTFileRow
        Dim rowG As DataGridViewRow
        Dim DRFwk As DS0000.DTFileRow
        Dim Drv As DS0000.DTFileRow
        Dim cnt As Integer
        ' The progress bar advances one step per grid row.
        Pgb処理.Maximum = Dgvファイル編集.Rows.Count
        Pgb処理.Value = 0
        Pgb処理.Visible = True
        ' The counter counts changed cells, not rows.
        Plng変更数 = 0

        Try
            S_ラベル_Disp("変更チェック中")

            Dgvファイル編集.SuspendLayout()
            For Each rowG In Dgvファイル編集.Rows
                ' The values are escaped with F_SQL_STR; Select compares strings according to the
                ' table's CaseSensitive setting (false by default), so the candidates are
                ' re-checked below with exact String.Equals and the first exact match is kept.
                DRF = DSE.DTFile.Select("_00_フォルダ='" & F_SQL_STR(rowG.Cells(0).Value) & "' and _01_現在の名前='" & F_SQL_STR(rowG.Cells(1).Value) & "'")
                DRFwk = Nothing
                If DRF.Length > 0 Then
                    For Each Drv In DRF
                        If Drv._00_フォルダ.Equals(rowG.Cells(0).Value) And _
                           Drv._01_現在の名前.Equals(rowG.Cells(1).Value) Then
                            DRFwk = Drv
                            Exit For
                        End If
                    Next
                End If

                If Not IsNothing(DRFwk) Then
                    ' The path is a plain concatenation, so the folder value must end with a
                    ' separator to name the file.
                    If System.IO.File.Exists(DRFwk._00_フォルダ & DRFwk._01_現在の名前) Then
                        ' Cells are compared as strings by column position in both the DTFile row
                        ' and the grid, so the grid columns must follow DTFile column order;
                        ' columns 0 and 1 are the lookup keys and column 4 is not compared. For
                        ' example, a row with columns 2 and 7 edited gets two LightCyan cells and
                        ' adds 2 to the count.
                        For cnt = 2 To 3
                            If Not DRFwk(cnt).ToString.Equals(rowG.Cells(cnt).Value.ToString) Then
                                rowG.Cells(cnt).Style.BackColor = Color.LightCyan
                                Plng変更数 = Plng変更数 + 1
                            Else
                                rowG.Cells(cnt).Style.BackColor = Color.White
                            End If
                        Next

                        For cnt = 5 To 17
                            If Not DRFwk(cnt).ToString.Equals(rowG.Cells(cnt).Value.ToString) Then
                                rowG.Cells(cnt).Style.BackColor = Color.LightCyan
                                Plng変更数 = Plng変更数 + 1
                            Else
                                rowG.Cells(cnt).Style.BackColor = Color.White
                            End If
                        Next

                    Else
                        ' When the file no longer exists, the compared columns turn Silver and add
                        ' nothing to the count.
                        rowG.Cells(2).Style.BackColor = Color.Silver
                        rowG.Cells(3).Style.BackColor = Color.Silver
                        For cnt = 5 To 17
                            rowG.Cells(cnt).Style.BackColor = Color.Silver
                        Next
                    End If
                Else
                    ' When no exact reference row exists, the same columns turn Silver and are not
                    ' counted.
                    rowG.Cells(2).Style.BackColor = Color.Silver
                    rowG.Cells(3).Style.BackColor = Color.Silver
                    For cnt = 5 To 17
                        rowG.Cells(cnt).Style.BackColor = Color.Silver
                    Next
                End If
                Pgb処理.Value += 1
            Next
        Catch ex As Exception
            M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            ' This runs once the count is final, whether or not the loop completed.
            S_プロパティ編集ボタン設定()
            Dgvファイル編集.ResumeLayout()
            Pgb処理.Visible = False
            S_ラベル_Disp("")
        End Try
    End Sub
    ''' <summary>
    ''' Applies the file check's logic to folder rows against DSFE.DTFolder, keyed on parent folder
    ''' and name, checking Directory.Exists and counting into Plng変更数F.
    ''' </summary>
    Private Sub S_フォルダ編集_Check(Optional ByVal boo変更数 As Boolean = False)
        Dim DRF() As DS0000.DTFolderRow
        Dim rowG As DataGridViewRow
        Dim DRFwk As DS0000.DTFolderRow
        Dim Drv As DS0000.DTFolderRow
        Dim cnt As Integer
        Pgb処理.Maximum = Dgvフォルダ編集.Rows.Count
        Pgb処理.Value = 0
        Pgb処理.Visible = True
        Plng変更数F = 0

        Try
            S_ラベル_Disp("変更チェック中")

            Dgvフォルダ編集.SuspendLayout()
            For Each rowG In Dgvフォルダ編集.Rows
                ' As in the file check, Select may match regardless of case, so the exact
                ' String.Equals loop below chooses the row.
                DRF = DSFE.DTFolder.Select("_00_親フォルダ='" & F_SQL_STR(rowG.Cells(0).Value) & "' and _01_現在の名前='" & F_SQL_STR(rowG.Cells(1).Value) & "'")
                DRFwk = Nothing
                If DRF.Length > 0 Then
                    For Each Drv In DRF
                        If Drv._00_親フォルダ.Equals(rowG.Cells(0).Value) And _
                           Drv._01_現在の名前.Equals(rowG.Cells(1).Value) Then
                            DRFwk = Drv
                            Exit For
                        End If
                    Next
                End If

                If Not IsNothing(DRFwk) Then
                    ' Parent folder and name are concatenated directly, so the parent value must
                    ' end with a separator.
                    If System.IO.Directory.Exists(DRFwk._00_親フォルダ & DRFwk._01_現在の名前) Then
                        ' Column 2 and columns 4 to 6 are compared by position; column 3 is left
                        ' uncoloured and uncounted.
                        For cnt = 2 To 2
                            If Not DRFwk(cnt).ToString.Equals(rowG.Cells(cnt).Value.ToString) Then
                                rowG.Cells(cnt).Style.BackColor = Color.LightCyan
                                Plng変更数F = Plng変更数F + 1
                            Else
                                rowG.Cells(cnt).Style.BackColor = Color.White
                            End If
                        Next

                        For cnt = 4 To 6
                            If Not DRFwk(cnt).ToString.Equals(rowG.Cells(cnt).Value.ToString) Then
                                rowG.Cells(cnt).Style.BackColor = Color.LightCyan
                                Plng変更数F = Plng変更数F + 1
                            Else
                                rowG.Cells(cnt).Style.BackColor = Color.White
                            End If
                        Next

                    Else
                        ' A missing directory or a missing reference row turns the compared
                        ' columns Silver without counting them.
                        rowG.Cells(2).Style.BackColor = Color.Silver
                        For cnt = 4 To 6
                            rowG.Cells(cnt).Style.BackColor = Color.Silver
                        Next
                    End If
                Else
                    rowG.Cells(2).Style.BackColor = Color.Silver
                    For cnt = 4 To 6
                        rowG.Cells(cnt).Style.BackColor = Color.Silver
                    Next
                End If
                Pgb処理.Value += 1
            Next
        Catch ex As Exception
            M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            ' The folder buttons are refreshed after Plng変更数F is final, even if the loop stopped
            ' on an exception.
            S_フォルダ編集ボタン設定()
            Dgvフォルダ編集.ResumeLayout()
            Pgb処理.Visible = False
            S_ラベル_Disp("")
        End Try
    End Sub
End Class
