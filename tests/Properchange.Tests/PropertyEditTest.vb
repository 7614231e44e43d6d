'プロパティ編集タブ: フォルダを開く・編集・更新・元に戻す
Public Class PropertyEditTest
    ''' <summary>
    ''' Edits a spreadsheet and a text file in the grid, then saves. It checks the written files and
    ''' that an edit the text file cannot take stays pending.
    ''' </summary>
    <Fact>
    Public Sub OpenedFilesShowTheirPropertiesAndSaveWritesThem()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  MakeXls(Path.Combine(strData, "doc.xls"), "旧タイトル", "作者")
                  File.WriteAllText(Path.Combine(strData, "memo.txt"), "memo")
                  Dim frm = OpenFolder(strApp, strData)
                  Dim dgv = frm.Dgvファイル編集
                  Assert.Equal(2, dgv.Rows.Count)
                  ' Column 8 is the title and column 11 the author, as written by MakeXls. A plain
                  ' text file shows an empty title.
                  Assert.Equal({"旧タイトル", "作者"}, {RowOf(dgv, "doc.xls").Cells(8).Value, RowOf(dgv, "doc.xls").Cells(11).Value})
                  Assert.Equal("", RowOf(dgv, "memo.txt").Cells(8).Value)

                  Dim dtm As New Date(2020, 1, 2, 3, 4, 5)
                  ' Four cell edits in total: the title and the date (column 6) on doc.xls, and
                  ' the name (column 2) and the title on memo.txt. Plng変更数 counts edited cells, so
                  ' it becomes 4.
                  Edit(dgv, RowOf(dgv, "doc.xls"), 8, "新タイトル")
                  Edit(dgv, RowOf(dgv, "doc.xls"), 6, dtm)
                  Edit(dgv, RowOf(dgv, "memo.txt"), 2, "note")
                  Edit(dgv, RowOf(dgv, "memo.txt"), 8, "メモ")
                  Assert.Equal(4, frm.Plng変更数)
                  Assert.Equal(Color.LightCyan, RowOf(dgv, "doc.xls").Cells(8).Style.BackColor)
                  Assert.Equal("ファイル数 2, 変更箇所 4", frm.Lblラベル.Text)
                  Assert.True(frm.Btn更新.Enabled)

                  ' The Yes is queued before the click so that the save confirmation gets an
                  ' answer.
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn更新.PerformClick()
                  Pump(300)
                  '概要プロパティを持たない memo.txt: 知らせ、その編集は保存待ちのまま残す
                  Assert.Equal("メモ", RowOf(dgv, "note.txt").Cells(8).Value)
                  ' From 4 down to 1: the rename took effect (the row is now note.txt) and both
                  ' doc.xls edits were written. Only memo.txt's title stays pending.
                  Assert.Equal(1, frm.Plng変更数)
                  Finish(frm)
                  Assert.Equal("プロパティの変更を保存しますか？", Messages(0))
                  Assert.Contains("memo.txt", Messages(1))
                  ' Exactly two messages: the save question, then one notice naming memo.txt by
                  ' its old name.
                  Assert.Equal(2, Messages.Count)
                  Assert.Equal("新タイトル", XlsSummary(Path.Combine(strData, "doc.xls")).Title)
                  Assert.Equal("作者", XlsSummary(Path.Combine(strData, "doc.xls")).Author)
                  ' The sheet content "data" must survive the rewrite of the summary properties.
                  Assert.Equal("data", XlsCell(Path.Combine(strData, "doc.xls")))
                  ' The date edited in column 6 becomes the file's last write time.
                  Assert.Equal(dtm, File.GetLastWriteTime(Path.Combine(strData, "doc.xls")))
                  Assert.True(File.Exists(Path.Combine(strData, "note.txt")))
                  Assert.False(File.Exists(Path.Combine(strData, "memo.txt")))
              End Sub)
    End Sub

    <Fact>
    Public Sub ForbiddenCharactersAreStrippedAndUndoRestores()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  File.WriteAllText(Path.Combine(strData, "memo.txt"), "memo")
                  Dim frm = OpenFolder(strApp, strData)
                  Dim dgv = frm.Dgvファイル編集
                  ' The name cell loses ":", "*" and "?", giving "abc". The extension cell turns
                  ' "t x.t" into "txt", which equals the old extension. So only one change is
                  ' counted.
                  Edit(dgv, dgv.Rows(0), 2, "a:b*c?")
                  Edit(dgv, dgv.Rows(0), 3, "t x.t")
                  Assert.Equal({"abc", "txt"}, {dgv.Rows(0).Cells(2).Value, dgv.Rows(0).Cells(3).Value})
                  Assert.Equal(1, frm.Plng変更数)

                  ' Undo puts the name back, resets the counter to 0 and disables Btn更新.
                  frm.Btn元に戻す.PerformClick()
                  Pump(50)
                  Assert.Equal("memo", dgv.Rows(0).Cells(2).Value)
                  Assert.Equal(0, frm.Plng変更数)
                  Assert.False(frm.Btn更新.Enabled)
                  Finish(frm)
              End Sub)
    End Sub

    <Fact>
    Public Sub UnsavedEditsAreSavedBeforeAnotherFolderIsOpened()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir(), strNext = NewDir()
                  MakeXls(Path.Combine(strData, "doc.xls"), "旧", "作者")
                  File.WriteAllText(Path.Combine(strNext, "next.txt"), "x")
                  Dim frm = OpenFolder(strApp, strData)
                  Edit(frm.Dgvファイル編集, frm.Dgvファイル編集.Rows(0), 8, "新")
                  ' The next folder is chosen through Fbdフォルダ.SelectedPath. The queued Yes answers
                  ' the question about unsaved edits, so the title is written before next.txt
                  ' replaces the grid.
                  frm.Fbdフォルダ.SelectedPath = strNext
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btnフォルダを開く.PerformClick()
                  Pump(300)
                  Assert.Equal("新", XlsSummary(Path.Combine(strData, "doc.xls")).Title)
                  Assert.Equal("next.txt", frm.Dgvファイル編集.Rows(0).Cells(1).Value)
                  Finish(frm)
              End Sub)
    End Sub
End Class
