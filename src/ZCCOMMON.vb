' Shared helpers for an OleDb database, a text log and XML settings files, all kept in
' module-level state. Callers open the main or second connection first. They then run selects
' through C_SQL_DataSet and statements through C_SQL_Execute; both log the SQL via C_LOG_Create
' and share the one pending transaction in PobjSQLTrans. Settings live in StrSettings as key/value
' pairs: C_XML_Read loads them from the XML file, C_Set_Get looks them up, and C_XML_Write changes
' one and can rewrite the whole file. Two more XML files store rows of DSP as '?'-joined text, one
' element per row, and errors are shown through M_Msg instead of being raised.
Imports System.Data.OleDb

Module ZCCOMMON
    Public PobjSQLConnect As OleDbConnection                'Mono は OleDb 未実装のため接続時に作成する
    ''' <summary>
    ''' The single pending transaction shared by C_SQL_Execute and C_SQL_DataSet, Nothing when none
    ''' is open; an error in either method rolls it back and clears it.
    ''' </summary>
    Public PobjSQLTrans As OleDbTransaction
    ''' <summary>
    ''' Second connection, opened by C_DB_Connection2; the SQL helpers use it only when it is passed
    ''' as ObjCN.
    ''' </summary>
    Public PobjSQLConnectMst As OleDbConnection
    ''' <summary>
    ''' Key/value pairs in load or insertion order; stays Nothing until a read or write adds the
    ''' first entry.
    ''' </summary>
    Public StrSettings() As UdtSetting = Nothing            'XML設定情報用
    Public StrPTs() As UdtPT                                '置換文字情報用
    Public PstrFile() As String                             'ファイル一覧保存用

    ''--【データベース接続】-----------------------------------------------------------------------
    Public Function C_DB_Connection(ByVal strDBConnect As String) As Short
        ' Creates the main connection on first use and opens it only when closed, so a call while
        ' it is open changes nothing and ignores the new string. Returns 0 on success, or -1 after
        ' showing the error.
        On Error GoTo L0
        If PobjSQLConnect Is Nothing Then PobjSQLConnect = New OleDbConnection
        If PobjSQLConnect.State = ConnectionState.Closed Then
            PobjSQLConnect.ConnectionString = strDBConnect
            PobjSQLConnect.Open()
        End If
        ''
        Return 0
