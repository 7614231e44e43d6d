Partial Public Class Frm0000MAIN

    '******************************************************************************
    '機能：　ソフトウェアの更新確認
    '引数：　Shr区分 0:手動(メニュー) 1:自動(起動時)
    '機能説明：設定ファイルの[更新確認URL]から最新バージョン番号を取得し、実行中のバージョンと比べる
    '******************************************************************************
    Public Sub S_UPDATE_CHECK(ByVal Shr区分 As Short)
        Dim Ver最新 As Version
        Try
            Using wc As New System.Net.WebClient
                ' V_ToStr turns the setting into the URL, and the downloaded text is trimmed so
                ' that a trailing line break does not stop Version from parsing it. A failed
                ' download or text that is not a version both throw and go to the Catch.
                Ver最新 = New Version(wc.DownloadString(V_ToStr(C_Set_Get("更新確認URL"), True)).Trim)
            End Using
        Catch ex As Exception
            '更新情報が取得できない(URL未設定・接続不可)場合、自動確認は何も表示しない
            If Shr区分 = 0 Then M_Msg("Eその他", "更新情報を取得できませんでした。" & vbCrLf & ex.Message, "")
            Exit Sub
        End Try

        If Ver最新 > My.Application.Info.Version Then
            M_Msg("Iその他", "新しいバージョン " & Ver最新.ToString & " が公開されています。" & vbCrLf &
                             "現在のバージョンは " & My.Application.Info.Version.ToString & " です。", "")
        ElseIf Shr区分 = 0 Then
            ' When no newer version exists, only the manual check (0) says so, and the startup
            ' check shows nothing.
            M_Msg("Iその他", "お使いのバージョン " & My.Application.Info.Version.ToString & " は最新です。", "")
        End If
    End Sub

End Class
