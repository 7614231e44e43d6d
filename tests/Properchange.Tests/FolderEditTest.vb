'フォルダ編集タブ: 名前の変更・更新・元に戻す(グリッドのイベントが結ばれていること)
Public Class FolderEditTest
    '名前に ' % [ を含むフォルダも、抽出条件の文字として扱われる
    <Fact>
    Public Sub EditedNameIsMarkedSavedAndUndone()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  ' The folder holds a file so the rename can be checked to carry its contents
                  ' along.
                  Directory.CreateDirectory(Path.Combine(strData, "it's%[1"))
                  File.WriteAllText(Path.Combine(strData, "it's%[1", "in.txt"), "x")
                  Directory.CreateDirectory(Path.Combine(strData, "other"))
                  Dim frm = OpenFolder(strApp, strData, True)
                  Dim dgv = frm.Dgvフォルダ編集
                  Assert.Equal(2, dgv.Rows.Count)

                  ' Typing its:new stores itsnew: the colon is dropped from the edited name.
                  Edit(dgv, RowOf(dgv, "it's%[1"), 2, "its:new")
                  Assert.Equal("itsnew", RowOf(dgv, "it's%[1").Cells(2).Value)
                  ' A changed cell turns LightCyan and the label counts one change.
                  Assert.Equal(Color.LightCyan, RowOf(dgv, "it's%[1").Cells(2).Style.BackColor)
                  Assert.Equal("フォルダ数 2, 変更箇所 1", frm.Lblラベル.Text)
                  Assert.True(frm.Btn更新F.Enabled)

                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn更新F.PerformClick()
                  Pump(300)
                  Assert.True(File.Exists(Path.Combine(strData, "itsnew", "in.txt")))
                  Assert.False(Directory.Exists(Path.Combine(strData, "it's%[1")))
                  Assert.Equal(0, frm.Plng変更数F)

                  ' A second edit followed by 元に戻すF restores the saved name and disables the save
                  ' button.
                  Edit(dgv, RowOf(dgv, "itsnew"), 2, "again")
                  Assert.Equal(1, frm.Plng変更数F)
                  frm.Btn元に戻すF.PerformClick()
                  Pump(50)
                  Assert.Equal("itsnew", RowOf(dgv, "itsnew").Cells(2).Value)
                  Assert.False(frm.Btn更新F.Enabled)
                  Finish(frm)
                  ' The first message is the subfolder prompt that OpenFolder answered No, so only
                  ' the save question remains.
                  Assert.Equal({"フォルダの変更を保存しますか？"}, Messages.Skip(1))
              End Sub)
    End Sub

    <Fact>
    Public Sub OpeningWithSubfoldersReadsEveryLevelInBothTabs()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  Directory.CreateDirectory(Path.Combine(strData, "a", "b"))
                  File.WriteAllText(Path.Combine(strData, "top.txt"), "x")
                  File.WriteAllText(Path.Combine(strData, "a", "b", "deep.txt"), "x")
                  ' Start is used directly here so Yes can be queued for the subfolder prompt,
                  ' which OpenFolder would answer No.
                  WriteSettings(strApp, "自動更新チェック", "False")
                  Dim frm = Start(strApp)
                  frm.Fbdフォルダ.SelectedPath = strData
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btnフォルダを開く.PerformClick()
                  Pump(300)
                  Assert.Equal({"deep.txt", "top.txt"}, frm.Dgvファイル編集.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(x) x))

                  frm.TabMAIN.SelectedIndex = 1
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btnフォルダを開くF.PerformClick()
                  Pump(300)
                  ' Both a and the nested b appear, so folders are read at every depth.
                  Assert.Equal({"a", "b"}, frm.Dgvフォルダ編集.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(x) x))
                  Finish(frm)
                  ' Exactly two prompts appear, one per tab, in this order.
                  Assert.Equal({"サブフォルダ内のファイルも読み込みますか？", "サブフォルダ内のフォルダも読み込みますか？"}, Messages)
              End Sub)
    End Sub
End Class
