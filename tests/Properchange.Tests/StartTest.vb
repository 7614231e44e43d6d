'起動と終了: 設定・対象フォルダ・仮想フォルダの復元と保存
Public Class StartTest
    <Fact>
    Public Sub StartRestoresAndCloseWritesTheThreeFiles()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  File.WriteAllText(Path.Combine(strData, "a.txt"), "a")
                  File.WriteAllText(Path.Combine(strData, "b.txt"), "b")
                  ' WriteSettings takes alternating key and value arguments.
                  WriteSettings(strApp, "サイズH", "500", "サイズW", "700", "表示タブ", "3", "自動更新チェック", "False")
                  WriteTargets(strApp, strData)
                  WriteSearches(strApp, "仮想フォルダ\テスト?テスト?名前?a?OR???OR???OR?OR")
                  Dim frm = Start(strApp)

                  Assert.Equal({500, 700}, {frm.Height, frm.Width})
                  Assert.Equal(3, frm.TabMAIN.SelectedIndex)
                  Assert.Equal(strData, frm.Lsv対象フォルダ.Items(0).Text)
                  ' SubItems(2) holds the file count of the target folder, here "2" for a.txt and
                  ' b.txt.
                  Assert.Equal("2", frm.Lsv対象フォルダ.Items(0).SubItems(2).Text)
                  Assert.Equal("テスト", frm.Trv仮想フォルダ.Nodes(0).Nodes(0).Text)
                  ' Both files of the enabled target folder are loaded into DSS.DTFile at startup.
                  Assert.Equal(2, DSS.DTFile.Rows.Count)
                  Assert.Empty(Messages)

                  ' The tab is changed from the restored 3 to 1, so a saved "1" proves that
                  ' closing writes the settings.
                  frm.TabMAIN.SelectedIndex = 1
                  Finish(frm)
                  Assert.Equal("1", ReadSetting(strApp, "表示タブ"))
                  ' The folder record starts with its enabled flag. An unchecked folder is saved
                  ' as False, as the target folder test shows.
                  Assert.Contains("True?" & strData, File.ReadAllText(Path.Combine(strApp, "Properchange_Folder.xml")))
                  Assert.Contains("仮想フォルダ\テスト?テスト?名前?a", File.ReadAllText(Path.Combine(strApp, "Properchange_Search.xml")))
              End Sub)
    End Sub

    <Fact>
    Public Sub FirstStartWithoutSettingsShowsTheNoticeThenDefaults()
        RunUI(Sub()
                  Dim strApp = NewDir()
                  Dim frm = Start(strApp)
                  ' Without a settings file, exactly this one notice is shown, then tab 0 and a
                  ' tree with a single root are used.
                  Assert.Equal({"設定ファイルが見つかりません。" & vbCrLf & "設定ファイルを作成し、初期設定で起動します。"}, Messages)
                  Assert.Equal(0, frm.TabMAIN.SelectedIndex)
                  Assert.Equal(1, frm.Trv仮想フォルダ.Nodes.Count)
                  Finish(frm)
                  Assert.True(File.Exists(Path.Combine(strApp, "Properchange.xml")))
              End Sub)
    End Sub
End Class
