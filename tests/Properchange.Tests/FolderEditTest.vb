'フォルダ編集タブ: 名前の変更・更新・元に戻す(グリッドのイベントが結ばれていること)
Public Class FolderEditTest
    <Fact>
    Public Sub EditedNameIsMarkedSavedAndUndone()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  Directory.CreateDirectory(Path.Combine(strData, "it's"))
                  File.WriteAllText(Path.Combine(strData, "it's", "in.txt"), "x")
                  Directory.CreateDirectory(Path.Combine(strData, "other"))
                  Dim frm = OpenFolder(strApp, strData, True)
                  Dim dgv = frm.Dgvフォルダ編集
                  Assert.Equal(2, dgv.Rows.Count)

                  Edit(dgv, RowOf(dgv, "it's"), 2, "its:new")
                  Assert.Equal("itsnew", RowOf(dgv, "it's").Cells(2).Value)
                  Assert.Equal(Color.LightCyan, RowOf(dgv, "it's").Cells(2).Style.BackColor)
                  Assert.Equal("フォルダ数 2, 変更箇所 1", frm.Lblラベル.Text)
                  Assert.True(frm.Btn更新F.Enabled)

                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn更新F.PerformClick()
                  Pump(300)
                  Assert.True(File.Exists(Path.Combine(strData, "itsnew", "in.txt")))
                  Assert.False(Directory.Exists(Path.Combine(strData, "it's")))
                  Assert.Equal(0, frm.Plng変更数F)

                  Edit(dgv, RowOf(dgv, "itsnew"), 2, "again")
                  Assert.Equal(1, frm.Plng変更数F)
                  frm.Btn元に戻すF.PerformClick()
                  Pump(50)
                  Assert.Equal("itsnew", RowOf(dgv, "itsnew").Cells(2).Value)
                  Assert.False(frm.Btn更新F.Enabled)
                  Finish(frm)
                  Assert.Equal({"フォルダの変更を保存しますか？"}, Messages.Skip(1))
              End Sub)
    End Sub
End Class
