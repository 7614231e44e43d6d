Imports System.Net

'その他メニュー: バージョン情報・ソフトウェアの更新
Public Class MenuTest
    ''' <summary>
    ''' Opens the version dialog from the menu, checks the version text it shows, and checks that OK
    ''' hides it; the automatic update check is switched off so that no update message appears.
    ''' </summary>
    <Fact>
    Public Sub VersionDialogShowsTheVersionAndOkCloses()
        RunUI(Sub()
                  Dim strApp = NewDir()
                  WriteSettings(strApp, "自動更新チェック", "False")
                  Dim frm = Start(strApp)
                  Dim strShown As String = Nothing
                  ' The hook receives the modal dialog. It reads the label first and then clicks
                  ' OK from inside the hook, so the dialog closes without any user input.
                  OnDialog = Sub(f)
                                 strShown = CType(f, Frm9010VER).Lblバージョン.Text
                                 CType(f, Frm9010VER).OK_Button.PerformClick()
                             End Sub
                  frm.Tsmバージョン情報.PerformClick()
                  Pump(100)
                  ' Contains rather than Equal, so the label may put other text around the
                  ' assembly version.
                  Assert.Contains(GetType(Frm0000MAIN).Assembly.GetName.Version.ToString, strShown)
                  Assert.False(Application.OpenForms.OfType(Of Frm9010VER).Any(Function(f) f.Visible))
                  Finish(frm)
              End Sub)
    End Sub

    '更新サーバーの代わり: 127.0.0.1 で版番号を返す
    Private Function Serve(ByVal strVersion As String) As String
        ' Random.Next excludes its upper bound, so the port is in 20000–39999 and each call
        ' usually gets a different listener.
        Dim intPort As Integer = New Random().Next(20000, 40000)
        Dim lsn As New HttpListener
        lsn.Prefixes.Add("http://127.0.0.1:" & intPort & "/")
        lsn.Start()
        ' Answers every request, whatever its path, with the version string as ASCII bytes, and
        ' loops forever. IsBackground lets the test process end while the thread is still blocked
        ' in GetContext.
        Dim th As New Threading.Thread(Sub()
                                           Do
                                               Dim ctx = lsn.GetContext()
                                               Dim b = Text.Encoding.ASCII.GetBytes(strVersion)
                                               ctx.Response.OutputStream.Write(b, 0, b.Length)
                                               ctx.Response.Close()
                                           Loop
                                       End Sub) With {.IsBackground = True}
        th.Start()
        ' The prefix covers every path under the root, so /version.txt is served like any other
        ' path.
        Return "http://127.0.0.1:" & intPort & "/version.txt"
    End Function

    ''' <summary>
    ''' Runs one manual update check in a fresh app folder against the given URL. It returns a copy
    ''' of the messages shown, taken before RunUI returns.
    ''' </summary>
    Private Function CheckWith(ByVal strUrl As String) As List(Of String)
        Dim lst As List(Of String) = Nothing
        RunUI(Sub()
                  Dim strApp = NewDir()
                  WriteSettings(strApp, "自動更新チェック", "False", "更新確認URL", strUrl)
                  Dim frm = Start(strApp)
                  frm.Tsm更新.PerformClick()
                  Pump(100)
                  Finish(frm)
                  lst = Messages.ToList
              End Sub)
        Return lst
    End Function

    <Fact>
    Public Sub ManualCheckNamesANewerVersionSaysUpToDateOrCouldNotCheck()
        ' Four cases, each of which must show exactly one message: 9.9.9 is newer, 1.0.0 counts as
        ' up to date, port 1 is expected to have nothing answering, and an empty URL cannot be
        ' fetched.
        Assert.StartsWith("新しいバージョン 9.9.9 が公開されています。", CheckWith(Serve("9.9.9")).Single)
        Assert.EndsWith("は最新です。", CheckWith(Serve("1.0.0")).Single)
        Assert.StartsWith("更新情報を取得できませんでした。", CheckWith("http://127.0.0.1:1/version.txt").Single)
        Assert.StartsWith("更新情報を取得できませんでした。", CheckWith("").Single)
    End Sub

    <Fact>
    Public Sub AutomaticCheckAtStartIsSilentOfflineAndNamesANewerVersion()
        ' The startup check runs because 自動更新チェック is True. When offline it must stay silent; when
        ' a newer version is found it shows one message. The URL and its server are set up before
        ' RunUI starts.
        For Each strCase In {"9.9.9", "offline"}
            Dim strUrl = If(strCase = "offline", "http://127.0.0.1:1/version.txt", Serve(strCase))
            RunUI(Sub()
                      Dim strApp = NewDir()
                      WriteSettings(strApp, "自動更新チェック", "True", "更新確認URL", strUrl)
                      Dim frm = Start(strApp)
                      Finish(frm)
                      If strCase = "offline" Then
                          Assert.Empty(Messages)
                      Else
                          Assert.StartsWith("新しいバージョン 9.9.9", Messages.Single)
                      End If
                  End Sub)
        Next
    End Sub
End Class
