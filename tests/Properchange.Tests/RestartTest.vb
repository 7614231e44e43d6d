'表示メニューと画面の設定は再起動後も残る。エラーはログに書かれる
Public Class RestartTest
    ''' <summary>
    ''' The first run changes view and layout settings, and the second run, on the same app folder,
    ''' checks that they were restored.
    ''' </summary>
    <Fact>
    Public Sub HiddenColumnsAndLayoutSurviveARestart()
        Dim strApp = NewDir()
        WriteSettings(strApp, "自動更新チェック", "False")
        ' One virtual folder 甲 under the root, so Nodes(0).Nodes(0) exists to be selected.
        WriteSearches(strApp, "仮想フォルダ\甲?甲?名前?o?OR???OR???OR?OR")
        RunUI(Sub()
                  Dim frm = Start(strApp)
                  ' Clicking the タイトル item hides column 8 in both grids. Column 9 must stay
                  ' visible after the restart.
                  frm.タイトルToolStripMenuItem.PerformClick()
                  Assert.False(frm.Dgvファイル検索.Columns(8).Visible)
                  Assert.False(frm.Dgvファイル編集.Columns(8).Visible)
                  frm.Width = 640 : frm.Height = 480
                  frm.TabMAIN.SelectedIndex = 2
                  frm.Dgvファイル編集.Columns(4).Width = 99
                  frm.Dgvファイル検索.Sort(frm.Dgvファイル検索.Columns(4), ComponentModel.ListSortDirection.Descending)
                  frm.Trv仮想フォルダ.SelectedNode = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  ' Any string is accepted here; it only has to come back unchanged after the
                  ' restart.
                  frm.PstrExcelPath = "/tmp/list.xls"
                  Finish(frm)
              End Sub)
        RunUI(Sub()
                  Dim frm = Start(strApp)
                  Assert.False(frm.タイトルToolStripMenuItem.Checked)
                  Assert.False(frm.Dgvファイル検索.Columns(8).Visible)
                  Assert.False(frm.Dgvファイル編集.Columns(8).Visible)
                  Assert.True(frm.Dgvファイル編集.Columns(9).Visible)
                  Assert.Equal({640, 480, 2}, {frm.Width, frm.Height, frm.TabMAIN.SelectedIndex})
                  Assert.Equal(99, frm.Dgvファイル編集.Columns(4).Width)
                  ' Both the sort column index and the direction are restored.
                  Assert.Equal({4, SortOrder.Descending}, {frm.Dgvファイル検索.SortedColumn.Index, frm.Dgvファイル検索.SortOrder})
                  Assert.Equal("仮想フォルダ\甲", frm.Trv仮想フォルダ.SelectedNode.FullPath)
                  Assert.Equal("/tmp/list.xls", frm.PstrExcelPath)
                  Finish(frm)
              End Sub)
    End Sub

    <Fact>
    Public Sub AnErrorShownWithAnErrorCodeIsWrittenToTheLog()
        RunUI(Sub()
                  Dim strApp = NewDir()
                  ' A settings file with unbalanced XML makes startup show an error message.
                  File.WriteAllText(Path.Combine(strApp, "Properchange.xml"), "<Properchange><broken></Properchange>")
                  Dim frm = Start(strApp)
                  Finish(frm)
                  Dim strMessage = Messages.First
                  ' The log is read with Encoding.Default so that its Japanese text compares equal
                  ' to the recorded message.
                  Dim strLog = File.ReadAllText(Path.Combine(strApp, "Properchange.log"), Text.Encoding.Default)
                  Assert.StartsWith("[ERROR] ", strLog)
                  ' The log holds the code C_XML_Read, then CRLF, then the same text the user saw.
                  Assert.Contains("C_XML_Read" & vbCrLf & strMessage, strLog)
              End Sub)
    End Sub
End Class
