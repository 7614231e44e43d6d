Option Explicit On

Module ZCMESSAGE
    ''' <summary>
    ''' Cases that show an OK box end without Return, so the caller gets MsgBoxResult's default of
    ''' zero, which matches no button.
    ''' </summary>
    Public Function M_Msg(ByVal Str種類 As String, Optional ByVal Strメッセージ As String = "", Optional ByVal Strタイトル As String = "") As MsgBoxResult

        ' An empty or omitted title falls back to Mod0000.PTstrAPPN, so every box has a caption.
        If Strタイトル = "" Then Strタイトル = Mod0000.PTstrAPPN

        ' Codes must match exactly; an unknown code falls to Case Else, which shows a generic
        ' error and logs.
        Select Case Str種類

            'INFORMATION
            Case "I終了" : MessageBox.Show(Strメッセージ & "終了しました。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Case "Iなし" : MessageBox.Show(Strメッセージ & "ありません。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' The その他 variants show the message unchanged, for texts that fit none of the fixed
            ' phrases.
            Case "Iその他" : MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

            'WARNING
            Case "E未入力" : MessageBox.Show(Strメッセージ & "未入力です。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The fixed phrase is appended with no separator, so M_Msg("E値", "数量の") shows
            ' "数量の値が不適切です。"; callers supply their own particle or spacing.
            Case "E値" : MessageBox.Show(Strメッセージ & "値が不適切です。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case "E範囲" : MessageBox.Show(Strメッセージ & "範囲が不適切です。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case "E重複" : MessageBox.Show(Strメッセージ & "重複しています。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Case "Eその他" : MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            'QUESTION
            Case "Q登録" : Return MessageBox.Show(Strメッセージ & "登録しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The DialogResult is returned as MsgBoxResult; Yes, No and Cancel have equal values
            ' in both enums, so callers can compare against MsgBoxResult.Yes.
            Case "Q実行" : Return MessageBox.Show(Strメッセージ & "実行しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case "Q更新" : Return MessageBox.Show(Strメッセージ & "更新しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case "Q変更" : Return MessageBox.Show(Strメッセージ & "変更しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case "Q出力" : Return MessageBox.Show(Strメッセージ & "出力しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case "Q削除" : Return MessageBox.Show(Strメッセージ & "削除しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case "Q印刷" : Return MessageBox.Show(Strメッセージ & "印刷しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case "Q中断" : Return MessageBox.Show(Strメッセージ & "中断しますか？", Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Button2 makes No the default, so pressing Enter does not confirm.
            Case "Qその他1" : Return MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case "Qその他2" : Return MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                'QYNC
            Case "QYNC登録" : Return MessageBox.Show(Strメッセージ & "登録しますか？", Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case "QYNC実行" : Return MessageBox.Show(Strメッセージ & "実行しますか？", Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case "QYNC更新" : Return MessageBox.Show(Strメッセージ & "更新しますか？", Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case "QYNC出力" : Return MessageBox.Show(Strメッセージ & "出力しますか？", Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case "QYNC削除" : Return MessageBox.Show(Strメッセージ & "削除しますか？", Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case "QYNC印刷" : Return MessageBox.Show(Strメッセージ & "印刷しますか？", Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Case "QYNCその他1" : Return MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case "QYNCその他2" : Return MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            ' Button3 puts the default on Cancel.
            Case "QYNCその他3" : Return MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button3)
                'CRITICAL
            Case "C失敗" : MessageBox.Show(Strメッセージ & "失敗しました。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Error) : C_LOG_Create(0, Strタイトル & vbNewLine & Strメッセージ)

            ' Each error case logs the title and the caller's message on separate lines. The Case
            ' Else box shows only a fixed text, but it also logs the caller's message.
            Case "Cその他" : MessageBox.Show(Strメッセージ, Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Error) : C_LOG_Create(0, Strタイトル & vbNewLine & Strメッセージ)

                'VB BUG SET
            Case Else : MessageBox.Show("エラーが発生しています。", Strタイトル, MessageBoxButtons.OK, MessageBoxIcon.Error) : C_LOG_Create(0, Strタイトル & vbNewLine & Strメッセージ)

        End Select

    End Function

End Module