L0:
        M_Msg("Cその他", Err.Erl & vbCrLf & Err.Number & vbCrLf & Err.Description, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Return -1
    End Function
    Public Function C_DB_Connection2(ByVal strDBConnect As String) As Short
        ' Works like C_DB_Connection but for PobjSQLConnectMst, with its own handling of one error
        ' number.
        On Error GoTo L0
        If PobjSQLConnectMst Is Nothing Then PobjSQLConnectMst = New OleDbConnection
        If PobjSQLConnectMst.State = ConnectionState.Closed Then
            PobjSQLConnectMst.ConnectionString = strDBConnect
            PobjSQLConnectMst.Open()
        End If
        ''
        Return 0
L0:
        Dim intErrNo As Integer = Err.Number
        ' Error number 5 is reported as a missing data-access component: the user is told to
        ' install MDAC and the application is asked to exit, yet -1 is still returned to the
        ' caller.
        If intErrNo = 5 Then
            M_Msg("Cその他", "データベース接続ができませんでした。" & vbCrLf &
                "最新版のMDACのインストールをおこなってください。" & vbCrLf &
                "MDACはプログラムのインストールフォルダ、もしくはプログラムフォルダ、" & vbCrLf &
                "またはMicrosoft社のホームページからダウンロードしてください。", "データベース接続エラー")
            Application.Exit()  'アプリケーションの終了
        Else
            M_Msg("Cその他", Err.Erl & vbCrLf & Err.Number & vbCrLf & Err.Description, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End If
        Return -1
    End Function
    '
    Public Function C_DB_Close() As Short
        ' Closes the main connection only when open; if it was never created, reading State raises
        ' an error that is reported and gives -1.
        On Error GoTo L0
        '
        If PobjSQLConnect.State = ConnectionState.Open Then
            PobjSQLConnect.Close()
        End If
        ''
        Return 0
L0:
        M_Msg("Cその他", Err.Erl & vbCrLf & Err.Number & vbCrLf & Err.Description, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Return -1
    End Function
    Public Function C_DB_Close2() As Short
        ' Errors are ignored here, so this returns 0 in every case, even when the second
        ' connection was never created.
        On Error Resume Next
        '
        If PobjSQLConnectMst.State = ConnectionState.Open Then
            PobjSQLConnectMst.Close()
        End If
        ''
        Return 0
    End Function

    ''--【検索用】--------------------------------------------------------------------------------
    Public Function C_SQL_DataSet(ByVal strSQL As String,
                                  ByRef objdt As DataTable,
                                  Optional ByVal ObjCN As OleDbConnection = Nothing) As Short
        ' Fills objdt from a select and returns 0 when the table then holds rows, 1 when it holds
        ' none, and -1 after an error. Fill adds to the given table, so rows already in objdt are
        ' counted too.
        Dim objCMD As New OleDbCommand
        Dim objDA As OleDbDataAdapter
        objDA = New OleDbDataAdapter
        On Error GoTo L1
        ''
        With objCMD
            ' Without ObjCN the main connection is used, so C_DB_Connection must have opened it
            ' first.
            If ObjCN Is Nothing Then
                .Connection = PobjSQLConnect
            Else
                .Connection = ObjCN
            End If
            ' The shared transaction must be attached here too when it belongs to this connection,
            ' or a select run while an update sequence is pending fails on the same connection.
            If Not PobjSQLTrans Is Nothing AndAlso PobjSQLTrans.Connection Is .Connection Then
                .Transaction = PobjSQLTrans
            End If
            .CommandType = CommandType.Text
            .CommandText = strSQL
            '
            C_LOG_Create(1, strSQL)
            '
            objDA.SelectCommand = objCMD
            objDA.Fill(objdt)
        End With
        With objdt
            If .Rows.Count = 0 Then
                Return 1
            End If
            Return 0
        End With
        On Error Resume Next
        C_SQL_DataSet = 0
        Exit Function
L1:
        ' A failed select also rolls back any pending transaction, so a caller partway through a
        ' multi-statement sequence loses its earlier statements as well.
        If Not PobjSQLTrans Is Nothing Then
            PobjSQLTrans.Rollback()
            PobjSQLTrans = Nothing
        End If
        ''
        M_Msg("Cその他", Err.Erl & vbCrLf & Err.Number & vbCrLf & Err.Description, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ''
        On Error Resume Next
        C_SQL_DataSet = -1
    End Function

    ''--【削除・更新用】--------------------------------------------------------------------------
    Public Function C_SQL_Execute(ByVal strSQL As String,
                                  ByVal shrTrans As Short,
                                  Optional ByVal ObjCN As OleDbConnection = Nothing) As Short
        ' shrTrans picks the transaction role. 0 runs without one, and 1 to 3 may begin one on the
        ' command's connection. Any value of 1 or more attaches the shared transaction, and 1 or 4
        ' commit it after the statement and clear it. Returns 0 on success, -1 after an error.
        Dim objCMD As New OleDbCommand
        On Error GoTo L0
        ''
        With objCMD
            If ObjCN Is Nothing Then
                .Connection = PobjSQLConnect
            Else
                .Connection = ObjCN
            End If
            .CommandType = CommandType.Text
            .CommandText = strSQL
            '
            If (shrTrans = 1) Or (shrTrans = 2) Or (shrTrans = 3) And PobjSQLTrans Is Nothing Then
                ' Beginning on .Connection rather than the main connection lets a sequence run on
                ' ObjCN, and every later statement of that sequence must pass the same connection.
                PobjSQLTrans = .Connection.BeginTransaction()           '命令と同じ接続で開始
            End If
            If shrTrans >= 1 Then
                .Transaction = PobjSQLTrans
            End If
            '
            C_LOG_Create(1, strSQL)
            '
            .ExecuteNonQuery()
            ' Example: one call with 1 begins, runs and commits. A call with 3 followed by a call
            ' with 4 commits both statements together; 4 needs a transaction already pending.
            If (shrTrans = 1) Or (shrTrans = 4) Then
                PobjSQLTrans.Commit()
                PobjSQLTrans = Nothing
            End If
        End With
        ''
        On Error Resume Next
        Return 0
L0:
        ' On failure the whole pending sequence is rolled back, not only this statement.
        If Not PobjSQLTrans Is Nothing Then
            PobjSQLTrans.Rollback()
            PobjSQLTrans = Nothing
        End If
        ''
        M_Msg("Cその他", Err.Erl & vbCrLf & Err.Number & vbCrLf & Err.Description, System.Reflection.MethodBase.GetCurrentMethod().Name)
        ''
        On Error Resume Next
        Return -1
    End Function
    Public Sub C_LOG_Create(ByVal Shr区分 As Short, ByVal Str内容 As String)
        ' Appends one entry to the log file in the application folder: a timestamped header for
        ' kind 0 (error) or 1 (log), no header for other kinds, then the text and a blank line.
        ' Write failures go to M_Msg and do not reach the SQL helpers.
        Dim objFStream As System.IO.FileStream
        Dim objWriter As System.IO.StreamWriter
        Dim Strファイル As String = PTstrAPPF & PTstrLog & ".log"
        '
        Try
            If System.IO.File.Exists(Strファイル) = False Then
                objFStream = System.IO.File.Create(Strファイル)
                objFStream.Close()
            End If
            ''
            objWriter = New System.IO.StreamWriter(Strファイル, True, System.Text.Encoding.Default)
            Select Case Shr区分
                Case 0
                    objWriter.Write("[ERROR] " & Format(Now(), "yyyy/MM/dd HH:mm:ss") & vbCrLf)
                Case 1
                    objWriter.Write("[ LOG ] " & Format(Now(), "yyyy/MM/dd HH:mm:ss") & vbCrLf)
            End Select
            objWriter.Write(Str内容 & vbCrLf & vbCrLf)
            ''
            objWriter.Close()
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub

    '    /// <param name="Strキー">XML 要素 名</param>
    '    /// <param name="Str値"> XML 要素 値</param>
    Public Sub C_XML_Write(ByVal Strキー As String,
                           ByVal Str値 As String,
                           Optional ByVal Boo書込 As Boolean = False)

        ' Updates the first entry whose key matches, or else appends a new pair. The file is
        ' rewritten only when Boo書込 is True, so several changes can be kept in memory and saved by
        ' the last call.
        Dim xw As System.Xml.XmlWriter = Nothing
        Try
            Dim Int最終添字 As Integer
            Dim Shr一致 As Short
            Dim Strファイル As String
            Dim Lcv As Integer
            ''
            Shr一致 = 0
            If IsNothing(StrSettings) Then
                Int最終添字 = -1
            Else
                Int最終添字 = UBound(StrSettings)
            End If
            For Lcv = 0 To Int最終添字
                If StrSettings(Lcv).StrKey = Strキー Then
                    StrSettings(Lcv).StrVal = Str値
                    Shr一致 = 1
                    Exit For
                End If
            Next
            If Shr一致 = 0 Then
                ''部分一致データ無しの場合
                ReDim Preserve StrSettings(Int最終添字 + 1)
                StrSettings(UBound(StrSettings)).StrKey = Strキー
                StrSettings(UBound(StrSettings)).StrVal = Str値
            End If
            ''
            If Boo書込 = True Then
                ''XMLファイルヘの書込
                Strファイル = PTstrAPPF & PTstrXml & ".xml"
                ''
                Dim WriterSetting As New System.Xml.XmlWriterSettings
                With WriterSetting
                    .Encoding = System.Text.Encoding.UTF8   'エンコーディング
                    .Indent = True                          'インデント
                    .IndentChars = vbTab                    'インデントしない場合、Indent=False
                End With
                ''
                xw = System.Xml.XmlWriter.Create(Strファイル, WriterSetting)
                ''
                xw.WriteStartDocument()
                xw.WriteStartElement(PTstrAPPN)         'XML 親ノード名
                For Each StrD As UdtSetting In StrSettings
                    xw.WriteElementString(StrD.StrKey, StrD.StrVal)
                Next
                xw.WriteEndElement()
                xw.WriteEndDocument()
                '
            End If
            ''
            Exit Sub
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            ' Closing in Finally flushes the output and also releases the file after a failure.
            If Not IsNothing(xw) Then xw.Close()
        End Try
    End Sub
    '
    Public Sub C_XML_Read()
        Dim XrDoc As System.Xml.XmlReader = Nothing
        Try
            Dim Strファイル As String
            Dim Int最終添字 As Integer
            'XMLファイルの読込
            Strファイル = PTstrAPPF & PTstrXml & ".xml"
            ' A missing file only shows a notice and leaves StrSettings as it was, so C_Set_Get
            ' returns empty strings for keys never set.
            If System.IO.File.Exists(Strファイル) = False Then
                M_Msg("Iその他", "設定ファイルが見つかりません。" & vbCrLf &
                      "設定ファイルを作成し、初期設定で起動します。", "")
                Exit Sub
            End If
            XrDoc = System.Xml.XmlReader.Create(Strファイル)
            ''
            If IsNothing(StrSettings) Then
                Int最終添字 = -1
            Else
                ' Entries read are added after any existing ones, so reading twice duplicates keys
                ' and C_Set_Get keeps returning the earlier value.
                Int最終添字 = UBound(StrSettings)
            End If
            ''
            Do While XrDoc.Read
                Select Case XrDoc.NodeType()
                    Case Xml.XmlNodeType.Element     'startタグ
                        ' Each start tag, including the root, grows the array by one. Int最終添字
                        ' only advances when text is read, so an element without text is
                        ' overwritten by the next one. For example, the root takes slot 0, the
                        ' first child reuses slot 0, and its text fixes it at count 0.
                        ReDim Preserve StrSettings(Int最終添字 + 1)
                        StrSettings(UBound(StrSettings)).StrKey = XrDoc.LocalName
                    Case Xml.XmlNodeType.Text        'エレメント内のテキスト
                        StrSettings(UBound(StrSettings)).StrVal = XrDoc.Value
                        Int最終添字 = UBound(StrSettings)
                End Select
            Loop
            XrDoc.Close()
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            If Not IsNothing(XrDoc) Then XrDoc.Close()
        End Try
    End Sub
    '
    Public Function C_Set_Get(ByVal Strキー As String) As Object
        Try
            ' Returns the value of the first entry with this key, or an empty string when there
            ' are no settings or the key is not found.
            If IsNothing(StrSettings) Then Return ""
            For Each StrD As UdtSetting In StrSettings
                If StrD.StrKey = Strキー Then
                    Return StrD.StrVal
                End If
            Next
            Return ""
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
            Return ""
        End Try
    End Function

    Public Sub C_XML_Read_対象フォルダ()
        ' Rebuilds DSP.DTSubDir from the folder file, where each F element holds 'flag?path' and
        ' the flag must be text CBool accepts, such as the True or False written by
        ' C_XML_Write_対象フォルダ. A missing file leaves the table untouched; an error stops reading
        ' but keeps rows already added.
        Try
            ''
            'XMLファイルの読込
            Dim Strファイル As String, Shr対象 As Short
            Dim XrDoc As System.Xml.XmlReader
            Strファイル = PTstrAPPF & PTstrXml_F & ".xml"
            If System.IO.File.Exists(Strファイル) = False Then Exit Sub
            XrDoc = System.Xml.XmlReader.Create(Strファイル)
            Shr対象 = 0
            ''
            DSP.DTSubDir.Clear()
            While XrDoc.Read()
                Select Case XrDoc.NodeType()
                    ' Shr対象 records whether the current element is F, so text inside the root or
                    ' any other element is skipped.
                    Case Xml.XmlNodeType.Element     'startタグ
                        Select Case XrDoc.LocalName
                            Case "F"
                                Shr対象 = 1
                            Case Else
                                Shr対象 = 0
                        End Select
                    Case Xml.XmlNodeType.Text        'エレメント内のテキスト
                        Select Case Shr対象
                            Case 1
                                ' Example: 'True?C:\Data' gives flag True and path C:\Data.
                                Dim StrSP() As String = XrDoc.Value.Split("?"c)
                                DSP.DTSubDir.AddDTSubDirRow(CBool(StrSP(0)), StrSP(1))
                        End Select
                End Select
            End While
            XrDoc.Close()
            ''
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub
    Public Sub C_XML_Write_対象フォルダ()
        ' Writes one F element per row of DSP.DTDir, joining the enabled flag's ToString text and
        ' the full path with '?', the format C_XML_Read_対象フォルダ splits.
        Dim xw As System.Xml.XmlWriter = Nothing
        Try
            Dim Strファイル As String
            Strファイル = PTstrAPPF & PTstrXml_F & ".xml"
            Dim WriterSetting As New System.Xml.XmlWriterSettings
            With WriterSetting
                .Encoding = System.Text.Encoding.UTF8   'エンコーディング
                .Indent = True                          'インデント
                .IndentChars = vbTab                    'インデントしない場合、Indent=False
            End With
            xw = System.Xml.XmlWriter.Create(Strファイル, WriterSetting)
            ''
            xw.WriteStartDocument()
            xw.WriteStartElement(PTstrAPPN)         'XML 親ノード名
            For Each RowF As DS0000.DTDirRow In DSP.DTDir.Rows
                xw.WriteElementString("F", RowF._01_有効.ToString & "?" & RowF._02_フルパス)
            Next
            xw.WriteEndElement()
            xw.WriteEndDocument()
            Exit Sub
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            If Not IsNothing(xw) Then xw.Close()
        End Try
    End Sub

    Public Sub C_XML_Read_仮想フォルダ()
        ' Rebuilds DSP.DTSearch from the search file, where each S element holds twelve
        ' '?'-separated fields in the order written by C_XML_Write_仮想フォルダ. A missing file leaves
        ' the table untouched.
        Try
            ''
            'XMLファイルの読込
            Dim Strファイル As String, Shr対象 As Short
            Dim XrDoc As System.Xml.XmlReader
            Strファイル = PTstrAPPF & PTstrXml_S & ".xml"
            If System.IO.File.Exists(Strファイル) = False Then Exit Sub
            XrDoc = System.Xml.XmlReader.Create(Strファイル)
            Shr対象 = 0
            ''
            DSP.DTSearch.Clear()
            While XrDoc.Read()
                Select Case XrDoc.NodeType()
                    Case Xml.XmlNodeType.Element     'startタグ
                        Select Case XrDoc.LocalName
                            Case "S"
                                Shr対象 = 1
                            Case Else
                                Shr対象 = 0
                        End Select
                    Case Xml.XmlNodeType.Text        'エレメント内のテキスト
                        Select Case Shr対象
                            Case 1
                                Dim StrSP() As String = XrDoc.Value.Split("?"c)
                                ' A first field starting with 分類フォルダ has that six-character prefix
                                ' replaced by 仮想フォルダ, keeping the rest, so 分類フォルダ\A becomes
                                ' 仮想フォルダ\A. Other values are kept as read.
                                DSP.DTSearch.AddDTSearchRow(
                                    CStr(IIf(StrSP(0).Substring(0, 6).Equals("分類フォルダ"), "仮想フォルダ" & StrSP(0).Substring(6), StrSP(0))),
                                    StrSP(1), StrSP(2), StrSP(3), StrSP(4), StrSP(5),
                                    StrSP(6), StrSP(7), StrSP(8), StrSP(9), StrSP(10),
                                    StrSP(11))
                        End Select
                End Select
            End While
            XrDoc.Close()
            ''
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        End Try
    End Sub
    Public Sub C_XML_Write_仮想フォルダ()
        ' Writes one S element per DSP.DTSearch row, the twelve columns joined with '?' from the
        ' full path through the final AND/OR column. This matches the field order the reader
        ' indexes.
        Dim xw As System.Xml.XmlWriter = Nothing
        Try
            Dim Strファイル As String
            Strファイル = PTstrAPPF & PTstrXml_S & ".xml"
            Dim WriterSetting As New System.Xml.XmlWriterSettings
            With WriterSetting
                .Encoding = System.Text.Encoding.UTF8   'エンコーディング
                .Indent = True                          'インデント
                .IndentChars = vbTab                    'インデントしない場合、Indent=False
            End With
            xw = System.Xml.XmlWriter.Create(Strファイル, WriterSetting)
            ''
            xw.WriteStartDocument()
            xw.WriteStartElement(PTstrAPPN)         'XML 親ノード名
            For Each RowS As DS0000.DTSearchRow In DSP.DTSearch.Rows
                xw.WriteElementString("S", RowS._00_フルパス & "?" & RowS._01_名称 & "?" & RowS._02_条件1 & "?" & RowS._03_内容1 & "?" & RowS._04_ANDOR1 & "?" &
                                           RowS._05_条件2 & "?" & RowS._06_内容2 & "?" & RowS._07_ANDOR2 & "?" & RowS._08_条件3 & "?" & RowS._09_内容3 & "?" &
                                           RowS._10_ANDOR3 & "?" & RowS._11_ANDOR)
            Next
            xw.WriteEndElement()
            xw.WriteEndDocument()
            Exit Sub
        Catch oExcept As System.Exception
            M_Msg("Cその他", oExcept.Message, System.Reflection.MethodBase.GetCurrentMethod().Name)
        Finally
            If Not IsNothing(xw) Then xw.Close()
        End Try
    End Sub

    ''-----------------------------------------------------------
    Public Structure UdtSetting
        ''' <summary>
        ''' The key is also the XML element name, and both C_Set_Get and C_XML_Write compare it with
        ''' =.
        ''' </summary>
        Dim StrKey As String
        Dim StrVal As String
    End Structure
    '
    Public Structure UdtPT
        Dim P01Boo有効 As Boolean
        Dim P02Str対象文字列 As String
        Dim P03Str置換文字列 As String
    End Structure
    '
End Module
