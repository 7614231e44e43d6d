'対象フォルダ: 追加(サブフォルダも)・チェック・再読込・削除と状態表示
Public Class TargetFolderTest
    <Fact>
    Public Sub AddUncheckReloadAndDeleteFollowInTheListGridAndStatusBar()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir(), strSub = Path.Combine(strData, "sub")
                  Directory.CreateDirectory(strSub)
                  File.WriteAllText(Path.Combine(strData, "a.txt"), "12345")
                  File.WriteAllText(Path.Combine(strSub, "b.txt"), "1")
                  File.WriteAllText(Path.Combine(strSub, "c.txt"), "1")
                  WriteSettings(strApp, "自動更新チェック", "False")
                  Dim frm = Start(strApp)
                  frm.TabMAIN.SelectedIndex = 3
                  Dim lsv = frm.Lsv対象フォルダ

                  frm.Fbdフォルダ.SelectedPath = strData
                  ' Yes accepts subfolders, so both strData and sub are added and the label counts
                  ' a.txt, b.txt and c.txt in 2 folders.
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn対象フォルダ追加.PerformClick()
                  Pump(100)
                  Assert.Equal({strData, strSub}, lsv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                  Assert.Equal("ファイル数 3, フォルダ数 2", frm.Lblラベル.Text)
                  Dim strOther = NewDir()
                  Directory.CreateDirectory(Path.Combine(strOther, "skip"))
                  frm.Fbdフォルダ.SelectedPath = strOther
                  ' No declines subfolders, so only strOther is added and its "skip" folder is
                  ' left out.
                  Answers.Enqueue(DialogResult.No)
                  frm.Btn対象フォルダ追加.PerformClick()
                  Pump(100)
                  Assert.Equal({strData, strSub, strOther}, lsv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                  ' Deletes strOther again, after confirmation, so the later checks start from the
                  ' two folders.
                  lsv.Items(2).Selected = True
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn対象フォルダ削除.PerformClick()
                  Pump(50)

                  ' Unchecking strData clears its DTDir flag. Only sub still counts, giving 2
                  ' files in 1 folder.
                  lsv.Items(0).Checked = False
                  Pump(50)
                  Assert.False(DSP.DTDir(0)._01_有効)
                  Assert.Equal("ファイル数 2, フォルダ数 1", frm.Lblラベル.Text)
                  File.WriteAllText(Path.Combine(strSub, "d.txt"), "1")        '一覧に載せた後で増えたファイルも読む
                  Messages.Clear()
                  frm.Btn再読込.PerformClick()
                  Pump(300)
                  Assert.Empty(Messages)
                  ' The reload reads enabled folders only: a.txt from the unchecked strData is
                  ' absent, and d.txt, created after listing, is present.
                  Assert.Equal({"b.txt", "c.txt", "d.txt"}, DSS.DTFile.Rows.Cast(Of DS0000.DTFileRow).Select(Function(r) r._01_現在の名前).OrderBy(Function(s) s))

                  lsv.Items(1).Selected = True
                  Answers.Enqueue(DialogResult.Yes)
                  frm.Btn対象フォルダ削除.PerformClick()
                  Pump(50)
                  ' Deleting sub leaves only strData, in the list and in DTDir.
                  Assert.Equal({strData}, lsv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                  Assert.Equal(1, DSP.DTDir.Rows.Count)
                  Finish(frm)
                  ' The unchecked state is written as False when the app closes.
                  Assert.Contains("False?" & strData, File.ReadAllText(Path.Combine(strApp, "Properchange_Folder.xml")))
              End Sub)
    End Sub
End Class
