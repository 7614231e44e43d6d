' Restores the main window's saved layout when it loads and writes it back when it closes, using
' C_Set_Get to read and C_XML_Write to write settings. Load first makes sure the DSOFile COM class
' can be created, then initialises and binds the three grids, reads the settings and applies
' window size, position, tab, detail-menu checks, column order, widths and sort. Shown loads the
' target and virtual folder data, fills the list view and tree, reopens the saved tree node and
' may run the update check. FormClosing writes every key that Load and Shown read, in the same
' comma-separated layouts, so a change to one side must be matched on the other. The key handler
' deletes a virtual folder when Delete is pressed on the third tab.
Option Explicit On

Imports System.ComponentModel
Imports System.IO
Imports DSOFile
Imports System.Reflection
Partial Public Class Frm0000MAIN

    '******************************************************************************
    '機能：　初期起動処理
    '引数：　なし
    '戻値：　なし
    '機能説明：初期表示データ作成(DBオープン->テーブル作成）
    '******************************************************************************
    Private Sub Frm0000MAIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' objDSO is only used to test whether the DSOFile COM class can be created, and is not
        ' used after the Try block.
        Dim objDSO As OleDocumentProperties
        Dim dv As DataView
        Dim strDisplayIndex() As String
        Dim strDisplayIndexS() As String
        Dim strWidth() As String
        Dim strWidthD() As String
        Dim strWidthDF() As String

        ' These styles turn on double-buffered user painting and repaint the form on every resize,
        ' which reduces flicker while the grids redraw.
        Me.SetStyle(ControlStyles.ResizeRedraw, True)
        Me.SetStyle(ControlStyles.DoubleBuffer, True)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)

        Try
            ' If this fails, the class is usually not registered. The handler does not try to
            ' create the object again after registration.
            objDSO = New DSOFile.OleDocumentPropertiesClass
        Catch ex As Exception
            If File.Exists(PTstrAPPF & "dsofile.dll") = True Then
                ' regsvr32 runs silently (/s) on the DLL in the application folder. The path is
                ' wrapped in Chr(34) quotes so that a folder name with spaces stays one argument.
                ' Shell does not wait for registration to finish.
                Shell("regsvr32 /s " & Chr(34) & PTstrAPPF & "dsofile.dll" & Chr(34), AppWinStyle.Hide)
            Else
                M_Msg("Cその他", "アプリケーションフォルダに[dsofile.dll]が存在しません。" & vbCrLf & _
                                    "アプリケーションを終了します。", "")
                ' Application.Exit returns to this handler, so the rest of Load still runs before
                ' the message loop stops.
                Application.Exit()
            End If
        End Try

        Pflg処理 = True
        ' The three grid setup routines run before their DataSource is assigned below, with Pflg処理
        ' already set to True.
        Call S_Dgvファイル検索_INIT()
        Call S_Dgvファイル編集_INIT()
        Call S_Dgvフォルダ編集_INIT()

        ' Each grid is bound to a table of its own dataset: DSG for editing, DSF for folders and
        ' DSS for search.
        Dgvファイル編集.DataSource = DSG.DTFile
        Dgvフォルダ編集.DataSource = DSF.DTFolder
        Dgvファイル検索.DataSource = DSS.DTFile

        ' A DataGridView bound to a DataTable shows the table's DefaultView, so this filter
        ' controls what the search grid shows. At first it shows only rows whose _01_現在の名前 is an
        ' empty string.
        dv = DSS.DTFile.DefaultView
        dv.RowFilter = "_01_現在の名前 = ''"

        '設定読込
        Call C_XML_Read()

        ' Only the exact text "False" unchecks the menu item. An empty or missing value leaves the
        ' designer's state in place.
        If C_Set_Get("自動更新チェック") = "False" Then
            Tsm最新確認.Checked = False
        End If


        ' Height and width are restored only when サイズH has a value. FormClosing writes both only
        ' in Normal state, so they are always saved together.
        If C_Set_Get("サイズH").Equals(String.Empty) = False Then
            Me.Height = V_ToInt(C_Set_Get("サイズH"))
            Me.Width = V_ToInt(C_Set_Get("サイズW"))
        End If
        '
        'フォーム位置
        Me.Top = V_ToInt(C_Set_Get("位置T"))
        ' Top and Left are applied every time, whether or not a size was restored.
        Me.Left = V_ToInt(C_Set_Get("位置L"))
        ' The stored number is the enum's underlying value (Normal 0, Minimized 1, Maximized 2),
        ' because FormClosing saves WindowState.GetHashCode, which is that value.
        Me.WindowState = V_ToInt(C_Set_Get("フォーム最大化"))

        '表示タブ選択
        TabMAIN.SelectedIndex = V_ToInt(C_Set_Get("表示タブ"))


        '表示詳細
        Dim intMaxCol As Integer
        ' The counter starts at 3 so that list position maps to Case: element 0 is extension (3)
        ' and element 34 is word count (37). This gives the 35 flags FormClosing writes, in the
        ' same order.
        intMaxCol = 3
        ' Example: "True,False,..." checks extension, unchecks size, and so on. Elements past the
        ' 35th match no Case and are ignored.
        Dim DisplayStr = V_ToStr(C_Set_Get("表示詳細"), False)
        For Each data As String In DisplayStr.Split(","c)
            ' An empty element stops the loop. An empty setting splits into one empty element, so
            ' no menu item changes.
            If data.Equals(String.Empty) = True Then Exit For

            Select Case intMaxCol
                Case 3
                    拡張子ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 4
                    サイズToolStripMenuItem.Checked = V_ToBoo(data)
                Case 5
                    作成日時ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 6
                    更新日時ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 7
                    アクセス日時ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 8
                    タイトルToolStripMenuItem.Checked = V_ToBoo(data)
                Case 9
                    表題ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 10
                    カテゴリToolStripMenuItem.Checked = V_ToBoo(data)
                Case 11
                    作成者ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 12
                    キーワードToolStripMenuItem.Checked = V_ToBoo(data)
                Case 13
                    コメントToolStripMenuItem.Checked = V_ToBoo(data)
                Case 14
                    会社名ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 15
                    最終保存者ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 16
                    マネージャToolStripMenuItem.Checked = V_ToBoo(data)
                Case 17
                    改訂番号ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 18
                    アプリケーション名ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 19
                    バイト数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 20
                    文字数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 21
                    スペースを含む文字数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 22
                    作成日ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 23
                    最終印刷日ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 24
                    最終保存日ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 25
                    非表示スライドの数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 26
                    行数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 27
                    マルチメディアクリップの数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 28
                    メモ数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 29
                    ページ数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 30
                    段落数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 31
                    印刷形式ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 32
                    共有文書ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 33
                    スライド数ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 34
                    テンプレートToolStripMenuItem.Checked = V_ToBoo(data)
                Case 35
                    編集時間ToolStripMenuItem.Checked = V_ToBoo(data)
                Case 36
                    バージョンToolStripMenuItem.Checked = V_ToBoo(data)
                Case 37
                    単語数ToolStripMenuItem.Checked = V_ToBoo(data)

            End Select
            ' The counter moves on once per element, even when a value does not parse as a
            ' Boolean.
            intMaxCol = intMaxCol + 1
        Next

        '仮想フォルダ列表示順
        Dim DisplayIndexStr As String
        DisplayIndexStr = V_ToStr(C_Set_Get("タイトル表示順仮想"), False)
        strDisplayIndex = DisplayIndexStr.Split(","c)
        ' The saved order is applied only when it has exactly 38 entries, one per column. Any
        ' other count, including the single element from an empty setting, leaves the designer
        ' order. Each column takes the entry at its own Index, which matches how FormClosing
        ' writes the list.
        If strDisplayIndex.Length = 38 Then
            For Each column As DataGridViewColumn In Dgvファイル検索.Columns
                column.DisplayIndex = V_ToInt(strDisplayIndex(column.Index))
            Next
        End If

        '編集フォルダ列表示順
        Dim DisplayIndexStrS As String
        DisplayIndexStrS = V_ToStr(C_Set_Get("タイトル表示順編集"), False)
        strDisplayIndexS = DisplayIndexStrS.Split(","c)
        ' Same 38-entry rule for the edit grid's column order.
        If strDisplayIndexS.Length = 38 Then
            For Each column As DataGridViewColumn In Dgvファイル編集.Columns
                column.DisplayIndex = V_ToInt(strDisplayIndexS(column.Index))
            Next
        End If

        '仮想フォルダ列幅
        Dim WidthStr As String
        WidthStr = V_ToStr(C_Set_Get("タイトル幅仮想"), False)
        strWidth = WidthStr.Split(","c)
        ' Widths are saved and restored by column Index, and are applied only when exactly 38
        ' values are present.
        If strWidth.Length = 38 Then
            For Each column As DataGridViewColumn In Dgvファイル検索.Columns
                column.Width = V_ToInt(strWidth(column.Index))
            Next
        End If

        '編集フォルダ列幅
        Dim WidthStrD As String
        WidthStrD = V_ToStr(C_Set_Get("タイトル幅編集"), False)
        strWidthD = WidthStrD.Split(","c)
        ' Same width rule for the edit grid, using its own key.
        If strWidthD.Length = 38 Then
            For Each column As DataGridViewColumn In Dgvファイル編集.Columns
                column.Width = V_ToInt(strWidthD(column.Index))
            Next
        End If

        '列ソート
        If V_ToStr(C_Set_Get("ソート列仮想"), False).Equals(String.Empty) = False Then
            ' The saved order is the integer value of SortOrder (None 0, Ascending 1, Descending
            ' 2). Any value other than Ascending sorts descending.
            If V_ToInt(C_Set_Get("ソート順仮想")) = SortOrder.Ascending Then
                ' The sort column is the saved column Index. If no sort column was saved, the
                ' search grid keeps its unsorted state, with no fallback.
                Dgvファイル検索.Sort(Dgvファイル検索.Columns(V_ToInt(C_Set_Get("ソート列仮想"))), System.ComponentModel.ListSortDirection.Ascending)
            Else
                Dgvファイル検索.Sort(Dgvファイル検索.Columns(V_ToInt(C_Set_Get("ソート列仮想"))), System.ComponentModel.ListSortDirection.Descending)
            End If
        End If

        ' Unlike the search grid, the edit grid falls back to column 0 ascending when no sort
        ' column was saved.
        If V_ToStr(C_Set_Get("ソート列編集"), False).Equals(String.Empty) = False Then
            If V_ToInt(C_Set_Get("ソート順編集")) = SortOrder.Ascending Then
                Dgvファイル編集.Sort(Dgvファイル編集.Columns(V_ToInt(C_Set_Get("ソート列編集"))), System.ComponentModel.ListSortDirection.Ascending)
            Else
                Dgvファイル編集.Sort(Dgvファイル編集.Columns(V_ToInt(C_Set_Get("ソート列編集"))), System.ComponentModel.ListSortDirection.Descending)
            End If
        Else
            Dgvファイル編集.Sort(Dgvファイル編集.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If


        '編集フォルダ列幅
        Dim WidthStrDF As String
        WidthStrDF = V_ToStr(C_Set_Get("タイトル幅フォルダ編集"), False)
        strWidthDF = WidthStrDF.Split(","c)
        ' The folder-edit grid has its own layout, so its width list must have exactly 7 entries.
        If strWidthDF.Length = 7 Then
            For Each column As DataGridViewColumn In Dgvフォルダ編集.Columns
                column.Width = V_ToInt(strWidthDF(column.Index))
            Next
        End If

        '列ソート
        If V_ToStr(C_Set_Get("ソート列フォルダ編集"), False).Equals(String.Empty) = False Then
            ' Same sort-restore logic as above, with column 0 ascending as the default.
            If V_ToInt(C_Set_Get("ソート順フォルダ編集")) = SortOrder.Ascending Then
                Dgvフォルダ編集.Sort(Dgvフォルダ編集.Columns(V_ToInt(C_Set_Get("ソート列フォルダ編集"))), System.ComponentModel.ListSortDirection.Ascending)
            Else
                Dgvフォルダ編集.Sort(Dgvフォルダ編集.Columns(V_ToInt(C_Set_Get("ソート列フォルダ編集"))), System.ComponentModel.ListSortDirection.Descending)
            End If
        Else
            Dgvフォルダ編集.Sort(Dgvフォルダ編集.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        End If

    End Sub

    '******************************************************************************
    '機能：　初期起動処理
    '引数：　なし
    '戻値：　なし
    '機能説明：初期表示処理
    '******************************************************************************
    Private Sub Frm0000MAIN_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown runs after Load has applied the layout. Any exception is reported with this
        ' method's name, and the busy label is always cleared in Finally.
        Dim dtrTarget As DS0000.DTSubDirRow
        Dim Frm9020 As Frm9020CANCEL
        Try
            '処理中ラベル表示
            Call S_ラベル_Disp("起動処理中")


            ' As with the update-check flag, only "False" unchecks the access-date option.
            If C_Set_Get("ExcelImportアクセス日時") = "False" Then
                Chkアクセス日時.Checked = False
            End If

            ' PstrExcelPath is replaced only when a path was saved. Otherwise it keeps its current
            ' value, which FormClosing writes back as is.
            If C_Set_Get("ExcelPath").Equals(String.Empty) = False Then PstrExcelPath = CStr(C_Set_Get("ExcelPath"))

            '対象フォルダ処理************************************
            Call C_XML_Read_対象フォルダ()
            ' Redrawing is suspended while rows are added, and the two totals are set to zero
            ' before the list is filled.
            Lsv対象フォルダ.BeginUpdate()
            Pdbl合計ファイル数F = 0
            Pdbl合計ファイルサイズF = 0
            ' DSP.DTSubDir has just been filled by C_XML_Read_対象フォルダ. Each row gives its full path
            ' and enabled flag to S_Lsv対象フォルダ_Add.
            For Each dtrTarget In DSP.DTSubDir.Rows
                '対象フォルダ*****************
                S_Lsv対象フォルダ_Add(dtrTarget._02_フルパス, dtrTarget._01_有効)
                '*****************************
            Next
            ' The first column is sized to its content before EndUpdate, so the width reflects
            ' every added row.
            Lsv対象フォルダ.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
            Lsv対象フォルダ.EndUpdate()
            '**************************************************

            '外部情報取得
            Call C_XML_Read_仮想フォルダ()

            'ボタン表示設定
            Call S_プロパティ編集ボタン設定()
            ' The button setup runs after both XML reads and before the tree is built.
            Call S_フォルダ編集ボタン設定()

            '外部情報展開
            Call S_Trv仮想_Disp()

            '仮想フォルダオープン（開始）
            If C_Set_Get("仮想フォルダ選択ノード").Equals(String.Empty) = False Then
                ' The saved value is the FullPath that FormClosing wrote: the selected node's
                ' path, or "仮想フォルダ" when nothing was selected.
                S_Trv仮想_Expand(CStr(C_Set_Get("仮想フォルダ選択ノード")))
            End If

            ' The cancel form opens only when at least one target folder is listed. Show is
            ' non-modal, so Shown keeps running.
            If Lsv対象フォルダ.Items.Count > 0 Then
                Frm9020 = New Frm9020CANCEL
                Frm9020.Pshr処理 = 1
                Frm9020.Show()
            End If

            '
            Lblラベル.Text = "更新確認中"
            ' Update repaints the form at once, so the label text is visible before the update
            ' check, which runs on the UI thread.
            Me.Update()
            ' This menu check was set in Load from the saved update-check flag.
            If Tsm最新確認.Checked = True Then
                '更新確認
                Call S_UPDATE_CHECK(1)
            End If

        Catch ex As Exception
            M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            '処理中ラベル非表示
            Call S_ラベル_Disp("")
        End Try
    End Sub

    ''' <summary>
    ''' フォームが閉じる時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Frm0000MAIN_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every setting is written here in the format Load or Shown reads back, so keys and list
        ' orders must stay in step with those handlers.
        Dim strAppBuff As String
        Dim WidthStr As String
        Dim WidthStrD As String
        Dim WidthStrDF As String

        '設定書込
        Call C_XML_Write_対象フォルダ()
        ' The folder data is written first, before the window settings.
        Call C_XML_Write_仮想フォルダ()

        ' Booleans are stored as "True"/"False", which Load compares against the literal "False".
        Call C_XML_Write("自動更新チェック", Tsm最新確認.Checked.ToString, False)
        '以下フォーム設定
        Call C_XML_Write("フォーム最大化", Me.WindowState.GetHashCode.ToString, False)


        ' Size is saved only in Normal state, so a maximized or minimized size never replaces the
        ' restored size.
        Select Case Me.WindowState
            Case FormWindowState.Normal
                Call C_XML_Write("サイズH", Me.Height.ToString, False)
                Call C_XML_Write("サイズW", Me.Width.ToString, False)
        End Select

        ' Position is saved in every window state.
        Call C_XML_Write("位置T", Me.Top.ToString, False)
        Call C_XML_Write("位置L", Me.Left.ToString, False)

        Call C_XML_Write("表示タブ", TabMAIN.SelectedIndex.ToString, False)

        'フォルダ*********************************************************************
        strAppBuff = String.Empty
        ' The 35 flags are joined in the same order as Load's Case 3 to 37. Inserting a menu item
        ' in the middle shifts every later flag by one position.
        strAppBuff = strAppBuff & 拡張子ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & サイズToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 作成日時ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 更新日時ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & アクセス日時ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & タイトルToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 表題ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & カテゴリToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 作成者ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & キーワードToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & コメントToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 会社名ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 最終保存者ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & マネージャToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 改訂番号ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & アプリケーション名ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & バイト数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 文字数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & スペースを含む文字数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 作成日ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 最終印刷日ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 最終保存日ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 非表示スライドの数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 行数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & マルチメディアクリップの数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & メモ数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & ページ数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 段落数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 印刷形式ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 共有文書ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & スライド数ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & テンプレートToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 編集時間ToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & バージョンToolStripMenuItem.Checked.ToString
        strAppBuff = strAppBuff & "," & 単語数ToolStripMenuItem.Checked.ToString
        Call C_XML_Write("表示詳細", strAppBuff, False)



        '仮想フォルダ*********************************************************************
        'タイトル表示順
        Dim DisplayIndexStr As String
        ' The comma goes before every entry except the first, so 38 columns give 38
        ' comma-separated values in column Index order, which matches Load's length check.
        DisplayIndexStr = String.Empty
        For Each column As DataGridViewColumn In Dgvファイル検索.Columns
            If DisplayIndexStr.Equals(String.Empty) = False Then
                DisplayIndexStr = DisplayIndexStr & ","
            End If
            DisplayIndexStr = DisplayIndexStr & column.DisplayIndex.ToString
        Next
        Call C_XML_Write("タイトル表示順仮想", DisplayIndexStr, False)

        'タイトル表示順
        Dim DisplayIndexStrS As String
        DisplayIndexStrS = String.Empty
        For Each column As DataGridViewColumn In Dgvファイル編集.Columns
            If DisplayIndexStrS.Equals(String.Empty) = False Then
                DisplayIndexStrS = DisplayIndexStrS & ","
            End If
            DisplayIndexStrS = DisplayIndexStrS & column.DisplayIndex.ToString
        Next
        Call C_XML_Write("タイトル表示順編集", DisplayIndexStrS, False)

        'タイトル幅
        WidthStr = String.Empty
        ' Widths follow the same Index-ordered, comma-joined format as the display order.
        For Each column As DataGridViewColumn In Dgvファイル検索.Columns
            If WidthStr.Equals(String.Empty) = False Then
                WidthStr = WidthStr & ","
            End If
            WidthStr = WidthStr & column.Width.ToString
        Next
        Call C_XML_Write("タイトル幅仮想", WidthStr, False)

        'タイトル幅
        WidthStrD = String.Empty
        For Each column As DataGridViewColumn In Dgvファイル編集.Columns
            If WidthStrD.Equals(String.Empty) = False Then
                WidthStrD = WidthStrD & ","
            End If
            WidthStrD = WidthStrD & column.Width.ToString
        Next
        Call C_XML_Write("タイトル幅編集", WidthStrD, False)


        ' The sort is stored as the column Index and the SortOrder value (Ascending is 1). With no
        ' sorted column, both keys are cleared, and Load then skips the sort or uses column 0,
        ' depending on the grid.
        If IsNothing(Dgvファイル検索.SortedColumn) = False Then
            Call C_XML_Write("ソート列仮想", Dgvファイル検索.SortedColumn.Index.ToString, False)
            Call C_XML_Write("ソート順仮想", Dgvファイル検索.SortOrder.GetHashCode.ToString, False)
        Else
            Call C_XML_Write("ソート列仮想", String.Empty, False)
            Call C_XML_Write("ソート順仮想", String.Empty, False)
        End If

        If IsNothing(Dgvファイル編集.SortedColumn) = False Then
            Call C_XML_Write("ソート列編集", Dgvファイル編集.SortedColumn.Index.ToString, False)
            Call C_XML_Write("ソート順編集", Dgvファイル編集.SortOrder.GetHashCode.ToString, False)
        Else
            Call C_XML_Write("ソート列編集", String.Empty, False)
            Call C_XML_Write("ソート順編集", String.Empty, False)
        End If

        ' FullPath uses the tree's path separator, so Shown gets the node path back in the same
        ' form. With no selection, "仮想フォルダ" is stored instead.
        If IsNothing(Trv仮想フォルダ.SelectedNode) = False Then
            Call C_XML_Write("仮想フォルダ選択ノード", Trv仮想フォルダ.SelectedNode.FullPath, False)
        Else
            Call C_XML_Write("仮想フォルダ選択ノード", "仮想フォルダ", False)
        End If

        'タイトル幅
        WidthStrDF = String.Empty
        ' The folder-edit grid's widths are written in the 7-value format Load expects.
        For Each column As DataGridViewColumn In Dgvフォルダ編集.Columns
            If WidthStrDF.Equals(String.Empty) = False Then
                WidthStrDF = WidthStrDF & ","
            End If
            WidthStrDF = WidthStrDF & column.Width.ToString
        Next
        Call C_XML_Write("タイトル幅フォルダ編集", WidthStrDF, False)


        ' Same sort-saving logic for the folder-edit grid, which falls back to column 0 on load.
        If IsNothing(Dgvフォルダ編集.SortedColumn) = False Then
            Call C_XML_Write("ソート列フォルダ編集", Dgvフォルダ編集.SortedColumn.Index.ToString, False)
            Call C_XML_Write("ソート順フォルダ編集", Dgvフォルダ編集.SortOrder.GetHashCode.ToString, False)
        Else
            Call C_XML_Write("ソート列フォルダ編集", String.Empty, False)
            Call C_XML_Write("ソート順フォルダ編集", String.Empty, False)
        End If

        Call C_XML_Write("ExcelImportアクセス日時", Chkアクセス日時.Checked.ToString, False)
        ' Every earlier C_XML_Write call passes False as its third argument, and only this last
        ' call in the sequence passes True.
        Call C_XML_Write("ExcelPath", PstrExcelPath, True)

    End Sub

    '******************************************************************************
    '機能：　キープレスイベント
    '引数：　なし
    '戻値：　なし
    '機能説明：ショートカットキー押下時
    '******************************************************************************
    Private Sub Frm0000MAIN_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown, Trv仮想フォルダ.KeyDown
        ' One handler serves both the form and the virtual-folder tree. Delete acts only while the
        ' tab at index 2 is selected, and every other key or tab is ignored.
        Select Case e.KeyCode
            Case Keys.Delete
                'フォルダがある場合
                If TabMAIN.SelectedIndex = 2 Then
                    '仮想フォルダ削除
                    S_Trv仮想フォルダ_Delete()
                End If
        End Select
    End Sub

End Class
