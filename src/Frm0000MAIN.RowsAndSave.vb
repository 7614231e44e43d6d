' Runs part of the main form. It keeps a ListView of target folders in step with the DTDir table
' of Mod0000.DSP, walks subfolders into DTSubDir, and turns each file or folder it is handed into
' a row of the Mod0000 datasets, reading each file's document summary properties through DSOFile.
' The save functions show the Frm9020CANCEL dialog modally over the DSG file rows or the DSF
' folder rows, then re-run the grid checks. State passes through the shared Mod0000 datasets and
' the form's running totals Pdbl合計ファイル数F and Pdbl合計ファイルサイズF.
Imports Microsoft.Win32
Imports System.ComponentModel
Imports DSOFile
Partial Public Class Frm0000MAIN




    ''' <summary>
    ''' Sets up the seven folder-grid columns in table order, from parent folder to access time.
    ''' Only the editable name column _02 gets 255 as the sixth argument, False as the tenth and 0
    ''' as the fourteenth; the three date columns share those flags and show as "yyyy/MM/dd
    ''' HH:mm:ss". The size column is typed String and right-aligned.
    ''' </summary>
    Sub S_Dgvフォルダ編集_INIT()
        'DataGridViewのタイプにより初期化
        Mod0000.S_Grid_DGVT(Dgvフォルダ編集, DSF.DTFolder._00_親フォルダColumn.ColumnName, GetType(String), 100,
                DataGridViewContentAlignment.MiddleLeft,
                0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1,
                DataGridViewAutoSizeColumnMode.NotSet, System.Windows.Forms.DataGridViewColumnSortMode.Automatic)

        Mod0000.S_Grid_DGVT(Dgvフォルダ編集, DSF.DTFolder._01_現在の名前Column.ColumnName, GetType(String), 100,
                DataGridViewContentAlignment.MiddleLeft,
                0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1,
                DataGridViewAutoSizeColumnMode.NotSet, System.Windows.Forms.DataGridViewColumnSortMode.Automatic)

        Mod0000.S_Grid_DGVT(Dgvフォルダ編集, DSF.DTFolder._02_名前Column.ColumnName, GetType(String), 100,
                DataGridViewContentAlignment.MiddleLeft,
                255, "", "", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0,
                DataGridViewAutoSizeColumnMode.NotSet, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable)

        Mod0000.S_Grid_DGVT(Dgvフォルダ編集, DSF.DTFolder._03_サイズColumn.ColumnName, GetType(String), 66,
                DataGridViewContentAlignment.MiddleRight,
                0, "", "", DataGridViewTriState.NotSet, True, True, DataGridViewTriState.True, 1,
                DataGridViewAutoSizeColumnMode.NotSet, System.Windows.Forms.DataGridViewColumnSortMode.Automatic)

        Mod0000.S_Grid_DGVT(Dgvフォルダ編集, DSF.DTFolder._04_作成日時Column.ColumnName, GetType(DateTime), 120,
                DataGridViewContentAlignment.MiddleLeft,
                0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0,
                DataGridViewAutoSizeColumnMode.NotSet, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable)

        Mod0000.S_Grid_DGVT(Dgvフォルダ編集, DSF.DTFolder._05_更新日時Column.ColumnName, GetType(DateTime), 120,
                DataGridViewContentAlignment.MiddleLeft,
                0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0,
                DataGridViewAutoSizeColumnMode.NotSet, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable)

        Mod0000.S_Grid_DGVT(Dgvフォルダ編集, DSF.DTFolder._06_アクセス日時Column.ColumnName, GetType(DateTime), 120,
                DataGridViewContentAlignment.MiddleLeft,
                0, "", "yyyy/MM/dd HH:mm:ss", DataGridViewTriState.NotSet, False, True, DataGridViewTriState.True, 0,
                DataGridViewAutoSizeColumnMode.NotSet, System.Windows.Forms.DataGridViewColumnSortMode.NotSortable)
    End Sub


    ''' <summary> フォルダ内のファイルサイズの合計を取得する
    ''' </summary>
    ''' <param name="StrDirPass">検索条件であるフォルダパス</param>
    ''' <returns>フォルダサイズ</returns>
    Function F_フォルダサイズ_Sum(StrDirPass As String) As Double
        'フォルダ内のファイルの合計サイズを取得
        On Error Resume Next
        ' Counts only files directly in the folder, not files in subfolders. For example, files of
        ' 100 and 250 bytes give 350. Because of On Error Resume Next, a folder that cannot be
        ' read does not raise an error to the caller.
        Dim LngSumSize As Long = 0
        Dim DirInf As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(StrDirPass)
        For Each FilFil As System.IO.FileInfo In DirInf.GetFiles
            LngSumSize += FilFil.Length
        Next
        Return LngSumSize
    End Function

    ''' <summary>サブフォルダを再帰的に DTSubDir に追加
    ''' </summary>
    ''' <param name="StrDirPass">フォルダパス</param>
    Sub S_サブフォルダ(StrDirPass As String)
        On Error Resume Next
        Dim DirInf As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(StrDirPass)
        ' Depth-first: each subfolder's row is added before the rows of its own subfolders, and
        ' every row is added with the first field True.
        For Each DirDir As System.IO.DirectoryInfo In DirInf.GetDirectories
            Mod0000.DSP.DTSubDir.AddDTSubDirRow(True, DirDir.FullName)
            S_サブフォルダ(DirDir.FullName)
        Next
    End Sub

    ''' <summary>ListView に対象のフォルダを追加
    ''' </summary>
    ''' <param name="StrFullPath">フォルダパス</param>
    ''' <param name="Boo有効">チェック状態(_01_有効)</param>
    Sub S_Lsv対象フォルダ_Add(StrFullPath As String, Boo有効 As Boolean)
        Dim DblSize As Double
        Dim LngFileCo As Long
        If System.IO.Directory.Exists(StrFullPath) Then
            ' Holds three slots, but only the size text and the file count are filled.
            Dim StrSubItem(2) As String
            Dim DirInf As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(StrFullPath)
            LngFileCo = 0 : DblSize = 0

            ' F_SQL_STR escapes the path so it can go inside the quoted filter literal.
            Dim DTDR() As Properchange.DS0000.DTDirRow = Mod0000.DSP.DTDir.Select("_02_フルパス = '" & Mod0000.F_SQL_STR(DirInf.FullName) & "'")
            Dim DTDw As Properchange.DS0000.DTDirRow = Nothing
            For Each DTD As Properchange.DS0000.DTDirRow In DTDR
                ' The Select filter only narrows the rows. This loop then requires an exact,
                ' case-sensitive match on the full path as it is stored.
                If DTD._02_フルパス.Equals(DirInf.FullName) Then
                    DTDw = DTD : Exit For
                End If
            Next
            ' Only a path not already in DTDir is measured and added. A duplicate leaves DblSize
            ' and LngFileCo at 0, so the totals below do not grow a second time.
            If IsNothing(DTDw) Then
                DblSize = F_フォルダサイズ_Sum(DirInf.FullName)
                LngFileCo = DirInf.GetFiles.Length
                StrSubItem(0) = ZCVALOPE.V_ToSize(DblSize, 2)
                StrSubItem(1) = LngFileCo.ToString
                Lsv対象フォルダ.Items.Add(DirInf.FullName).SubItems.AddRange(StrSubItem)
                ' The new item is the last one, so its checkbox is set through Count - 1 to match
                ' Boo有効.
                Lsv対象フォルダ.Items(Lsv対象フォルダ.Items.Count - 1).Checked = Boo有効
                Mod0000.DSP.DTDir.AddDTDirRow(Boo有効, DirInf.FullName, DblSize, CInt(LngFileCo))
            End If
            ' Only checked folders count toward the totals. For example, a new checked folder with
            ' 12 files and 3,000 bytes raises the totals by 12 and 3,000.
            If Boo有効 Then Pdbl合計ファイル数F += LngFileCo : Pdbl合計ファイルサイズF += DblSize
        End If

    End Sub

    Sub S_Lsv対象フォルダ_Delete()
        Try
            Lsv対象フォルダ.BeginUpdate()
            For Each LvItem As ListViewItem In Lsv対象フォルダ.SelectedItems
                ' Uses the list item's index as the DTDir row index, so list order and table row
                ' order must match. The row is removed first, while LvItem.Index still points at
                ' the item.
                Mod0000.DSP.DTDir.Rows.RemoveAt(LvItem.Index)
                Lsv対象フォルダ.Items.RemoveAt(LvItem.Index)
            Next
        Catch ex As System.Exception
        Finally
            ' Runs even if a removal throws, so the ListView always leaves update mode and the
            ' label is cleared.
            Lsv対象フォルダ.EndUpdate() : S_ラベル_Disp("")
        End Try
    End Sub

    Sub S_ファイル_Add(StrFullPath As String, strName As String, strEx As String, LngSize As Long, DtmDTC As DateTime, DtmDTU As DateTime, DtmDTA As DateTime)
        Dim Props As DSOFile.OleDocumentProperties = New DSOFile.OleDocumentPropertiesClass
        Dim FilInfS As System.IO.FileInfo = New System.IO.FileInfo(StrFullPath)

        ' Thirty slots in the order of the DTFile summary columns. Each starts empty, so a file
        ' with no readable properties still gets a full row.
        Dim StrPro(29) As String
        StrPro(0) = String.Empty
        StrPro(1) = String.Empty
        StrPro(2) = String.Empty
        StrPro(3) = String.Empty
        StrPro(4) = String.Empty
        StrPro(5) = String.Empty
        StrPro(6) = String.Empty
        StrPro(7) = String.Empty
        StrPro(8) = String.Empty
        StrPro(9) = String.Empty
        StrPro(10) = String.Empty
        StrPro(11) = String.Empty
        StrPro(12) = String.Empty
        StrPro(13) = String.Empty
        StrPro(14) = String.Empty
        StrPro(15) = String.Empty
        StrPro(16) = String.Empty
        StrPro(17) = String.Empty
        StrPro(18) = String.Empty
        StrPro(19) = String.Empty
        StrPro(20) = String.Empty
        StrPro(21) = String.Empty
        StrPro(22) = String.Empty
        StrPro(23) = String.Empty
        StrPro(24) = String.Empty
        StrPro(25) = String.Empty
        StrPro(26) = String.Empty
        StrPro(27) = String.Empty
        StrPro(28) = String.Empty
        StrPro(29) = String.Empty

        Try

            Try
                ' If Open or any property read throws, the inner Catch keeps the values read so
                ' far, leaves the rest empty and still adds the row. The numeric and date
                ' properties are turned into text by VB's implicit conversion to String.
                Props.Open(StrFullPath, False, DSOFile.dsoFileOpenOptions.dsoOptionDefault)
                StrPro(0) = Props.SummaryProperties.Title
                StrPro(1) = Props.SummaryProperties.Subject
                StrPro(2) = Props.SummaryProperties.Category
                StrPro(3) = Props.SummaryProperties.Author
                StrPro(4) = Props.SummaryProperties.Keywords
                StrPro(5) = Props.SummaryProperties.Comments
                StrPro(6) = Props.SummaryProperties.Company
                StrPro(7) = Props.SummaryProperties.LastSavedBy
                StrPro(8) = Props.SummaryProperties.Manager
                StrPro(9) = Props.SummaryProperties.RevisionNumber
                StrPro(10) = Props.SummaryProperties.ApplicationName

                StrPro(11) = Props.SummaryProperties.ByteCount
                StrPro(12) = Props.SummaryProperties.CharacterCount
                StrPro(13) = Props.SummaryProperties.CharacterCountWithSpaces
                StrPro(14) = Props.SummaryProperties.DateCreated
                StrPro(15) = Props.SummaryProperties.DateLastPrinted
                StrPro(16) = Props.SummaryProperties.DateLastSaved
                StrPro(17) = Props.SummaryProperties.HiddenSlideCount
                StrPro(18) = Props.SummaryProperties.LineCount
                StrPro(19) = Props.SummaryProperties.MultimediaClipCount
                StrPro(20) = Props.SummaryProperties.NoteCount
                StrPro(21) = Props.SummaryProperties.PageCount

                StrPro(22) = Props.SummaryProperties.ParagraphCount
                StrPro(23) = Props.SummaryProperties.PresentationFormat
                StrPro(24) = Props.SummaryProperties.SharedDocument
                StrPro(25) = Props.SummaryProperties.SlideCount
                StrPro(26) = Props.SummaryProperties.Template
                StrPro(27) = Props.SummaryProperties.TotalEditTime
                StrPro(28) = Props.SummaryProperties.Version
                StrPro(29) = Props.SummaryProperties.WordCount

            Catch ex As System.Exception
            End Try

            ' The directory is stored with a trailing backslash. The file name gets "." plus the
            ' extension only when one exists: "report" with "docx" becomes "report.docx", and
            ' "report" with an empty extension stays "report".
            Mod0000.DSS.DTFile.AddDTFileRow(FilInfS.DirectoryName & "\", strName + IIf(strEx = String.Empty, String.Empty, "." + strEx), strName, strEx, LngSize, DtmDTC, DtmDTU, DtmDTA, StrPro(0), StrPro(1), StrPro(2), StrPro(3), StrPro(4), StrPro(5), StrPro(6), StrPro(7), StrPro(8), StrPro(9), StrPro(10), StrPro(11), StrPro(12), StrPro(13), StrPro(14), StrPro(15), StrPro(16), StrPro(17), StrPro(18), StrPro(19), StrPro(20), StrPro(21), StrPro(22), StrPro(23), StrPro(24), StrPro(25), StrPro(26), StrPro(27), StrPro(28), StrPro(29))
        Catch iex As System.Runtime.InteropServices.COMException
            ' A COM failure outside the property reads, for example while adding the row, is shown
            ' as an informational message naming the file. Other errors are reported with this
            ' method's name.
            ZCMESSAGE.M_Msg("Iその他", StrFullPath & vbCrLf & "の概要のプロパティは利用できません。", "")
        Catch Ex As System.Exception
            ZCMESSAGE.M_Msg("Cその他", Ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            ' Runs on every path, so the property handle opened above is released. False closes it
            ' without saving.
            Props.Close(False)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same work as S_ファイル_Add but writes its row to Mod0000.DSE.DTFile instead of DSS.
    ''' </summary>
    Sub S_ファイルE_Add(StrFullPath As String, strName As String, strEx As String, LngSize As Long, DtmDTC As DateTime, DtmDTU As DateTime, DtmDTA As DateTime)
        Dim Props As OleDocumentProperties = New OleDocumentPropertiesClass
        Dim FilInfS As System.IO.FileInfo = New System.IO.FileInfo(StrFullPath)

        Dim StrPro(29) As String
        StrPro(0) = String.Empty
        StrPro(1) = String.Empty
        StrPro(2) = String.Empty
        StrPro(3) = String.Empty
        StrPro(4) = String.Empty
        StrPro(5) = String.Empty
        StrPro(6) = String.Empty
        StrPro(7) = String.Empty
        StrPro(8) = String.Empty
        StrPro(9) = String.Empty
        StrPro(10) = String.Empty
        StrPro(11) = String.Empty
        StrPro(12) = String.Empty
        StrPro(13) = String.Empty
        StrPro(14) = String.Empty
        StrPro(15) = String.Empty
        StrPro(16) = String.Empty
        StrPro(17) = String.Empty
        StrPro(18) = String.Empty
        StrPro(19) = String.Empty
        StrPro(20) = String.Empty
        StrPro(21) = String.Empty
        StrPro(22) = String.Empty
        StrPro(23) = String.Empty
        StrPro(24) = String.Empty
        StrPro(25) = String.Empty
        StrPro(26) = String.Empty
        StrPro(27) = String.Empty
        StrPro(28) = String.Empty
        StrPro(29) = String.Empty

        Try

            Try
                Props.Open(StrFullPath, False, DSOFile.dsoFileOpenOptions.dsoOptionDefault)
                StrPro(0) = Props.SummaryProperties.Title
                StrPro(1) = Props.SummaryProperties.Subject
                StrPro(2) = Props.SummaryProperties.Category
                StrPro(3) = Props.SummaryProperties.Author
                StrPro(4) = Props.SummaryProperties.Keywords
                StrPro(5) = Props.SummaryProperties.Comments
                StrPro(6) = Props.SummaryProperties.Company
                StrPro(7) = Props.SummaryProperties.LastSavedBy
                StrPro(8) = Props.SummaryProperties.Manager
                StrPro(9) = Props.SummaryProperties.RevisionNumber
                StrPro(10) = Props.SummaryProperties.ApplicationName

                StrPro(11) = Props.SummaryProperties.ByteCount
                StrPro(12) = Props.SummaryProperties.CharacterCount
                StrPro(13) = Props.SummaryProperties.CharacterCountWithSpaces
                StrPro(14) = Props.SummaryProperties.DateCreated
                StrPro(15) = Props.SummaryProperties.DateLastPrinted
                StrPro(16) = Props.SummaryProperties.DateLastSaved
                StrPro(17) = Props.SummaryProperties.HiddenSlideCount
                StrPro(18) = Props.SummaryProperties.LineCount
                StrPro(19) = Props.SummaryProperties.MultimediaClipCount
                StrPro(20) = Props.SummaryProperties.NoteCount
                StrPro(21) = Props.SummaryProperties.PageCount

                StrPro(22) = Props.SummaryProperties.ParagraphCount
                StrPro(23) = Props.SummaryProperties.PresentationFormat
                StrPro(24) = Props.SummaryProperties.SharedDocument
                StrPro(25) = Props.SummaryProperties.SlideCount
                StrPro(26) = Props.SummaryProperties.Template
                StrPro(27) = Props.SummaryProperties.TotalEditTime
                StrPro(28) = Props.SummaryProperties.Version
                StrPro(29) = Props.SummaryProperties.WordCount

            Catch ex As System.Exception
            End Try

            Mod0000.DSE.DTFile.AddDTFileRow(FilInfS.DirectoryName & "\", strName + IIf(strEx = String.Empty, String.Empty, "." + strEx), strName, strEx, LngSize, DtmDTC, DtmDTU, DtmDTA, StrPro(0), StrPro(1), StrPro(2), StrPro(3), StrPro(4), StrPro(5), StrPro(6), StrPro(7), StrPro(8), StrPro(9), StrPro(10), StrPro(11), StrPro(12), StrPro(13), StrPro(14), StrPro(15), StrPro(16), StrPro(17), StrPro(18), StrPro(19), StrPro(20), StrPro(21), StrPro(22), StrPro(23), StrPro(24), StrPro(25), StrPro(26), StrPro(27), StrPro(28), StrPro(29))
        Catch iex As System.Runtime.InteropServices.COMException
            ZCMESSAGE.M_Msg("Iその他", StrFullPath & vbCrLf & "の概要のプロパティは利用できません。", "")
        Catch Ex As System.Exception
            ZCMESSAGE.M_Msg("Cその他", Ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        Finally
            Props.Close(False)
        End Try
    End Sub

    Sub S_フォルダE_Add(StrParentName As String, strName As String, LngSize As Long, DtmDTC As DateTime, DtmDTU As DateTime, DtmDTA As DateTime)

        Try
            ' The name fills both the current-name and the new-name columns, so a new row starts
            ' with no pending rename. A trailing backslash is added to the parent path.
            Mod0000.DSFE.DTFolder.AddDTFolderRow(StrParentName & "\", strName, strName, LngSize, DtmDTC, DtmDTU, DtmDTA)
        Catch Ex As System.Exception
            ZCMESSAGE.M_Msg("Cその他", Ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
        End Try
    End Sub


    ''' <summary>
    ''' Returns True once the save has run, so the caller goes on.
    ''' </summary>
    Private Function F_ファイル編集_SAVE() As Boolean
        S_ラベル_Disp("プロパティ更新中")
        Dgvファイル編集.SuspendLayout()
        Dim Frm9020 As Frm9020CANCEL = New Frm9020CANCEL

        ' Sets the progress bar to the row count of DSG.DTFile, starts it at 0 and shows the
        ' counter as "0/N". The dialog is modal, so the check below runs only after it closes.
        Frm9020.Pshr処理 = 5 : Frm9020.Pgb処理.Maximum = Mod0000.DSG.DTFile.Rows.Count : Frm9020.Pgb処理.Value = 0 : Frm9020.Pgb処理.Visible = True
        Frm9020.Lbl件数.Text = "0/" & Frm9020.Pgb処理.Maximum.ToString
        Frm9020.ShowDialog()
        Frm9020.Dispose()

        ' Re-runs the file grid check with False once the dialog is closed.
        S_ファイル編集_Check(False)


        Dgvファイル編集.ResumeLayout() : S_ラベル_Disp("")
        ' Always returns True, whether or not the dialog was cancelled.
        Return True
    End Function

    ''' <summary>
    ''' Returns True once the save has run, so the caller goes on.
    ''' </summary>
    Private Function F_フォルダ編集_SAVE() As Boolean
        S_ラベル_Disp("フォルダ更新中")
        Dgvフォルダ編集.SuspendLayout()
        ' Saves the user's sort so it can be put back after the dialog.
        Dim CCOL As System.Windows.Forms.DataGridViewColumn = Dgvフォルダ編集.SortedColumn
        Dim CSDR As System.Windows.Forms.SortOrder = Dgvフォルダ編集.SortOrder
        ' While the dialog runs, the rows are ordered by parent folder (column 0), descending.
        Dgvフォルダ編集.Sort(Dgvフォルダ編集.Columns.Item(0), System.ComponentModel.ListSortDirection.Descending)


        Dim Frm9020 As Frm9020CANCEL = New Frm9020CANCEL
        ' The progress maximum is the number of rows in DSF.DTFolder.
        Frm9020.Pshr処理 = 8 : Frm9020.Pgb処理.Maximum = Mod0000.DSF.DTFolder.Rows.Count : Frm9020.Pgb処理.Value = 0 : Frm9020.Pgb処理.Visible = True
        Frm9020.Lbl件数.Text = "0/" & Frm9020.Pgb処理.Maximum.ToString
        Frm9020.ShowDialog()
        Frm9020.Dispose()

        S_フォルダ編集_Check(False)
        ' SortedColumn is Nothing when no column was sorted, and then the grid falls back to
        ' column 0 ascending.
        If IsNothing(CCOL) Or IsNothing(CSDR) Then
            Dgvフォルダ編集.Sort(Dgvフォルダ編集.Columns.Item(0), System.ComponentModel.ListSortDirection.Ascending)
        Else
            ' Turns a WinForms SortOrder into a ListSortDirection by subtracting 1: Ascending (1)
            ' becomes Ascending (0), and Descending (2) becomes Descending (1).
            Dgvフォルダ編集.Sort(CCOL, CSDR - 1)
        End If

        Dgvフォルダ編集.ResumeLayout() : S_ラベル_Disp("")
        Return True
    End Function

End Class
