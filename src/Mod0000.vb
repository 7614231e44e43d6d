Option Explicit On

''' <summary>
''' Holds the DS0000 instances and flag shared by the forms, plus helpers for filter literals, grid
''' columns, COM release, A1 ranges and folder scans.
''' </summary>
Module Mod0000

    '==========================================================================================
    '　変数定義
    '==========================================================================================
    Public DSP As New DS0000        '対象フォルダ(DTDir, DTSubDir)・仮想フォルダ(DTSearch)
    Public DSS As New DS0000        '仮想フォルダグリッド用(対象フォルダのファイル)
    Public DSE As New DS0000        'プロパティ編集(読込時)
    Public DSG As New DS0000        'プロパティ編集(編集用)
    Public DSFE As New DS0000       'フォルダ編集(読込時)
    Public DSF As New DS0000        'フォルダ編集(編集用)

    Public Pflg処理 As Boolean = False  '処理中フラグ(自身の処理で発生したイベントを無視する)

    Public PTstrAPPN As String = "Properchange"                             'アプリケーション名
    ''' <summary>
    ''' The folder path ends with "\", so a file name can be appended to it directly.
    ''' </summary>
    Public PTstrAPPF As String = System.IO.Path.GetDirectoryName(GetType(Mod0000).Assembly.Location) & "\"   'アプリケーションフォルダ
    Public PTstrXml As String = "Properchange"                              '設定ファイル名
    Public PTstrXml_F As String = "Properchange_Folder"                     '対象フォルダファイル名
    Public PTstrXml_S As String = "Properchange_Search"                     '仮想フォルダファイル名
    Public PTstrLog As String = "Properchange"                              'ログファイル名

    '******************************************************************************
    '機能：　DataTable.Select・RowFilter の文字列リテラル用に変換する
    '******************************************************************************
    Public Function F_SQL_STR(ByVal objValue As Object) As String
        ' Doubling each single quote keeps the value inside a quoted literal in a Select or
        ' RowFilter expression, so O'Neil becomes 'O''Neil' and cannot end the string early.
        Return V_ToStr(objValue, False).Replace("'", "''")
    End Function

    '******************************************************************************
    '機能：　LIKE パターンの固定部分用に変換する(ワイルドカード文字を文字として扱う)
    '******************************************************************************
    Public Function F_SQL_STR_L(ByVal objValue As Object) As String
        Dim strRet As String = String.Empty
        For Each chrValue As Char In F_SQL_STR(objValue)
            Select Case chrValue
                ' Each wildcard or bracket is wrapped in brackets so that LIKE matches it as
                ' itself: "50%" becomes "50[%]". Quotes were already doubled by F_SQL_STR, and the
                ' doubled pair passes through unchanged.
                Case "*"c, "%"c, "["c, "]"c
                    strRet &= "[" & chrValue & "]"
                Case Else
                    strRet &= chrValue
            End Select
        Next
        Return strRet
    End Function

    '******************************************************************************
    '機能：　二重実行防止(0:処理開始 1:処理終了)
    '******************************************************************************
    Public Sub S_二重実行防止(ByVal frmForm As Form, ByVal shr区分 As Short)
        ' Any value other than 0 ends processing. A 0 call needs a later non-zero call, or Pflg処理
        ' stays True and every handler that checks it keeps ignoring its events.
        If shr区分 = 0 Then
            Pflg処理 = True
            frmForm.Cursor = Cursors.WaitCursor
        Else
            frmForm.Cursor = Cursors.Default
            Pflg処理 = False
        End If
    End Sub

    '******************************************************************************
    '機能：　グリッドにテキストボックス列を追加する
    '******************************************************************************
    Public Sub S_Grid_DGVT(ByVal dgvGrid As DataGridView, ByVal strName As String, ByVal typValue As Type, ByVal intWidth As Integer,
                           ByVal alignment As DataGridViewContentAlignment, ByVal intMaxInput As Integer, ByVal strNull As String,
                           ByVal strFormat As String, ByVal wrapMode As DataGridViewTriState, ByVal booReadOnly As Boolean,
                           ByVal booVisible As Boolean, ByVal resizable As DataGridViewTriState, ByVal shr色 As Short,
                           ByVal autoSizeMode As DataGridViewAutoSizeColumnMode, ByVal sortMode As DataGridViewColumnSortMode)
        Dim Col As New DataGridViewTextBoxColumn
        With Col
            .Name = strName
            .DataPropertyName = strName
            ' The header drops the first four characters, so "_02_名前" shows as "名前". A name
            ' shorter than four characters throws here.
            .HeaderText = strName.Substring(4)
            .ValueType = typValue
            .Width = intWidth
            ' With 0 or less, the column keeps its default maximum input length.
            If intMaxInput > 0 Then .MaxInputLength = intMaxInput
            .DefaultCellStyle.Alignment = alignment
            .DefaultCellStyle.NullValue = strNull
            .DefaultCellStyle.Format = strFormat
            .DefaultCellStyle.WrapMode = wrapMode
            ' 1 gives light gray, 2 gives honeydew, and any other value gives the system window
            ' colour.
            Select Case shr色
                Case 1 : .DefaultCellStyle.BackColor = Color.LightGray
                Case 2 : .DefaultCellStyle.BackColor = Color.Honeydew
                Case Else : .DefaultCellStyle.BackColor = SystemColors.Window
            End Select
            .ReadOnly = booReadOnly
            .Visible = booVisible
            .Resizable = resizable
            .AutoSizeMode = autoSizeMode
            .SortMode = sortMode
        End With
        dgvGrid.Columns.Add(Col)
    End Sub

    '******************************************************************************
    '機能：　COMオブジェクトを解放する
    '******************************************************************************
    Public Sub MRComObject(ByRef objCom As Object)
        Try
            ' Objects that are not COM objects are not released; the caller's reference is only
            ' cleared.
            If objCom IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(objCom) Then
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objCom)
            End If
        Finally
            ' Because objCom is ByRef, the caller's variable becomes Nothing even if the release
            ' throws.
            objCom = Nothing
        End Try
    End Sub

    '******************************************************************************
    '機能：　行列番号の範囲を A1 形式にする(例 1,1,11,38 → A1:AL11)
    '******************************************************************************
    Public Function R1ToA1(ByVal lngRow1 As Long, ByVal lngCol1 As Long, ByVal lngRow2 As Long, ByVal lngCol2 As Long) As String
        Return F_列名(lngCol1) & lngRow1.ToString & ":" & F_列名(lngCol2) & lngRow2.ToString
    End Function

    Private Function F_列名(ByVal lngCol As Long) As String
        F_列名 = String.Empty
        Do While lngCol > 0
            ' Works as base 26 with no zero digit, using letters 1 to 26. For 38: (38-1) Mod 26 =
            ' 11 gives "L", then 37 \ 26 = 1; next (1-1) Mod 26 = 0 gives "A", then 0 ends the
            ' loop, so the result is "AL". A value of 0 or less gives an empty string.
            F_列名 = Chr(Asc("A") + CInt((lngCol - 1) Mod 26)) & F_列名
            lngCol = (lngCol - 1) \ 26
        Loop
    End Function

    '******************************************************************************
    '機能：　サブフォルダを全階層リストに追加する
    '******************************************************************************
    Public Sub GetSubfolders(ByVal strPath As String, ByVal alist As ArrayList)
        ' Depth-first: each folder is added before its own subfolders. An unreadable folder
        ' throws, which stops the whole walk and leaves alist partly filled.
        For Each strDir As String In System.IO.Directory.GetDirectories(strPath)
            alist.Add(strDir)
            GetSubfolders(strDir, alist)
        Next
    End Sub

    '******************************************************************************
    '機能：　フォルダとサブフォルダのファイル数
    '******************************************************************************
    Public Function F_ファイル_Count(ByVal strPath As String) As Long
        ' All nested folders are counted as one search, so a single unreadable subfolder makes the
        ' whole count throw. LongLength returns the count as a Long.
        Return System.IO.Directory.GetFiles(strPath, "*", System.IO.SearchOption.AllDirectories).LongLength
    End Function

End Module
