' Runs one long file-system job, chosen by Pshr処理, while a progress bar, a count label and a
' cancel button are shown. The jobs scan folders into the main form's lists, import
' spreadsheet-style rows into the DSG and DSF tables, or write edited names, dates and document
' properties back to files and folders. The caller sets Pshr処理, and PstrDirPath or PobjData and
' PlngRow as the job needs, before showing the form. The Shown handler then runs the job and
' closes the form. Each item loop checks Pshrキャンセル before every item and calls DoEvents after it,
' so a cancel click is handled mid-job and stops the next iteration.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports DSOFile

Public Class Frm9020CANCEL
    ''' <summary>
    ''' Cancel flag read by every loop in this form: 0 means continue and any other value stops at
    ''' the next check. The button stores True, which becomes -1 in a Short, so the tests compare
    ''' against 0 rather than 1.
    ''' </summary>
    Private Pshrキャンセル As Short = 0 'キャンセル
    ''' <summary>
    ''' Job selector, read once in the Shown handler. 1 scans the enabled folders, 2 reads the files
    ''' of one folder and 3 does the same through all its subfolders. 4 imports file rows, 5 saves
    ''' files, 6 reads the subfolders of one folder, 7 does that recursively, 8 saves folders and 9
    ''' imports folder rows. Any other value runs nothing, and the form stays open.
    ''' </summary>
    Public Pshr処理 As Short = 0
    ''' <summary>
    ''' Start folder for jobs 2, 3, 6 and 7.
    ''' </summary>
    Public PstrDirPath As String = ""
    ''' <summary>
    ''' Row data for jobs 4 and 9, read with 1-based (row, column) indexes for rows 1 to PlngRow.
    ''' </summary>
    Public PobjData(,) As Object = Nothing
    Public PlngRow As Long = 0
    ''' <summary>
    ''' Only raises the flag and closes the form; the running loop sees the flag on its next check,
    ''' because its DoEvents call lets this click run between items.
    ''' </summary>
    Private Sub Btnキャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnキャンセル.Click
        Pshrキャンセル = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Double buffering limits flicker when DoEvents repaints the bar after every item.
    ''' </summary>
    Private Sub Frm9020CANCEL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '描画の改善
        Me.SetStyle(ControlStyles.ResizeRedraw Or _
                    ControlStyles.DoubleBuffer Or _
                    ControlStyles.UserPaint Or _
                    ControlStyles.AllPaintingInWmPaint, True)
        Me.TopMost = True '最前面表示
    End Sub

    ''' <summary>
    ''' The job runs in Shown rather than Load so that the window and its bar are already on screen
    ''' before the first item. The job blocks here until it finishes or is cancelled, and then the
    ''' form closes.
    ''' </summary>
    Private Sub Frm9020CANCEL_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Select Case Pshr処理
            Case 1
                S_検索ファイル_Read()
                Me.Close()
            Case 2
                S_編集ファイル_Read(PstrDirPath)
                Me.Close()
            Case 3
                ' Reads the files directly in the start folder first, then S_サブフォルダS walks every
                ' level below it.
                S_編集ファイル_Read(PstrDirPath) : S_サブフォルダS(PstrDirPath)
                Me.Close()
            Case 4
                S_Excel_Import(PobjData, PlngRow)
                Me.Close()
            Case 5
                S_編集ファイル_SAVE()
                Me.Close()
            Case 6
                S_編集フォルダ_Read(PstrDirPath)
                Me.Close()
            Case 7
                ' Adds the start folder's immediate subfolders first, then S_サブフォルダS2 walks every
                ' level below them.
                S_編集フォルダ_Read(PstrDirPath) : S_サブフォルダS2(PstrDirPath)
                Me.Close()
            Case 8
                S_編集フォルダ_SAVE()
                Me.Close()
            Case 9
                S_Excel_Import2(PobjData, PlngRow)
                Me.Close()

        End Select
    End Sub
#Region "ファイル"
    ''' <summary>
    ''' Scans every DSP.DTDir row whose _01_有効 flag is set and passes each file in that folder to
    ''' the main form through S_ファイル_Add. It does not recurse into subfolders.
    ''' </summary>
    Public Sub S_検索ファイル_Read()
        Try
            ' Only this job clears the flag at start; the other jobs rely on its initial 0.
            Pshrキャンセル = 0
            '初期表示
            Me.Pgb処理.Maximum = DSP.DTDir.Cast(Of DS0000.DTDirRow).Where(Function(DR) DR._01_有効).Sum(Function(DR) New IO.DirectoryInfo(DR._02_フルパス).GetFiles.Length)
            ' Maximum, set just above, is the total file count of all enabled folders, so the bar
            ' reaches it at the last file. For example, two enabled folders with 3 and 5 files
            ' give 8, and the label ends at 8/8.
            Me.Pgb処理.Value = 0

            Me.Pgb処理.Visible = True
            Me.Show()
            For Each DR As DS0000.DTDirRow In DSP.DTDir.Rows
                If DR._01_有効 = True Then
                    Dim di As New IO.DirectoryInfo(DR._02_フルパス)
                    For Each fi As IO.FileInfo In di.GetFiles
                        If Pshrキャンセル <> 0 Then Exit Sub
                        ' Splits the name at the extension. For report.docx, Extension is .docx,
                        ' so Substring(0, 11 - 5) gives report, and removing the dot gives docx. A
                        ' file with no extension keeps its whole name and gets an empty extension.
                        Frm0000MAIN.S_ファイル_Add(fi.FullName, fi.Name.Substring(0, fi.Name.Length - fi.Extension.Length), fi.Extension.Replace(".", ""), _
                                       fi.Length, fi.CreationTime, fi.LastWriteTime, fi.LastAccessTime)

                        Me.Pgb処理.Value += 1 'プログレスバーに反映
                        Me.Lbl件数.Text = Me.Pgb処理.Value.ToString & "/" & Me.Pgb処理.Maximum.ToString 'ラベルに反映
                        ' DoEvents repaints the bar and the label and lets a cancel click run
                        ' before the next file.
                        System.Windows.Forms.Application.DoEvents()
                    Next
                End If
            Next
        Catch ex As Exception
            ' Any failure, such as an enabled folder that no longer exists, ends the whole scan
            ' after a message naming this method.
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            ' Runs on completion, cancel and error alike: it hides the bar, closes the form and
            ' passes an empty string to the main form's label.
            Me.Pgb処理.Visible = False
            Me.Close()
            Frm0000MAIN.S_ラベル_Disp("")

        End Try
    End Sub

    ''' <summary>
    ''' Adds each file directly in strDirPath to the main form through S_ファイルE_Add; a path that is
    ''' not an existing folder adds nothing. The method neither sets nor resets the bar, so it
    ''' advances whatever Maximum and Value the bar already holds. S_サブフォルダS calls it once per
    ''' folder.
    ''' </summary>
    Public Sub S_編集ファイル_Read(ByVal strDirPath As String)
        Try
            If (Directory.Exists(strDirPath)) Then
                'フォルダの場合
                Dim di As New DirectoryInfo(strDirPath)
                For Each fi As FileInfo In di.GetFiles()
                    ' Exit Sub leaves only this folder; the recursive caller's own check stops the
                    ' remaining folders.
                    If Pshrキャンセル <> 0 Then Exit Sub
                    Frm0000MAIN.S_ファイルE_Add(fi.FullName, fi.Name.Substring(0, fi.Name.Length - fi.Extension.Length), fi.Extension.Replace(".", ""), _
                                   fi.Length, fi.CreationTime, fi.LastWriteTime, fi.LastAccessTime)
                    ' Setting Value above Maximum raises ArgumentOutOfRangeException, and the
                    ' Catch below reports it.
                    Me.Pgb処理.Value += 1 'プログレスバーに反映
                    Me.Lbl件数.Text = Me.Pgb処理.Value.ToString & "/" & Me.Pgb処理.Maximum.ToString 'ラベルに反映
                    System.Windows.Forms.Application.DoEvents()
                Next
            End If
        Catch ex As Exception
            ' An error ends this folder only, because it is caught here; a recursive caller still
            ' goes on to its next folder.
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod().Name)

        Finally


        End Try
    End Sub
    ''' <summary>
    ''' Depth-first walk below StrDirPass. For each child it reads the child's files and then
    ''' recurses into that child before moving to the next sibling. For A with children B and C, the
    ''' order is B, B's descendants, C, then C's descendants. The start folder's own files are read
    ''' by the caller.
    ''' </summary>
    Public Sub S_サブフォルダS(ByVal StrDirPass As String)
        ' With On Error Resume Next, no error leaves this procedure. A failing statement, such as
        ' GetDirectories on an unreadable folder, is passed over and execution carries on at the
        ' next statement.
        On Error Resume Next
        Dim iDi As New System.IO.DirectoryInfo(StrDirPass)
        Dim iDiA() As System.IO.DirectoryInfo

        iDiA = iDi.GetDirectories
        Dim iDix As System.IO.DirectoryInfo
        For Each iDix In iDiA
            ' The check runs once per child at every depth, so after a cancel each open level
            ' exits at its next check and the recursion unwinds.
            If Pshrキャンセル <> 0 Then Exit Sub
            S_編集ファイル_Read(iDix.FullName)
            S_サブフォルダS(iDix.FullName)
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Same shape as S_編集ファイル_Read, but over immediate subfolders. Each is added through
    ''' S_フォルダE_Add with its parent's full path, its name, 0 and its three timestamps, and each one
    ''' advances the bar.
    ''' </summary>
    Public Sub S_編集フォルダ_Read(ByVal strDirPath As String)
        Try
            If (Directory.Exists(strDirPath)) Then
                'フォルダの場合
                Dim di As New DirectoryInfo(strDirPath)
                For Each fi As DirectoryInfo In di.GetDirectories()
                    If Pshrキャンセル <> 0 Then Exit Sub
                    ' Parent is set here because fi comes from GetDirectories of an existing
                    ' folder.
                    Frm0000MAIN.S_フォルダE_Add(fi.Parent.FullName, fi.Name, 0, _
                                   fi.CreationTime, fi.LastWriteTime, fi.LastAccessTime)
                    Me.Pgb処理.Value += 1 'プログレスバーに反映
                    Me.Lbl件数.Text = Me.Pgb処理.Value.ToString & "/" & Me.Pgb処理.Maximum.ToString 'ラベルに反映
                    System.Windows.Forms.Application.DoEvents()
                Next
            End If
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod().Name)

        Finally


        End Try
    End Sub

    ''' <summary>
    ''' Folder counterpart of S_サブフォルダS. At each level S_編集フォルダ_Read adds the children of a folder,
    ''' then the walk descends into each child, so each folder below the start path is added once
    ''' per walk.
    ''' </summary>
    Public Sub S_サブフォルダS2(ByVal StrDirPass As String)
        On Error Resume Next
        Dim iDi As New System.IO.DirectoryInfo(StrDirPass)
        Dim iDiA() As System.IO.DirectoryInfo

        iDiA = iDi.GetDirectories
        Dim iDix As System.IO.DirectoryInfo
        For Each iDix In iDiA
            If Pshrキャンセル <> 0 Then Exit Sub
            S_編集フォルダ_Read(iDix.FullName)
            S_サブフォルダS2(iDix.FullName)
        Next
    End Sub

    ''' <summary>
    ''' Loads lngRow rows of objData into DSG.DTFile, one table row per input row, whether or not
    ''' the file exists. Columns 6 to 8 go through V_ToDate2 and the other 35 columns through
    ''' V_ToStr.
    ''' </summary>
    Public Sub S_Excel_Import(ByVal objData As Object(,), ByVal lngRow As Long)
        Dim j As Integer
        Dim strファイル As String = String.Empty
        Dim afi As IO.FileInfo = Nothing
        j = 0
        Try

            For j = 1 To lngRow
                If Pshrキャンセル <> 0 Then Exit Sub
                ' Column 1 and column 2 are joined without a separator to form the path, so, for
                ' example, C:\docs\ and a.txt give C:\docs\a.txt.
                strファイル = ZCVALOPE.V_ToStr(objData(j, 1), False) & ZCVALOPE.V_ToStr(objData(j, 2), False)
                ' Only files present on disk are added to the main form's list; a missing file is
                ' still stored below with its row values.
                If IO.File.Exists(strファイル) = True Then
                    'ファイルが存在した場合、最終アクセス日時取得
                    afi = New IO.FileInfo(strファイル)
                    Frm0000MAIN.S_ファイルE_Add(afi.FullName, afi.Name.Substring(0, afi.Name.Length - afi.Extension.Length), afi.Extension.Replace(".", ""), _
                                   afi.Length, afi.CreationTime, afi.LastWriteTime, afi.LastAccessTime)
                    ' With the checkbox on, the disk's access time replaces column 8 before the
                    ' row is stored; a missing file keeps its own column 8 value.
                    If Frm0000MAIN.Chkアクセス日時.Checked Then objData(j, 8) = afi.LastAccessTime
                End If
                'DB登録

                DSG.DTFile.AddDTFileRow(ZCVALOPE.V_ToStr(objData(j, 1), False), ZCVALOPE.V_ToStr(objData(j, 2), False), ZCVALOPE.V_ToStr(objData(j, 3), False), ZCVALOPE.V_ToStr(objData(j, 4), False), ZCVALOPE.V_ToStr(objData(j, 5), False), _
                    ZCVALOPE.V_ToDate2(objData(j, 6)), ZCVALOPE.V_ToDate2(objData(j, 7)), ZCVALOPE.V_ToDate2(objData(j, 8)), ZCVALOPE.V_ToStr(objData(j, 9), False), ZCVALOPE.V_ToStr(objData(j, 10), False), ZCVALOPE.V_ToStr(objData(j, 11), False), ZCVALOPE.V_ToStr(objData(j, 12), False), ZCVALOPE.V_ToStr(objData(j, 13), False), ZCVALOPE.V_ToStr(objData(j, 14), False), ZCVALOPE.V_ToStr(objData(j, 15), False), _
                    ZCVALOPE.V_ToStr(objData(j, 16), False), ZCVALOPE.V_ToStr(objData(j, 17), False), ZCVALOPE.V_ToStr(objData(j, 18), False), ZCVALOPE.V_ToStr(objData(j, 19), False), ZCVALOPE.V_ToStr(objData(j, 20), False), ZCVALOPE.V_ToStr(objData(j, 21), False), ZCVALOPE.V_ToStr(objData(j, 22), False), ZCVALOPE.V_ToStr(objData(j, 23), False), ZCVALOPE.V_ToStr(objData(j, 24), False), ZCVALOPE.V_ToStr(objData(j, 25), False), _
                    ZCVALOPE.V_ToStr(objData(j, 26), False), ZCVALOPE.V_ToStr(objData(j, 27), False), ZCVALOPE.V_ToStr(objData(j, 28), False), ZCVALOPE.V_ToStr(objData(j, 29), False), ZCVALOPE.V_ToStr(objData(j, 30), False), ZCVALOPE.V_ToStr(objData(j, 31), False), ZCVALOPE.V_ToStr(objData(j, 32), False), ZCVALOPE.V_ToStr(objData(j, 33), False), ZCVALOPE.V_ToStr(objData(j, 34), False), ZCVALOPE.V_ToStr(objData(j, 35), False), ZCVALOPE.V_ToStr(objData(j, 36), False), ZCVALOPE.V_ToStr(objData(j, 37), False), ZCVALOPE.V_ToStr(objData(j, 38), False))
                ' The bar advances for every input row, found on disk or not.
                Me.Pgb処理.Value += 1 'プログレスバーに反映
                Me.Lbl件数.Text = Me.Pgb処理.Value.ToString & "/" & Me.Pgb処理.Maximum.ToString 'ラベルに反映
                System.Windows.Forms.Application.DoEvents()
            Next
        Catch ex As System.InvalidCastException
            ' Reports j + 1 as the row number, so index j = 3 is shown as row 4, with a message
            ' that the row's data format is wrong. The import stops at that row, and rows already
            ' added stay in DSG.DTFile.
            ZCMESSAGE.M_Msg("Eその他", (j + 1).ToString & "行目のデータの入力形式が正しくありません。" & vbNewLine & ex.Message, "")
        Catch ex As Exception
            ' Any other failure also stops the import at the current row, after a message naming
            ' this method.
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub
    ''' <summary>
    ''' Folder form of S_Excel_Import: seven columns per row go into DSF.DTFolder, column 1 plus
    ''' column 2 form the folder path, and columns 5 to 7 go through V_ToDate2.
    ''' </summary>
    Public Sub S_Excel_Import2(ByVal objData As Object(,), ByVal lngRow As Long)
        Dim j As Integer
        Dim strファイル As String = String.Empty
        Dim afi As IO.DirectoryInfo = Nothing
        j = 0
        Try

            For j = 1 To lngRow
                If Pshrキャンセル <> 0 Then Exit Sub
                strファイル = ZCVALOPE.V_ToStr(objData(j, 1), False) & ZCVALOPE.V_ToStr(objData(j, 2), False)
                If Directory.Exists(strファイル) = True Then
                    'ファイルが存在した場合、最終アクセス日時取得
                    afi = New IO.DirectoryInfo(strファイル)
                    Frm0000MAIN.S_フォルダE_Add(afi.Parent.FullName, afi.Name, 0, _
                                    afi.CreationTime, afi.LastWriteTime, afi.LastAccessTime)
                    ' Column 7 is the access-time column here, where the file import uses column
                    ' 8.
                    If Frm0000MAIN.Chkアクセス日時F.Checked Then objData(j, 7) = afi.LastAccessTime
                End If
                'DB登録

                DSF.DTFolder.AddDTFolderRow(ZCVALOPE.V_ToStr(objData(j, 1), False), ZCVALOPE.V_ToStr(objData(j, 2), False), ZCVALOPE.V_ToStr(objData(j, 3), False), ZCVALOPE.V_ToStr(objData(j, 4), False), _
                    ZCVALOPE.V_ToDate2(objData(j, 5)), ZCVALOPE.V_ToDate2(objData(j, 6)), ZCVALOPE.V_ToDate2(objData(j, 7)))
                Me.Pgb処理.Value += 1 'プログレスバーに反映
                Me.Lbl件数.Text = Me.Pgb処理.Value.ToString & "/" & Me.Pgb処理.Maximum.ToString 'ラベルに反映
                System.Windows.Forms.Application.DoEvents()
            Next
        Catch ex As System.InvalidCastException
            ' Uses the same row numbering as the file import: index j is reported as j + 1.
            ZCMESSAGE.M_Msg("Eその他", (j + 1).ToString & "行目のデータの入力形式が正しくありません。" & vbNewLine & ex.Message, "")
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub
    ''' <summary>
    ''' For each DSE.DTFile row, finds the DSG.DTFile row with the same folder and current name and
    ''' compares fourteen columns (2, 3 and 5 to 16) as text. On any difference it writes the DSG
    ''' values to the file on disk and copies them into the DSE row and the matching DSS.DTFile row.
    ''' Per file, the order is: clear read-only, write document properties, write timestamps,
    ''' restore read-only, and rename last. The rename comes last because the earlier steps use the
    ''' path built from the old name.
    ''' </summary>
    Private Sub S_編集ファイル_SAVE()
        ' One DSOFile property object is reused for every file; each use is closed in its own
        ' Finally, and again when the method ends.
        Dim Dso As New OleDocumentPropertiesClass
        Dim drg() As DS0000.DTFileRow = Nothing
        Dim dre() As DS0000.DTFileRow = Nothing
        Dim DataR As DS0000.DTFileRow = Nothing
        Dim DataRE As DS0000.DTFileRow = Nothing
        Dim blnRO As Boolean = False '読み取り専用フラグ
        Dim strパス As String = String.Empty

        Try
            For Each DR As DS0000.DTFileRow In DSE.DTFile.Rows '編集用DBに書き込むべき内容が格納されている
                If Pshrキャンセル <> 0 Then Exit Sub
                '元の内容と同じか
                'フォルダとファイルで対象レコードを検索
                drg = DSG.DTFile.Select("_00_フォルダ='" & Mod0000.F_SQL_STR(DR._00_フォルダ) & "' and _01_現在の名前='" & Mod0000.F_SQL_STR(DR._01_現在の名前) & "'")
                ' When the table's CaseSensitive is False, the filter can return rows that differ
                ' only in letter case. The loop below therefore keeps the first row whose folder
                ' and name are exactly equal.
                DataR = Nothing
                If drg.Length > 0 Then
                    For Each DR1 As DS0000.DTFileRow In drg
                        If DR1._00_フォルダ.Equals(DR._00_フォルダ) And _
                            DR1._01_現在の名前.Equals(DR._01_現在の名前) Then
                            DataR = DR1 : Exit For
                        End If
                    Next
                End If
                ' Values are compared through ToString, so a date and its text form count as equal
                ' when they print the same. Column 4 is not compared, so a change there alone
                ' writes nothing.
                If DataR(Frm0000MAIN.DS0000.DTFile._02_名前Column.ColumnName).ToString <> DR(2).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._03_拡張子Column.ColumnName).ToString <> DR(3).ToString Or _
                        DataR(Frm0000MAIN.DS0000.DTFile._05_作成日時Column.ColumnName).ToString <> DR(5).ToString Or _
                        DataR(Frm0000MAIN.DS0000.DTFile._06_更新日時Column.ColumnName).ToString <> DR(6).ToString Or _
                        DataR(Frm0000MAIN.DS0000.DTFile._07_アクセス日時Column.ColumnName).ToString <> DR(7).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._08_タイトルColumn.ColumnName).ToString <> DR(8).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._09_表題Column.ColumnName).ToString <> DR(9).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._10_カテゴリColumn.ColumnName).ToString <> DR(10).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._11_作成者Column.ColumnName).ToString <> DR(11).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._12_キーワードColumn.ColumnName).ToString <> DR(12).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._13_コメントColumn.ColumnName).ToString <> DR(13).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._14_会社名Column.ColumnName).ToString <> DR(14).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._15_最終保存者Column.ColumnName).ToString <> DR(15).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._16_マネージャColumn.ColumnName).ToString <> DR(16).ToString Then
                    '書き込みを行うべき内容が、取得時と異なる場合編集されたと判定

                    'どれか1つでも異なる場合、すべてを改変対象として扱う(正規化する)。
                    '対象のパス
                    Try
                        '対象レコードを取得
                        dre = DSS.DTFile.Select("_00_フォルダ='" & Mod0000.F_SQL_STR(DR._00_フォルダ) & "' and _01_現在の名前='" & Mod0000.F_SQL_STR(DR._01_現在の名前) & "'")
                        ' DataRE stays Nothing when DSS has no matching row, and every later copy
                        ' into it is guarded for that case.
                        DataRE = Nothing
                        If dre.Length > 0 Then
                            For Each DR1 As DS0000.DTFileRow In dre
                                If DR1._00_フォルダ.Equals(DR._00_フォルダ) And _
                                    DR1._01_現在の名前.Equals(DR._01_現在の名前) Then
                                    DataRE = DR1 : Exit For
                                End If
                            Next
                        End If

                        ' Reset for each file so that the Finally below restores read-only only on
                        ' a file this pass cleared.
                        blnRO = False
                        ' Columns 0 and 1 hold the folder and the current file name, so this path
                        ' still uses the name from before any rename in this pass.
                        strパス = DataR(0) + DataR(1)

                        If IO.File.Exists(strパス) Then
                            Dim atr As IO.FileAttributes = IO.File.GetAttributes(strパス)
                            ' Xor clears just the read-only bit and keeps the rest; for example,
                            ' ReadOnly Or Archive becomes Archive. blnRO records that the bit must
                            ' be set back.
                            If (atr And FileAttributes.ReadOnly) > 0 Then File.SetAttributes(strパス, atr Xor FileAttributes.ReadOnly) : blnRO = True
                        End If

                        If DataR(Frm0000MAIN.DS0000.DTFile._08_タイトルColumn.ColumnName).ToString <> DR(8).ToString Or _
                    DataR(Frm0000MAIN.DS0000.DTFile._09_表題Column.ColumnName).ToString <> DR(9).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._10_カテゴリColumn.ColumnName).ToString <> DR(10).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._11_作成者Column.ColumnName).ToString <> DR(11).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._12_キーワードColumn.ColumnName).ToString <> DR(12).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._13_コメントColumn.ColumnName).ToString <> DR(13).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._14_会社名Column.ColumnName).ToString <> DR(14).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._15_最終保存者Column.ColumnName).ToString <> DR(15).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._16_マネージャColumn.ColumnName).ToString <> DR(16).ToString Then
                            Try
                                'プロパティのみ変更している場合
                                Dso.Open(strパス)
                                Dso.SummaryProperties.Title = ZCVALOPE.V_ToStr(DataR(8), False)
                                Dso.SummaryProperties.Subject = ZCVALOPE.V_ToStr(DataR(9), False)
                                Dso.SummaryProperties.Category = ZCVALOPE.V_ToStr(DataR(10), False)
                                Dso.SummaryProperties.Author = ZCVALOPE.V_ToStr(DataR(11), False)
                                Dso.SummaryProperties.Keywords = ZCVALOPE.V_ToStr(DataR(12), False)
                                Dso.SummaryProperties.Comments = ZCVALOPE.V_ToStr(DataR(13), False)
                                Dso.SummaryProperties.Company = ZCVALOPE.V_ToStr(DataR(14), False)
                                Dso.SummaryProperties.LastSavedBy = ZCVALOPE.V_ToStr(DataR(15), False)
                                Dso.SummaryProperties.Manager = ZCVALOPE.V_ToStr(DataR(16), False)
                                Dso.Save()
                                ' Runs only after Save succeeds. It syncs columns 8 to 16 into DR
                                ' and DataRE so the next comparison sees no difference.
                                For i As Integer = 8 To 16
                                    If DataR(i).ToString <> DR(i).ToString Then
                                        DR(i) = DataR(i)
                                        If Not IsNothing(DataRE) Then DataRE(i) = DataR(i)
                                    End If
                                Next
                            Catch ex As Exception
                                ' A failed write is shown, and the row's edits stay pending.
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Finally
                                ' Releases the file whether the property write succeeded or
                                ' failed.
                                Dso.Close()
                            End Try

                        End If

                        '変更のあったものだけ
                        If DataR(Frm0000MAIN.DS0000.DTFile._05_作成日時Column.ColumnName).ToString <> DR(5).ToString Or _
                            DataR(Frm0000MAIN.DS0000.DTFile._06_更新日時Column.ColumnName).ToString <> DR(6).ToString Or _
                            DataR(Frm0000MAIN.DS0000.DTFile._07_アクセス日時Column.ColumnName).ToString <> DR(7).ToString Then
                            '作成日時
                            Try
                                ' Each timestamp is written only if its column differs, and the
                                ' row copies follow the write on the same line. A write that
                                ' throws therefore leaves that column, and any later ones,
                                ' unchanged in DR and DataRE.
                                If DataR(5).ToString <> DR(5).ToString Then File.SetCreationTime(strパス, DataR(5)) : DR(5) = DataR(5) : If Not IsNothing(DataRE) Then DataRE(5) = DataR(5)
                                '更新日時
                                If DataR(6).ToString <> DR(6).ToString Then File.SetLastWriteTime(strパス, DataR(6)) : DR(6) = DataR(6) : If Not IsNothing(DataRE) Then DataRE(6) = DataR(6)
                                'アクセス日時
                                If DataR(7).ToString <> DR(7).ToString Then File.SetLastAccessTime(strパス, DataR(7)) : DR(7) = DataR(7) : If Not IsNothing(DataRE) Then DataRE(7) = DataR(7)

                            Catch ex As IO.IOException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Catch ex As ConstraintException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Catch ex As UnauthorizedAccessException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Catch ex As ArgumentException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Finally

                            End Try
                        End If

                    Catch ex As IO.IOException
                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                    Catch ex As ConstraintException
                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                    Catch ex As UnauthorizedAccessException
                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                    Catch ex As ArgumentException
                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                    Finally
                        ' Restores read-only after the property and time writes, whether they
                        ' succeeded or not, by adding the bit with Or to the current attributes.
                        If blnRO Then File.SetAttributes(strパス, File.GetAttributes(strパス) Or FileAttributes.ReadOnly)
                    End Try

                    'ファイル名・拡張子
                    If DataR(Frm0000MAIN.DS0000.DTFile._02_名前Column.ColumnName).ToString <> DR(2).ToString Or _
               DataR(Frm0000MAIN.DS0000.DTFile._03_拡張子Column.ColumnName).ToString <> DR(3).ToString Then
                        '最後のファイル処理を行う
                        IO.File.Move(strパス, DataR(0) + DataR(2) + "." + DataR(3))
                        ' The move above targets DataR(0) + DataR(2) + "." + DataR(3). For
                        ' example, folder C:\a\, name b and extension txt move the file to
                        ' C:\a\b.txt and set the current name column to b.txt. An exception from
                        ' the move is not caught in this row's blocks, so it ends the whole save
                        ' at the outer Catch.
                        DR(1) = DataR(2) + IIf(DataR(3).ToString.Trim = String.Empty, String.Empty, "." & DataR(3).ToString.Trim)

                        DR(2) = DataR(2) : DR(3) = IIf(DataR(3).ToString.Trim = String.Empty, String.Empty, DataR(3).ToString.Trim)
                        ' The new name goes into DR, DataRE and DataR so that later lookups by
                        ' folder and current name find the renamed file.
                        If Not IsNothing(DataRE) Then DataRE(1) = DR(1)
                        If Not IsNothing(DataRE) Then DataRE(2) = DR(2)
                        If Not IsNothing(DataRE) Then DataRE(3) = DR(3)
                        DataR(1) = DataR(2) + IIf(DataR(3).ToString.Trim = String.Empty, String.Empty, "." & DataR(3).ToString.Trim)
                        DataR(3) = IIf(DataR(3).ToString.Trim = String.Empty, String.Empty, DataR(3).ToString.Trim)

                    End If

                End If
                ' The bar advances for every DSE row, changed or not.
                Me.Pgb処理.Value += 1 'プログレスバーに反映
                Me.Lbl件数.Text = Me.Pgb処理.Value.ToString & "/" & Me.Pgb処理.Maximum.ToString 'ラベルに反映
                System.Windows.Forms.Application.DoEvents()
            Next

        Catch ex As IO.IOException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As ConstraintException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As UnauthorizedAccessException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As ArgumentException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            ' Closes the property object even when the loop ended by an exception or by cancel.
            Dso.Close()
            Me.Pgb処理.Visible = False
        End Try
    End Sub
    ''' <summary>
    ''' Walks the rows of the main form's Dgvフォルダ編集 grid and finds the DSFE.DTFolder row with the
    ''' same parent (cell 0) and current name (cell 1). Here the grid holds the new values and the
    ''' DSFE row the old ones. Differing dates in cells 4 to 6 are set on the folder and stored
    ''' back. A changed name in cell 2 moves the folder and rewrites path prefixes in five tables.
    ''' </summary>
    Private Sub S_編集フォルダ_SAVE()
        Dim dr() As DS0000.DTFolderRow = Nothing
        Dim drl() As DS0000.DTFileRow = Nothing
        Dim drf() As DS0000.DTFileRow = Nothing
        Dim dre() As DS0000.DTFolderRow = Nothing
        Dim dre2() As DS0000.DTFolderRow = Nothing
        Dim dreFile() As DS0000.DTFileRow = Nothing
        Dim DataR As DS0000.DTFolderRow = Nothing
        Dim blnRO As Boolean = False '読み取り専用フラグ
        Dim strパス As String = String.Empty

        Try
            For Each DGVR As DataGridViewRow In Frm0000MAIN.Dgvフォルダ編集.Rows()
                If Pshrキャンセル <> 0 Then Exit Sub
                '元の内容と同じか
                'フォルダとファイルで対象レコードを検索
                dr = DSFE.DTFolder.Select("_00_親フォルダ='" & Mod0000.F_SQL_STR(DGVR.Cells(0).Value) & "' and _01_現在の名前='" & Mod0000.F_SQL_STR(DGVR.Cells(1).Value) & "'")
                DataR = Nothing
                If dr.Length > 0 Then
                    For Each DR1 As DS0000.DTFolderRow In dr
                        If DR1._00_親フォルダ.Equals(DGVR.Cells(0).Value) And _
                            DR1._01_現在の名前.Equals(DGVR.Cells(1).Value) Then
                            DataR = DR1 : Exit For
                        End If
                    Next
                End If
                ' Grid rows with no matching DSFE row are skipped entirely, including the progress
                ' step.
                If Not IsNothing(DataR) Then
                    If DataR(Frm0000MAIN.DS0000.DTFolder._02_名前Column.ColumnName).ToString <> DGVR.Cells(2).Value.ToString Or _
                        DataR(Frm0000MAIN.DS0000.DTFolder._04_作成日時Column.ColumnName).ToString <> DGVR.Cells(4).Value.ToString Or _
                            DataR(Frm0000MAIN.DS0000.DTFolder._05_更新日時Column.ColumnName).ToString <> DGVR.Cells(5).Value.ToString Or _
                            DataR(Frm0000MAIN.DS0000.DTFolder._06_アクセス日時Column.ColumnName).ToString <> DGVR.Cells(6).Value.ToString Then
                        ' Path of the folder as it is before any rename in this pass.
                        strパス = DataR(0) + DataR(1)
                        ' A folder missing from disk leaves its row unchanged and writes nothing.
                        If Directory.Exists(strパス) Then
                            'フォルダの存在を確認
                            '書き込みを行うべき内容が、取得時と異なる場合編集されたと判定
                            'どれか1つでも異なる場合、すべてを改変対象として扱う(正規化する)。
                            '対象のパス
                            Try '該当するフォルダが存在する場合

                                '作成日時
                                If DataR(Frm0000MAIN.DS0000.DTFolder._04_作成日時Column.ColumnName).ToString <> DGVR.Cells(4).Value.ToString Or _
                            DataR(Frm0000MAIN.DS0000.DTFolder._05_更新日時Column.ColumnName).ToString <> DGVR.Cells(5).Value.ToString Or _
                            DataR(Frm0000MAIN.DS0000.DTFolder._06_アクセス日時Column.ColumnName).ToString <> DGVR.Cells(6).Value.ToString Then
                                    Try
                                        If DataR(4).ToString <> DGVR.Cells(4).Value.ToString Then
                                            ' Visual Basic converts the cell text to a date
                                            ' implicitly. Text that cannot be read as a date
                                            ' throws InvalidCastException, which the Catch clauses
                                            ' here do not list, so it reaches the outermost Catch
                                            ' and ends the save.
                                            Directory.SetCreationTime(strパス, DGVR.Cells(4).Value.ToString())
                                            DataR(4) = DGVR.Cells(4).Value.ToString()
                                        End If
                                        '更新日時
                                        If DataR(5).ToString <> DGVR.Cells(5).Value.ToString Then
                                            Directory.SetLastWriteTime(strパス, DGVR.Cells(5).Value.ToString())
                                            DataR(5) = DGVR.Cells(5).Value.ToString()
                                        End If
                                        'アクセス日時
                                        If DataR(6).ToString <> DGVR.Cells(6).Value.ToString Then
                                            Directory.SetLastAccessTime(strパス, DGVR.Cells(6).Value.ToString())
                                            DataR(6) = DGVR.Cells(6).Value.ToString()
                                        End If
                                    Catch ex As IO.IOException
                                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                                    Catch ex As ConstraintException
                                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                                    Catch ex As UnauthorizedAccessException
                                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                                    Catch ex As ArgumentException
                                        ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                                    Finally
                                    End Try
                                End If

                                ' The rename runs after the date writes, because those use the old
                                ' path in strパス.
                                If DataR(Frm0000MAIN.DS0000.DTFolder._02_名前Column.ColumnName).ToString <> DGVR.Cells(2).Value.ToString Then
                                    '最後のファイル処理を行う
                                    Directory.Move(strパス, DataR(0) + DGVR.Cells(2).Value.ToString())
                                    ' Every table holding paths below the old folder gets the new
                                    ' prefix. For example, parent C:\data\, old name old and new
                                    ' name new turn C:\data\old\sub\ into C:\data\new\sub\. The
                                    ' pattern ends in \%, so it matches only paths below the
                                    ' folder, not the folder's own row or a sibling such as
                                    ' C:\data\old2\.
                                    drf = DSS.DTFile.Select("_00_フォルダ LIKE '" & F_SQL_STR_L(DGVR.Cells(0).Value) & F_SQL_STR_L(DGVR.Cells(1).Value) & "\%'")
                                    If drf.Length > 0 Then
                                        For Each dr1 As DS0000.DTFileRow In drf
                                            dr1._00_フォルダ = dr1._00_フォルダ.Replace(DGVR.Cells(0).Value + DGVR.Cells(1).Value + "\", DGVR.Cells(0).Value + DGVR.Cells(2).Value + "\")
                                        Next
                                    End If
                                    drl = DSG.DTFile.Select("_00_フォルダ LIKE '" & F_SQL_STR_L(DGVR.Cells(0).Value) & F_SQL_STR_L(DGVR.Cells(1).Value) & "\%'")
                                    If drl.Length > 0 Then
                                        For Each dr1 As DS0000.DTFileRow In drl
                                            dr1._00_フォルダ = dr1._00_フォルダ.Replace(DGVR.Cells(0).Value + DGVR.Cells(1).Value + "\", DGVR.Cells(0).Value + DGVR.Cells(2).Value + "\")
                                        Next
                                    End If
                                    dreFile = DSE.DTFile.Select("_00_フォルダ LIKE '" & F_SQL_STR_L(DGVR.Cells(0).Value) & F_SQL_STR_L(DGVR.Cells(1).Value) & "\%'")
                                    If dreFile.Length > 0 Then
                                        For Each dr1 As DS0000.DTFileRow In dreFile
                                            dr1._00_フォルダ = dr1._00_フォルダ.Replace(DGVR.Cells(0).Value + DGVR.Cells(1).Value + "\", DGVR.Cells(0).Value + DGVR.Cells(2).Value + "\")
                                        Next
                                    End If

                                    ' Folder tables keep the parent path in _00_親フォルダ, so the same
                                    ' prefix swap is applied there. The renamed folder's own row
                                    ' keeps its parent and changes its name below.
                                    dre = DSFE.DTFolder.Select("_00_親フォルダ LIKE '" & F_SQL_STR_L(DGVR.Cells(0).Value) & F_SQL_STR_L(DGVR.Cells(1).Value) & "\%'")
                                    If dre.Length > 0 Then
                                        For Each dr1 As DS0000.DTFolderRow In dre
                                            dr1._00_親フォルダ = dr1._00_親フォルダ.Replace(DGVR.Cells(0).Value + DGVR.Cells(1).Value + "\", DGVR.Cells(0).Value + DGVR.Cells(2).Value + "\")
                                        Next
                                    End If
                                    dre2 = DSF.DTFolder.Select("_00_親フォルダ LIKE '" & F_SQL_STR_L(DGVR.Cells(0).Value) & F_SQL_STR_L(DGVR.Cells(1).Value) & "\%'")
                                    If dre2.Length > 0 Then
                                        For Each dr1 As DS0000.DTFolderRow In dre2
                                            dr1._00_親フォルダ = dr1._00_親フォルダ.Replace(DGVR.Cells(0).Value + DGVR.Cells(1).Value + "\", DGVR.Cells(0).Value + DGVR.Cells(2).Value + "\")
                                        Next
                                    End If
                                    ' Cell 1 and DataR columns 1 and 2 now carry the new name, so
                                    ' the grid row and its DSFE row match the folder on disk for a
                                    ' later save.
                                    DGVR.Cells(1).Value = DGVR.Cells(2).Value.ToString
                                    DataR(1) = DGVR.Cells(1).Value.ToString
                                    DataR(2) = DGVR.Cells(2).Value.ToString
                                End If
                            Catch ex As IO.IOException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Catch ex As ConstraintException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Catch ex As UnauthorizedAccessException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Catch ex As ArgumentException
                                ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
                            Finally

                            End Try
                        End If
                    End If
                    ' This is inside the match check, so the bar counts only grid rows that found
                    ' a DSFE row.
                    Me.Pgb処理.Value += 1 'プログレスバーに反映
                    Me.Lbl件数.Text = Me.Pgb処理.Value.ToString & "/" & Me.Pgb処理.Maximum.ToString 'ラベルに反映
                    System.Windows.Forms.Application.DoEvents()

                End If
            Next
        Catch ex As IO.IOException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As ConstraintException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As UnauthorizedAccessException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As ArgumentException
            ZCMESSAGE.M_Msg("Eその他", ex.Message, "")
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Cその他", ex.Message, Reflection.MethodBase.GetCurrentMethod().Name)
        Finally

            ' Hides the bar on completion, cancel or error; the Shown handler closes the form
            ' after this returns.
            Me.Pgb処理.Visible = False
        End Try
    End Sub

End Class
