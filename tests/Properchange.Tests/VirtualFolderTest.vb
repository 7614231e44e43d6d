Imports System.Reflection

'仮想フォルダ: 追加・編集・削除・名前の変更・移動、選択による絞り込み、グリッドでの直接編集
Public Class VirtualFolderTest
    '対象フォルダに doc.xls と memo.txt がある状態で起動し、仮想フォルダタブを開く
    Private Function StartWithTarget(ByVal strApp As String, ByVal strData As String, ParamArray ByVal strSearches() As String) As Frm0000MAIN
        ' The title 報告書 lets later title conditions match doc.xls only.
        MakeXls(Path.Combine(strData, "doc.xls"), "報告書", "作者")
        File.WriteAllText(Path.Combine(strData, "memo.txt"), "memo")
        WriteSettings(strApp, "自動更新チェック", "False")
        WriteTargets(strApp, strData)
        ' Search records are written only when some are passed; otherwise the app starts with its
        ' default tree.
        If strSearches.Length > 0 Then WriteSearches(strApp, strSearches)
        Dim frm = Start(strApp)
        frm.TabMAIN.SelectedIndex = 2
        Pump(50)
        Return frm
    End Function

    '検索条件フォームに入力して OK
    Private Function FillSearch(ByVal strName As String, ByVal strField1 As String, ByVal strWords1() As String,
                                Optional ByVal strField2 As String = "", Optional ByVal strWords2() As String = Nothing,
                                Optional ByVal booAnd As Boolean = False) As Action(Of Form)
        ' Returns a hook for OnDialog. It fills the name, the first field and its words, each word
        ' added through TextBox1 and Button1. A second condition is filled only when strField2 is
        ' not empty, RadioButton8 selects AND, and OK is pressed last.
        Return Sub(f)
                   Dim frmS = CType(f, Frm0010SEARCH)
                   frmS.Txt名称.Text = strName
                   frmS.ComboBox1.SelectedItem = strField1
                   ' Cleared first so that words already loaded for an edited folder are not kept
                   ' alongside the new ones.
                   frmS.ListBox1.Items.Clear()
                   For Each strWord In strWords1
                       frmS.TextBox1.Text = strWord
                       frmS.Button1.PerformClick()
                   Next
                   If strField2 <> "" Then
                       frmS.ComboBox2.SelectedItem = strField2
                       For Each strWord In strWords2
                           frmS.TextBox2.Text = strWord
                           frmS.Button2.PerformClick()
                       Next
                   End If
                   If booAnd Then frmS.RadioButton8.Checked = True
                   frmS.OK_Button.PerformClick()
               End Sub
    End Function

    Private Function GridNames(ByVal frm As Frm0000MAIN) As String()
        ' Names come from column 1 and are sorted, so the order of grid rows does not matter.
        Return frm.Dgvファイル検索.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value)).OrderBy(Function(s) s).ToArray
    End Function

    <Fact>
    Public Sub AddedFolderFiltersTheGridAndStatesItsConditions()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  Dim frm = StartWithTarget(strApp, strData)
                  ' The grid is empty while no virtual folder is selected.
                  Assert.Empty(GridNames(frm))
                  OnDialog = FillSearch("表計算", "拡張子", {"xls", "csv"})
                  frm.Btn仮想フォルダ追加.PerformClick()
                  Pump(100)
                  Dim node = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  Assert.Equal("表計算", node.Text)
                  Assert.Same(node, frm.Trv仮想フォルダ.SelectedNode)
                  Assert.Equal({"doc.xls"}, GridNames(frm))
                  ' The words of one condition are joined with "または", matching the OR shown in the
                  ' saved record.
                  Assert.Equal("拡張子にxlsまたはcsvを含む", node.ToolTipText)
                  Finish(frm)
                  ' The saved record shows the fields in order: full path, name, field, the words
                  ' joined by commas, then OR.
                  Assert.Contains("仮想フォルダ\表計算?表計算?拡張子?xls,csv?OR", File.ReadAllText(Path.Combine(strApp, "Properchange_Search.xml")))
              End Sub)
    End Sub

    <Fact>
    Public Sub EditedFolderCombinesTwoConditionsWithAnd()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  ' 全部 matches names containing "o", which is both doc.xls and memo.txt. 他 is a
                  ' sibling used for the duplicate-name check.
                  Dim frm = StartWithTarget(strApp, strData, "仮想フォルダ\全部?全部?名前?o?OR???OR???OR?OR", "仮想フォルダ\他?他?名前?x?OR???OR???OR?OR")
                  frm.Trv仮想フォルダ.SelectedNode = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  Pump(50)
                  Assert.Equal({"doc.xls", "memo.txt"}, GridNames(frm))

                  '隣のフォルダと同じ名前には変えられない(メッセージに答えられるよう、登録はタイマーの外で押す)
                  OnDialog = Sub(f)
                                 Dim frmS = CType(f, Frm0010SEARCH)
                                 frmS.Txt名称.Text = "他"
                                 frmS.BeginInvoke(Sub()
                                                      frmS.OK_Button.PerformClick()
                                                      frmS.Cancel_Button.PerformClick()
                                                  End Sub)
                             End Sub
                  frm.Btn仮想フォルダ編集.PerformClick()
                  Pump(100)
                  Assert.Equal({"指定された名前は既に存在します。別の名前を指定してください。"}, Messages)
                  ' After the refused rename, both search rows keep their original paths.
                  Assert.Equal({"仮想フォルダ\全部", "仮想フォルダ\他"}, DSP.DTSearch.Rows.Cast(Of DS0000.DTSearchRow).Select(Function(r) r._00_フルパス))
                  frm.Trv仮想フォルダ.SelectedNode = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  Pump(50)

                  ' Name contains "o" AND title contains "報告". memo.txt has the "o" but no title,
                  ' so only doc.xls (title 報告書) remains.
                  OnDialog = FillSearch("報告", "名前", {"o"}, "タイトル", {"報告"}, True)
                  frm.Btn仮想フォルダ編集.PerformClick()
                  Pump(100)
                  Dim node = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  Assert.Equal("報告", node.Text)
                  Assert.Equal({"doc.xls"}, GridNames(frm))
                  ' Under AND, the two condition texts are joined by CRLF around "および".
                  Assert.Equal("名前にoを含む" & vbCrLf & "および" & vbCrLf & "タイトルに報告を含む", node.ToolTipText)
                  ' Renaming through the edit dialog also rewrites the row's full path.
                  Assert.Equal("仮想フォルダ\報告", DSP.DTSearch(0)._00_フルパス)
                  Finish(frm)
              End Sub)
    End Sub

    <Fact>
    Public Sub DeleteAsksAndRemovesTheFolderWithItsChildren()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  ' 子 is stored under 親's path, so deleting 親 must also remove it.
                  Dim frm = StartWithTarget(strApp, strData, "仮想フォルダ\親?親?名前?o?OR???OR???OR?OR", "仮想フォルダ\親\子?子?名前?m?OR???OR???OR?OR")
                  frm.Trv仮想フォルダ.SelectedNode = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  ' Answering No leaves both rows in place.
                  Answers.Enqueue(DialogResult.No)
                  frm.Btn仮想フォルダ削除.PerformClick()
                  Assert.Equal(2, DSP.DTSearch.Rows.Count)

                  Answers.Enqueue(DialogResult.Yes)           'ツリーで Delete キー
                  ' OnKeyDown is protected, so it is invoked by reflection to simulate the Delete
                  ' key on the tree. It asks the same question as the button, and Yes removes 親
                  ' together with 子.
                  GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.Trv仮想フォルダ, {New KeyEventArgs(Keys.Delete)})
                  Assert.Equal({"親 を削除しますか？", "親 を削除しますか？"}, Messages)
                  Assert.Empty(frm.Trv仮想フォルダ.Nodes(0).Nodes.Cast(Of TreeNode))

                  '最上位の「仮想フォルダ」は消せない
                  frm.Trv仮想フォルダ.SelectedNode = frm.Trv仮想フォルダ.Nodes(0)
                  Answers.Enqueue(DialogResult.Yes)
                  GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.Trv仮想フォルダ, {New KeyEventArgs(Keys.Delete)})
                  ' Selecting the root and pressing Delete shows no question (still 2 messages)
                  ' and removes nothing.
                  Assert.Equal(2, Messages.Count)
                  Assert.Equal(1, frm.Trv仮想フォルダ.Nodes.Count)
                  Finish(frm)
                  ' Once every folder is gone, the saved search file holds no "<S>" entry.
                  Assert.DoesNotContain("<S>", File.ReadAllText(Path.Combine(strApp, "Properchange_Search.xml")))
              End Sub)
    End Sub

    '名前の変更(F2 で編集を始め、入力して確定する)
    Private Sub Rename(ByVal frm As Frm0000MAIN, ByVal node As TreeNode, ByVal strLabel As String)
        ' Starts label editing, then finds the single TextBox among the tree's controls and types
        ' into it. EndEdit(False) commits rather than cancels.
        frm.Trv仮想フォルダ.SelectedNode = node
        frm.Trv仮想フォルダ.Focus()
        node.BeginEdit()
        Pump(50)
        AllControls(frm.Trv仮想フォルダ).OfType(Of TextBox).Single.Text = strLabel
        node.EndEdit(False)
        Pump(50)
    End Sub

    <Fact>
    Public Sub RenameMovesTheChildrenAndRefusesDuplicateOrForbiddenNames()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  Dim frm = StartWithTarget(strApp, strData, "仮想フォルダ\甲?甲?名前?o?OR???OR???OR?OR", "仮想フォルダ\甲\子?子?名前?m?OR???OR???OR?OR", "仮想フォルダ\乙?乙?名前?d?OR???OR???OR?OR")
                  Dim nodeA = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  ' A sibling's name and a name containing "/" are each refused with one message,
                  ' and the label stays 甲.
                  Rename(frm, nodeA, "乙")
                  Rename(frm, nodeA, "a/b")
                  Assert.Equal({"指定された名前は既に存在します。別の名前を指定してください。", "フォルダ名に次の文字は使えません" & vbCrLf & "\ / : * ? "" < > |"}, Messages)
                  Assert.Equal("甲", nodeA.Text)
                  Rename(frm, nodeA, "丙")
                  Assert.Equal("丙", nodeA.Text)
                  ' The child's path follows its parent: 甲\子 becomes 丙\子.
                  Assert.Equal({"仮想フォルダ\丙", "仮想フォルダ\丙\子", "仮想フォルダ\乙"}, DSP.DTSearch.Rows.Cast(Of DS0000.DTSearchRow).Select(Function(r) r._00_フルパス))
                  Finish(frm)
              End Sub)
    End Sub

    <Fact>
    Public Sub DragAndDropMovesOrCopiesTheFolderUnderTheTarget()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  Dim frm = StartWithTarget(strApp, strData, "仮想フォルダ\甲?甲?名前?o?OR???OR???OR?OR", "仮想フォルダ\乙?乙?名前?d?OR???OR???OR?OR", "仮想フォルダ\丙?丙?名前?m?OR???OR???OR?OR")
                  Dim trv = frm.Trv仮想フォルダ
                  Dim nodeSource = trv.Nodes(0).Nodes(0), nodeTarget = trv.Nodes(0).Nodes(1), nodeCopied = trv.Nodes(0).Nodes(2)
                  ' The drop point is 2 pixels inside the target node, converted to screen
                  ' coordinates, which is what DragEventArgs carries.
                  Dim pt = trv.PointToScreen(New Point(nodeTarget.Bounds.X + 2, nodeTarget.Bounds.Y + 2))
                  ' KeyState 0 with the Move effect means a plain drag, so 甲 is moved under 乙.
                  Dim e As New DragEventArgs(New DataObject(nodeSource), 0, pt.X, pt.Y, DragDropEffects.All, DragDropEffects.Move)
                  GetType(Frm0000MAIN).GetMethod("Trv仮想フォルダ_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {trv, e})
                  Assert.Equal("甲", nodeTarget.Nodes(0).Text)
                  'Ctrl を押したままならコピー: 元のフォルダと条件も残る
                  pt = trv.PointToScreen(New Point(nodeTarget.Bounds.X + 2, nodeTarget.Bounds.Y + 2))
                  ' KeyState 8 is the Ctrl bit, so 丙 is copied and the original row stays.
                  e = New DragEventArgs(New DataObject(nodeCopied), 8, pt.X, pt.Y, DragDropEffects.All, DragDropEffects.Copy)
                  GetType(Frm0000MAIN).GetMethod("Trv仮想フォルダ_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {trv, e})
                  ' Select("") returns every row. Ordinal sorting fixes the expected order: 甲 has
                  ' left the root, and 丙 exists both at the root and under 乙.
                  Assert.Equal({"仮想フォルダ\丙", "仮想フォルダ\乙", "仮想フォルダ\乙\丙", "仮想フォルダ\乙\甲"}, DSP.DTSearch.Select("").Select(Function(r) CStr(r(0))).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray)
                  Finish(frm)
              End Sub)
    End Sub

    <Fact>
    Public Sub CellEditedInTheGridIsWrittenToTheFileAtOnce()
        RunUI(Sub()
                  Dim strApp = NewDir(), strData = NewDir()
                  ' The folder matches both extensions, so doc.xls and memo.txt are in the grid.
                  Dim frm = StartWithTarget(strApp, strData, "仮想フォルダ\表計算?表計算?拡張子?xls,txt?OR???OR???OR?OR")
                  frm.Trv仮想フォルダ.SelectedNode = frm.Trv仮想フォルダ.Nodes(0).Nodes(0)
                  Pump(50)
                  Dim dgv = frm.Dgvファイル検索
                  Edit(dgv, RowOf(dgv, "doc.xls"), 8, "新しい題")
                  Assert.Equal("新しい題", XlsSummary(Path.Combine(strData, "doc.xls")).Title)
                  Dim dtm As New Date(2019, 5, 6, 7, 8, 9)
                  Edit(dgv, RowOf(dgv, "doc.xls"), 6, dtm)
                  Assert.Equal(dtm, File.GetLastWriteTime(Path.Combine(strData, "doc.xls")))
                  ' The colon is stripped from the name and the extension is kept, so the file
                  ' becomes report.xls.
                  Edit(dgv, RowOf(dgv, "doc.xls"), 2, "re:port")
                  Assert.True(File.Exists(Path.Combine(strData, "report.xls")))
                  Assert.Empty(Messages)

                  '概要プロパティを書けない読み取り専用のファイルは、読み取り専用のまま
                  Dim strMemo = Path.Combine(strData, "memo.txt")
                  ' memo.txt is made read-only before its title is edited. The edit only shows a
                  ' message, and the attribute must still be set afterwards.
                  File.SetAttributes(strMemo, FileAttributes.ReadOnly)
                  Edit(dgv, RowOf(dgv, "memo.txt"), 8, "題")
                  Assert.Equal({"このファイルの概要プロパティは編集できません。"}, Messages)
                  Assert.True(File.GetAttributes(strMemo).HasFlag(FileAttributes.ReadOnly))
                  Finish(frm)
              End Sub)
    End Sub
End Class
