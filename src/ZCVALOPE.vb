' Shared helpers for measuring, cutting and splitting strings by their Shift-JIS byte length; for
' converting loosely typed values (DBNull, Nothing, text) to strings, booleans, numbers and dates
' with fallback defaults; for month, closing-day and December-to-November period dates; and for
' formatting, clamping and rounding numbers. The module holds no state, and callers may use the
' functions in any order. V_ToNum builds on V_ToDbl and V_ToStr, so their fallbacks of 0 and ""
' decide how it treats bad input.
Option Explicit On
Module ZCVALOPE

    '文字列比較関数
    Function V_StrComp(ByVal strArg1 As String, ByVal shrArg2 As Short) As Short
        Dim shrRET As Short
        shrRET = 0
        ' Returns -1 when the Shift-JIS byte count exceeds the limit, otherwise 0. For example,
        ' "あa" counts 3 bytes (2 for the full-width character, 1 for the ASCII one), so a limit of
        ' 2 gives -1.
        If System.Text.Encoding.GetEncoding("SHIFT-JIS").GetByteCount(strArg1) > shrArg2 Then
            shrRET = -1
        End If
        Return shrRET
    End Function


    '文字列のバイト数を取得する関数
    Function V_StrLenB(ByVal strArg As String) As Integer
        Return System.Text.Encoding.GetEncoding("SHIFT-JIS").GetByteCount(strArg)
    End Function


    '指定したバイト数だけ文字列を取得する関数(左側)
    Function V_StrLeftB(ByVal strArg1 As String, ByVal shrArg2 As Short) As String

        Dim ww_Cnt As Integer
        Dim ww_Int As Integer
        Dim ww_Cut As String

        ww_Int = 0

        ' Adds up bytes one character at a time. On an exact hit the current character is kept; on
        ' overshoot it is dropped, so a 2-byte character is never split. For example, "aあb" with a
        ' limit of 2 reaches 1 after "a" and then 3 after "あ", so only "a" is returned.
        For ww_Cnt = 0 To Len(strArg1) - 1
            ww_Cut = strArg1.Substring(ww_Cnt, 1)
            ww_Int = ww_Int + System.Text.Encoding.GetEncoding("SHIFT-JIS").GetByteCount(ww_Cut)
            If ww_Int = shrArg2 Then
                Return Left(strArg1, ww_Cnt + 1)
            ElseIf ww_Int > shrArg2 Then
                Return Left(strArg1, ww_Cnt)
            End If
        Next

        ' Reached when the limit is never met. After a completed For loop the counter equals the
        ' length, so the whole string comes back. For an empty string the loop never runs, the
        ' counter stays 0, and "" is returned.
        Return Left(strArg1, ww_Cnt)

    End Function


    'バイト数文字列分割
    Sub V_SplitString(ByVal strArg1 As String, _
                                 ByVal shrArg2 As Short, _
                               ByRef strArg3 As String, _
                               ByRef strArg4 As String)

        Dim ww_Cnt As Integer       'カウンタ
        Dim ww_Int As Integer       '加算用
        Dim ww_Cut As String         '加算用

        ww_Int = 0
        ' Defaults for the case where the limit is never reached: the whole string goes to strArg3
        ' and nothing to strArg4.
        strArg3 = strArg1                                   '上限に達しなければ全体を返す
        strArg4 = String.Empty

        '1文字ずつ、shrArg2に達するまでカウント
        For ww_Cnt = 0 To Len(strArg1) - 1          '第1引数
            ww_Cut = strArg1.Substring(ww_Cnt, 1)          '指定位置の1文字を取り出し
            ww_Int = ww_Int + System.Text.Encoding.GetEncoding("SHIFT-JIS").GetByteCount(ww_Cut)
            '加算
            If ww_Int >= shrArg2 Then                                '第2引数と同じかオーバーしたら
                strArg3 = strArg1.Substring(0, ww_Cnt + 1)     '第2引数のバイト数まで第1引数の値を返す
                strArg4 = strArg1.Substring(ww_Cnt + 1, Len(strArg1) - ww_Cnt - 1)
                '第2引数のバイト数以降を第3引数に渡す
                Exit For
            End If
        Next

    End Sub


    '文字列に変換する関数(戻り値 = 文字列型)
    Function V_ToStr(ByVal objArg As Object, _
                            Optional ByVal booTrim As Boolean = False) As String

        Try
            ' Nothing and DBNull leave the Try block and fall through to the final "". A CStr
            ' failure is caught and also ends in "".
            If IsDBNull(objArg) = True OrElse _
               IsNothing(objArg) Then
                Exit Try
            End If

            If booTrim = False Then
                Return CStr(objArg)                '引数を文字列型に収めて返す
            ElseIf booTrim = True Then
                Return (CStr(objArg)).Trim         '引数を文字列型に収めスペースカットして返す
            Else
                Return CStr(objArg)
            End If

        Catch ex As Exception
        End Try

        Return ""

    End Function


    '文字列を真偽に変換
    Function V_ToBoo(ByVal objArg As Object) As Boolean

        Try
            If IsDBNull(objArg) = True OrElse _
               IsNothing(objArg) Then
                Exit Try
            End If
            ' CBool does the conversion, Trim turns the Boolean into its text, and the return
            ' converts that text back to Boolean. Values that cannot be converted land in the
            ' Catch and give False.
            Return Trim(CBool(objArg))  '文字列が1ならTrue
        Catch ex As Exception
        End Try

        Return False

    End Function


    '月末日取得関数。ついたち（yyyy/MM/01）を渡すと最終日（yyyy/MM/99）を返す
    Function V_GETUMATU(ByVal dtmArg As Date) As Date
        ' Moves one month ahead, snaps to that month's first day, then steps back one day. Any day
        ' of the month works, e.g. 2024/01/15 → 2024/02/15 → 2024/02/01 → 2024/01/31.
        Return DateAdd(DateInterval.Day, -1, CDate(Format(DateAdd(DateInterval.Month, 1, dtmArg), "yyyy/MM/01")))
    End Function


    '月初日取得関数。ついたち（yyyy/MM/01）を渡すと最初の日（yyyy/MM/01）を返す
    '''2006.8.28追加
    Function V_GESSYO(ByVal dtmArg As Date) As Date
        ' Rebuilding the date from the formatted text also drops any time of day.
        Return CDate(Format(dtmArg, "yyyy/MM/01"))
    End Function


    '締日(5・10・末)から締日を返すための関数
    Function V_SIMEBI(ByVal dtmGETUDO As Date, ByVal intSIME As Short) As Date

        ' 31 means "month end" and uses the same next-month-minus-one-day method as V_GETUMATU, so
        ' February and 30-day months come out right.
        If intSIME = 31 Then                                                        '(5.25)1.98修正。締日が末日の時
            Return DateAdd(DateInterval.Day, -1, CDate(Format(DateAdd(DateInterval.Month, 1, dtmGETUDO), "yyyy/MM/01")))
            '月末日なら、その月の月初に1ヶ月プラスして1日マイナスする(１ヶ月分を出す)
        Else
            ' Any other value is pasted in as the day number, e.g. 10 in February 2024 gives
            ' 2024/02/10. The value must therefore be a day that exists in that month, because the
            ' built text goes straight to CDate.
            Return CDate(Format(dtmGETUDO, "yyyy/MM/") & intSIME)
            '月末日でなければ、その月の指定日を返す
        End If

    End Function


    '期首算出関数(dtmArgから、その期の初日を返す)
    Function V_KISYU(ByVal dtmArg As Date) As Date

        ' The period starts on December 1. A date in December opens a period that same year; any
        ' earlier date belongs to the period that began the previous December, e.g. 2024/05/10 →
        ' 2023/12/01.
        If dtmArg >= CDate(Format(dtmArg, "yyyy/12/1")) Then
            Return CDate(Format(dtmArg, "yyyy/12/1"))
        Else
            Return CDate(Format(DateAdd(DateInterval.Year, -1, dtmArg), "yyyy/12/1"))
        End If

    End Function


    '期末算出関数(dtmArgから、その期の最終日を返す)
    Function V_KIMATU(ByVal dtmArg As Date) As Date

        ' Mirrors V_KISYU with November 30 as the end: 2024/12/05 → 2025/11/30, and 2024/05/10 →
        ' 2024/11/30.
        If dtmArg >= CDate(Format(dtmArg, "yyyy/12/1")) Then
            Return CDate(Format(DateAdd(DateInterval.Year, 1, dtmArg), "yyyy/11/30"))
        Else
            Return CDate(Format(dtmArg, "yyyy/11/30"))
        End If

    End Function


    '日付に変換する関数(戻り値 = エラーコード)
    Function V_ToDate(ByVal objArg1 As Object, _
                              ByRef dtmArg2 As Date) As Short

        ' On failure (DBNull, Nothing or text that is not a date) it returns -1 and leaves dtmArg2
        ' unchanged. Callers must check for 0 before using the output.
        If IsDBNull(objArg1) = True OrElse _
           IsDate(objArg1) = False Then
            Return -1
        End If

        dtmArg2 = Date.Parse(objArg1)            '第1引数を日付に変換できる場合
        Return 0

    End Function


    '日付に変換する関数（February 9,2005みたいな出力形式だとうまくいかないので追加 1.1)
    Function V_ToDate2(ByVal objArg As Object) As Date

        ' Date.MinValue is the sentinel for "no date", so callers compare against it rather than
        ' catch errors.
        If IsDBNull(objArg) = True OrElse _
           IsDate(objArg) = False Then
            Return Date.MinValue          '値がないか型を変換できない場合、最小のデート
        End If

        Return Date.Parse(objArg)                    '型を変換して返す

    End Function


    '数値算出関数(エラー回避用 2005.10.02)
    Function V_ToNum(ByVal objArg As Object, _
                           ByVal Shr整数桁数 As Short, _
                           Optional ByVal Boo整数ゼロ埋め As Boolean = False, _
                           Optional ByVal Shr小数桁数 As Short = 0, _
                           Optional ByVal Boo小数ゼロ埋め As Boolean = False, _
                           Optional ByVal Str不正時の値 As String = "socome") As String

        Dim dblMaxNum As Double     '引数の整数桁数の最大値のダミー
        Dim intCnt As Integer       'カウント
        Dim strReturn As String     '戻り値
        Dim strMaxNum As String     'ダミー
        Dim strFormat As String     '書式

        strReturn = ""
        strMaxNum = ""
        dblMaxNum = 0
        strFormat = ""

        'DBNull、数値以外、マイナスの値は不正値として扱う
        If IsDBNull(objArg) = True OrElse _
           IsNumeric(objArg) = False OrElse _
           V_ToDbl(objArg) < 0 Then

            '文字が*もしくは?ならそのまま返す
            If V_ToStr(objArg) = "*" Or V_ToStr(objArg) = "?" Then
                Return V_ToStr(objArg)
            End If

            '整数桁埋め
            If Boo整数ゼロ埋め = True Then
                For intCnt = 0 To Shr整数桁数 - 1
                    strReturn = strReturn & "0"
                Next
            Else
                strReturn = "0"
            End If

            '小数桁
            If Boo小数ゼロ埋め = True Then
                strReturn = strReturn & "."
                For intCnt = 0 To Shr小数桁数 - 1
                    strReturn = strReturn & "0"
                Next
            End If

            'まとめて戻して終了
            If Str不正時の値 = "socome" Then
                Return strReturn
            Else
                Return Str不正時の値
            End If

        End If

        'dblMaxNumを生成
        For intCnt = 0 To Shr整数桁数 - 1
            strMaxNum = strMaxNum & "9"
        Next

        '小数桁ぶん9を追加
        If Shr小数桁数 > 0 Then
            strMaxNum = strMaxNum & "."
            For intCnt = 0 To Shr小数桁数 - 1
                strMaxNum = strMaxNum & "9"
            Next

        End If

        'ダミーに!
        dblMaxNum = V_ToDbl(strMaxNum)

        '最大値以上なら最大値をそのまま返す
        If dblMaxNum < V_ToDbl(objArg) Then
            Return V_ToStr(dblMaxNum)
        End If

        '整数でゼロ埋め指示があれば
        If Boo整数ゼロ埋め = True Then
            For intCnt = 0 To Shr整数桁数 - 1
                strFormat = strFormat & "0"
            Next

        '整数でゼロ埋め指示が無ければ、いらない桁をナッシングに。
        Else
            ' Without zero-fill the format uses "#" for all but the last digit, so 3 digits give
            ' "##0" and at least one integer digit always shows.
            For intCnt = 0 To Shr整数桁数 - 2
                strFormat = strFormat & "#"
            Next
            strFormat = strFormat & "0"
        End If

        '小数点以下を設定(ゼロ埋め指示が折ればゼロ埋めの書式を設定)
        If Boo小数ゼロ埋め = True Then
            strFormat = strFormat & "."
            For intCnt = 0 To Shr小数桁数 - 1
                strFormat = strFormat & "0"
            Next

        'ゼロ埋め指示がなく、小数点以下があればナッシングで設定
        ElseIf Shr小数桁数 > 0 Then
            ' Without decimal zero-fill, trailing zeros are dropped: 5.5 with (3, no fill, 2
            ' decimals) uses "##0.##" and gives "5.5".
            strFormat = strFormat & "."
            For intCnt = 0 To Shr小数桁数 - 1
                strFormat = strFormat & "#"
            Next
        End If

        Return Format(V_ToDbl(objArg), strFormat)

    End Function


    ' \値をファイルのサイズ(KB or MB or GB or TB)単位の文字列に変換する関数(戻り値 = 文字列型)
    Function V_ToSize(ByVal objArg As Object, _
                             Optional ByVal shrTani As Short = 0) As String

        If IsDBNull(objArg) = True OrElse _
           IsNumeric(objArg) = False Then
            Return ""
        End If

        Try
            ' A unit of 0 picks the unit automatically from byte thresholds; 1, 2 and 3 force KB,
            ' MB and GB, and any other value forces TB. For example, 3,500,000 bytes with unit 0
            ' is at least 1024², so it shows as "3.34 MB". KB is shown without decimals.
            If shrTani = 1 Or (shrTani = 0 And CDbl(objArg) < (1024 * 1024)) Then
                '強制的にKB単位の文字列に変換
                Return ((CDbl(objArg) / 1024).ToString("0")) & " KB"
            ElseIf shrTani = 2 Or (shrTani = 0 And CDbl(objArg) < (1024 * 1024 * 1024)) Then
                '強制的にMB単位の文字列に変換
                Return ((CDbl(objArg) / 1024 / 1024).ToString("0.00")) & " MB"
            ElseIf shrTani = 3 Or (shrTani = 0 And CDbl(objArg) < (1024 * 1024 * 1024 * CDbl(1024))) Then
                '強制的にGB単位の文字列に変換
                Return ((CDbl(objArg) / 1024 / 1024 / 1024).ToString("0.00")) & " GB"
            Else
                '強制的にTB単位の文字列に変換
                Return ((CDbl(objArg) / 1024 / 1024 / 1024 / 1024).ToString("0.00")) & " TB"
            End If


        Catch ex As Exception
        End Try

        Return ""

    End Function
    
    ' /値を丸め返す関数(戻り値 = 倍精度浮動小数型)
    Function V_MARUME_SIGO(ByVal dblArg1 As Double, _
                                  Optional ByRef shrArg2 As Short = 0) As Double

        Dim strBUF As String
        Dim dblRET As Double

        ' The pattern has as many "#" decimal places as the absolute value of shrArg2, e.g. -2
        ' gives "#.##".
        strBUF = "#." & New String("#", Math.Abs(shrArg2))
        '0.00
        '#.##
        If shrArg2 < 0 Then
            ' A negative shrArg2 rounds to that many decimal places through Format, e.g. 12.345
            ' with -1 → "12.3" → 12.3.
            dblRET = Val(Format(dblArg1, strBUF))
            '1.23 -> 1.23
            '12.34 -> 12.34
        Else
            ' Zero or a positive shrArg2 rounds to tens, hundreds and so on: 123.45 with 1 →
            ' 12.345 → "12" → 120. If Format "#" yields "" for a result of zero, Val turns it into
            ' 0.
            dblRET = Val(Format(dblArg1 / (10 ^ shrArg2), "#")) * (10 ^ shrArg2)
            '12.34 -> 12 -> 10
            '123.45 -> 123 -> 120
        End If

        Return dblRET

    End Function

    'ふつー
    ' \値を切り捨てる関数(戻り値 = 倍精度浮動小数型)
    Function V_MARUME_SUTE(ByVal dblArg1 As Double, _
                                  Optional ByRef shrArg2 As Short = 0) As Double

        Dim dblRET As Double

        dblRET = Val(dblArg1 / (10 ^ shrArg2))
        ' Fix truncates toward zero on both signs: 129 with 1 → 12.9 → 12 → 120, and -129 → -120.
        ' A negative shrArg2 keeps decimals, e.g. 1.239 with -2 → about 1.23.
        dblRET = Fix(dblRET) * (10 ^ shrArg2)

        Return dblRET

    End Function

    '繰り上げ
    ' \値を切り上げる関数(戻り値 = 倍精度浮動小数型)
    Function V_MARUME_AGE(ByVal dblArg1 As Object, _
                                  Optional ByRef shrArg2 As Short = 0) As Double

        Dim dblRET As Double

        ' Rounds away from zero. If the scaled value has a fractional part, one step is added (or
        ' subtracted for negatives) before Fix, so 121 with 1 → 12.1 → 13.1 → 130, and -121 →
        ' -130. Exact multiples such as 120 stay unchanged.
        If dblArg1 < 0 Then
            dblRET = Fix(IIf(Val(dblArg1 / (10 ^ shrArg2)) - Fix(dblArg1 / (10 ^ shrArg2)) = 0,
                             Val(dblArg1 / (10 ^ shrArg2)), Val(dblArg1 / (10 ^ shrArg2)) - 1)) _
                   * (10 ^ shrArg2)
        Else
            dblRET = Fix(IIf(Val(dblArg1 / (10 ^ shrArg2)) - Fix(dblArg1 / (10 ^ shrArg2)) = 0,
                             Val(dblArg1 / (10 ^ shrArg2)), Val(dblArg1 / (10 ^ shrArg2)) + 1)) _
                   * (10 ^ shrArg2)

        End If

        Return dblRET

    End Function


    '短整数に変換する関数(戻り値 = 短整数)
    Function V_ToShr(ByVal objArg As Object) As Short

        Try
            ' DBNull, Nothing and non-numeric text give 0. Out-of-range values such as 40000 make
            ' CShort throw, and the Catch also returns 0. Fractions are rounded by CShort, with
            ' halves going to the even number.
            If IsDBNull(objArg) = True OrElse _
               IsNumeric(objArg) = False Then
                Exit Try
            End If

            Return CShort(objArg)
        Catch ex As Exception
        End Try

        Return 0

    End Function


    '整数に変換する関数(戻り値 = 整数)
    Function V_ToInt(ByVal objArg As Object) As Integer

        ' Same fallback pattern as V_ToShr: invalid input or Integer overflow gives 0.
        Try
            If IsDBNull(objArg) = True OrElse _
               IsNumeric(objArg) = False Then
                Exit Try
            End If

            Return CInt(objArg)                 'Integer型に変換して返す
        Catch ex As Exception
        End Try

        Return 0

    End Function

    '長整数に変換する関数(戻り値 = 長整数)
    Function V_ToLng(ByVal objArg As Object) As Long

        Try
            If IsDBNull(objArg) = True OrElse _
               IsNumeric(objArg) = False Then
                Exit Try
            End If

            Return CLng(objArg)
        Catch ex As Exception
        End Try

        Return 0

    End Function

    '単精度浮動少数型に変換する関数(戻り値 = 単精度浮動小数型)
    Function V_ToSng(ByVal objArg As Object) As Single

        Try
            If IsDBNull(objArg) = True OrElse _
               IsNumeric(objArg) = False Then
                Exit Try
            End If

            Return CSng(objArg)
        Catch ex As Exception
        End Try

        Return 0

    End Function

    '２倍精度浮動小数点型に変換する関数(戻り値 = 倍精度浮動小数点型)
    Function V_ToDbl(ByVal objArg As Object) As Double

        ' Returning 0 for unreadable input means V_ToNum's negative check cannot flag that input
        ' by itself; the IsNumeric test in V_ToNum covers it.
        Try
            If IsDBNull(objArg) = True OrElse _
               IsNumeric(objArg) = False Then
                Exit Try
            End If

            Return CDbl(objArg)
        Catch ex As Exception
        End Try

        Return 0

    End Function

    '10進型に変換する関数(戻り値 = 10進型)
    Function V_ToDec(ByVal objArg As Object) As Decimal

        ' Values outside Decimal's range, or ones CDec rejects, are caught and give 0, the same
        ' result as invalid input.
        Try
            If IsDBNull(objArg) = True OrElse _
               IsNumeric(objArg) = False Then
                Exit Try
            End If

            Return CDec(objArg)
        Catch ex As Exception
        End Try

        Return 0

    End Function


End Module
