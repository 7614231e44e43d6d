'Excel エクスポート・インポート(Excel の代替を通す)
Public Class ExcelTest
    '書き出した .xls のセル(行・列は 0 から)を書き換える
    Private Sub SetCell(ByVal strPath As String, ByVal intRow As Integer, ByVal intCol As Integer, ByVal strValue As String)
        ' Reads the whole workbook and disposes the read stream before reopening the path with
        ' FileMode.Create; the target row and cell must already exist, since GetRow and GetCell
        ' give null for missing ones.
        Dim wb As NPOI.HSSF.UserModel.HSSFWorkbook
        Using fs As New FileStream(strPath, FileMode.Open, FileAccess.Read)
            wb = New NPOI.HSSF.UserModel.HSSFWorkbook(fs)
        End Using
        wb.GetSheetAt(0).GetRow(intRow).GetCell(intCol).SetCellValue(strValue)
        Using fs As New FileStream(strPath, FileMode.Create)
            wb.Write(fs)
        End Using
    End Sub

    'グリッドの行(アクセス日時の列は除く: 読込でファイルのアクセス日時が変わる)
    Private Function Rows(ByVal dgv As DataGridView, ByVal intAccess As Integer) As String()
        ' Each row becomes its cells' display texts joined by "|", skipping column intAccess, so
        ' two snapshots compare as plain string arrays.
        Return dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.ColumnIndex <> intAccess).Select(Function(c) CStr(c.FormattedValue)))).ToArray
    End Function

    <Fact>
    Public Sub FileGridExportImportRoundTripsAndAnImportedTitleIsSaved()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir(), strXls = Path.Combine(NewDir(), "list.xls")
                  MakeXls(Path.Combine(strData, "doc.xls"), "元", "作者")
                  File.WriteAllText(Path.Combine(strData, "memo.txt"), "memo")
                  Dim frm = OpenFolder(strApp, strData)
                  Dim strRead = Rows(frm.Dgvファイル編集, 7)

                  ' FileToPick is typed into the file dialog by the harness timer, and
                  ' PstrExcelPath is set to the same path.
                  FileToPick = strXls
                  frm.PstrExcelPath = strXls
                  frm.BtnExcelExport.PerformClick()       '書き出した .xls を開けないときはメッセージを出して続ける
                  ' The header row has 38 cells and column 8 is the title; the title edit below
                  ' writes to that same column index.
                  Assert.Equal(38, XlsRow(strXls, 0).Length)
                  Assert.Equal("タイトル", XlsRow(strXls, 0)(8))

                  frm.BtnExcelImport.PerformClick()
                  Pump(300)
                  ' Importing the unchanged export must reproduce the grid and record no changes.
                  Assert.Equal(strRead, Rows(frm.Dgvファイル編集, 7))
                  Assert.Equal(0, frm.Plng変更数)

                  ' Row order in the sheet is not assumed: column 1 holds the file name, and
                  ' doc.xls is in row 1 or else row 2.
                  Dim intRow = If(XlsRow(strXls, 1)(1) = "doc.xls", 1, 2)
                  SetCell(strXls, intRow, 8, "取込タイトル")
                  frm.BtnExcelImport.PerformClick()
                  Pump(300)
                  Assert.Equal(1, frm.Plng変更数)
                  ' Queued before the click so the harness answers the message box that the click
                  ' raises with Yes.
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn更新.PerformClick()
                  Pump(300)
                  Finish(frm)
                  ' The title is read back from doc.xls itself with NPOI, proving the save reached
                  ' the file.
                  Assert.Equal("取込タイトル", XlsSummary(Path.Combine(strData, "doc.xls")).Title)
              End Sub)
    End Sub

    <Fact>
    Public Sub FolderGridExportImportRoundTripsAndAnImportedNameIsSaved()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir(), strXls = Path.Combine(NewDir(), "folders.xls")
                  Directory.CreateDirectory(Path.Combine(strData, "sub1"))
                  Directory.CreateDirectory(Path.Combine(strData, "sub2"))
                  Dim frm = OpenFolder(strApp, strData, True)
                  ' Column 6 is left out of the folder-grid snapshot, as column 7 is for files.
                  Dim strRead = Rows(frm.Dgvフォルダ編集, 6)
                  Assert.Equal(2, strRead.Length)

                  FileToPick = strXls
                  frm.PstrExcelPath = strXls
                  frm.BtnExcelExportF.PerformClick()
                  Assert.Equal(7, XlsRow(strXls, 0).Length)

                  frm.BtnExcelImportF.PerformClick()
                  Pump(300)
                  Assert.Equal(strRead, Rows(frm.Dgvフォルダ編集, 6))
                  Assert.Equal(0, frm.Plng変更数F)

                  ' Column 2 is the folder name that the import renames; the rename must move sub1
                  ' to renamed on disk.
                  Dim intRow = If(XlsRow(strXls, 1)(1) = "sub1", 1, 2)
                  SetCell(strXls, intRow, 2, "renamed")
                  frm.BtnExcelImportF.PerformClick()
                  Pump(300)
                  Assert.Equal(1, frm.Plng変更数F)
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn更新F.PerformClick()
                  Pump(300)
                  Finish(frm)
                  Assert.True(Directory.Exists(Path.Combine(strData, "renamed")))
                  Assert.False(Directory.Exists(Path.Combine(strData, "sub1")))
              End Sub)
    End Sub

    'アクセス日時: チェックありはファイルの日時のまま、なしは Excel の日時を取り込んで更新する
    <Fact>
    Public Sub AccessTimeIsImportedOnlyWhenTheCheckBoxIsCleared()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir(), strXls = Path.Combine(NewDir(), "list.xls")
                  File.WriteAllText(Path.Combine(strData, "memo.txt"), "memo")
                  Dim frm = OpenFolder(strApp, strData)
                  FileToPick = strXls
                  frm.PstrExcelPath = strXls
                  frm.F_Excel_Export()
                  Dim dtm As New Date(2018, 3, 4, 5, 6, 7)
                  ' memo.txt is the only file, so its row is row 1; column 7 takes the new access
                  ' time as text in the current culture's date format.
                  SetCell(strXls, 1, 7, dtm.ToString)

                  frm.Chkアクセス日時.Checked = True
                  frm.BtnExcelImport.PerformClick()
                  Pump(300)
                  Assert.Equal(0, frm.Plng変更数)

                  frm.Chkアクセス日時.Checked = False
                  frm.BtnExcelImport.PerformClick()
                  Pump(300)
                  Assert.Equal(1, frm.Plng変更数)
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn更新.PerformClick()
                  Pump(300)
                  Finish(frm)
                  ' The exact time, to the second, must reach the file's last access time.
                  Assert.Equal(dtm, File.GetLastAccessTime(Path.Combine(strData, "memo.txt")))
              End Sub)
    End Sub
End Class
