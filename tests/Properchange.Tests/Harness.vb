' テスト用: プログラムを起動し、表示されるダイアログに応答する。
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Messages, Answers, OnDialog, FileToPick and the program's globals are shared by every test,
''' which is why test parallelization is turned off for the assembly.
''' </summary>
Module Harness
    Public Messages As New List(Of String)              '表示されたメッセージ
    Public Answers As New Queue(Of DialogResult)        'メッセージへの応答(無ければ OK)
    Public OnDialog As Action(Of Form)                  'その他のダイアログへの応答
    Public FileToPick As String                         'ファイルダイアログで選ぶファイル
    ''' <summary>
    ''' A WinForms timer fires on the UI thread even while a modal dialog runs its own message loop,
    ''' so Tmr_Tick can answer dialogs that block the test code.
    ''' </summary>
    Private WithEvents Tmr As System.Windows.Forms.Timer

    '新しいスレッド(STA)で実行し、例外はそのまま返す
    Public Sub RunUI(ByVal act As Action)
        Dim exErr As Exception = Nothing
        ' Exceptions are caught on the worker thread and rethrown on the caller after Join, so a
        ' failed assertion fails the test instead of ending the process.
        Dim th As New Thread(Sub()
                                 Try
                                     act()
                                 Catch ex As Exception
                                     exErr = ex
                                 End Try
                             End Sub)
        ' WinForms controls and the common file and folder dialogs need a single-threaded
        ' apartment.
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        th.Join()
        If exErr IsNot Nothing Then Throw New Exception(exErr.Message, exErr)
    End Sub

    '一時フォルダ
    Public Function NewDir() As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "pc" & Guid.NewGuid.ToString("N").Substring(0, 8))
        Directory.CreateDirectory(strDir)
        Return strDir
    End Function

    'プログラムの起動(設定等は strApp に読み書きする)
    Public Function Start(ByVal strApp As String) As Frm0000MAIN
        ' Points the program at strApp with a trailing backslash, clears cached settings and
        ' replaces each DS0000 global, so state from an earlier test is not reused.
        PTstrAPPF = strApp & "\"
        StrSettings = Nothing
        DSP = New DS0000 : DSS = New DS0000 : DSE = New DS0000 : DSG = New DS0000 : DSF = New DS0000 : DSFE = New DS0000
        Messages.Clear() : Answers.Clear() : OnDialog = Nothing : FileToPick = Nothing
        ' The timer is started before the form is shown so that dialogs raised during start-up are
        ' answered; Finish stops it.
        Tmr = New System.Windows.Forms.Timer With {.Interval = 50}
        Tmr.Start()
        Dim frm As Frm0000MAIN = Global.Properchange.My.MyProject.Forms.Frm0000MAIN
        frm.Show()
        ' Waits while Pflg処理 is set, giving up after 20 seconds so a hung start-up still returns
        ' the form.
        Dim dtmEnd As Date = Now.AddSeconds(20)
        Do      '起動処理(Shown)が終わるまで
            Pump(100)
        Loop While Pflg処理 AndAlso Now < dtmEnd
        Return frm
    End Function

    Public Sub Pump(ByVal intMs As Integer)
        Dim dtmEnd As Date = Now.AddMilliseconds(intMs)
        ' Keeps pumping past intMs for as long as a Frm9020CANCEL form is open, with no upper
        ' limit in that case.
        Do While Now < dtmEnd OrElse Application.OpenForms.OfType(Of Frm9020CANCEL).Any
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Public Sub Finish(ByVal frm As Frm0000MAIN)
        frm.Close()
        Pump(200)
        Tmr.Stop()
    End Sub

    'プロパティ編集(またはフォルダ編集)タブでフォルダを開く
    Public Function OpenFolder(ByVal strApp As String, ByVal strData As String, Optional ByVal booFolders As Boolean = False) As Frm0000MAIN
        WriteSettings(strApp, "自動更新チェック", "False")
        Dim frm = Start(strApp)
        frm.Fbdフォルダ.SelectedPath = strData
        ' The No is queued only when strData has subfolders, so the answer queue stays in step
        ' with the prompts the program shows.
        If Directory.GetDirectories(strData).Length > 0 Then Answers.Enqueue(DialogResult.No)       'サブフォルダは読み込まない
        frm.TabMAIN.SelectedIndex = If(booFolders, 1, 0)
        If booFolders Then frm.Btnフォルダを開くF.PerformClick() Else frm.Btnフォルダを開く.PerformClick()
        Pump(300)
        Return frm
    End Function

    Public Function RowOf(ByVal dgv As DataGridView, ByVal strName As String) As DataGridViewRow
        Return dgv.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = strName)
    End Function

    'セルを選んで値を入れる(利用者の編集と同じく CurrentCell を通す)
    Public Sub Edit(ByVal dgv As DataGridView, ByVal row As DataGridViewRow, ByVal intCol As Integer, ByVal objValue As Object)
        dgv.CurrentCell = row.Cells(intCol)
        dgv.CurrentCell.Value = objValue
        ' Pump(50) lets the grid's change events run before the caller checks the result.
        Pump(50)
    End Sub

    Public Function AllControls(ByVal ctl As Control) As List(Of Control)
        Dim lst As New List(Of Control)
        For Each c As Control In ctl.Controls
            lst.Add(c)
            lst.AddRange(AllControls(c))
        Next
        Return lst
    End Function

    'ダイアログのフォームは使い回されるため、閉じたら応答済みを消す
    Private Sub Reshown(ByVal sender As Object, ByVal e As EventArgs)
        ' Clearing Tag on hide resets the seen and answered steps of Tmr_Tick for the next
        ' showing.
        If Not CType(sender, Form).Visible Then CType(sender, Form).Tag = Nothing
    End Sub

    Private Sub Tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Tmr.Tick
        ' The form list is copied first because answering a dialog can close it and change
        ' OpenForms during the loop.
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not frm.Visible OrElse frm.Tag Is "answered" Then Continue For
            Select Case frm.GetType.Name
                Case "Frm0000MAIN", "Frm9020CANCEL"
                Case "MessageBoxForm"
                    frm.Tag = "answered"
                    ' The text is taken from the message box form's private msgbox_text field by
                    ' reflection, so it depends on that field's name.
                    Messages.Add(CStr(frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                    ' Setting DialogResult closes the modal box; with no queued answer it is OK.
                    frm.DialogResult = If(Answers.Count > 0, Answers.Dequeue, DialogResult.OK)
                Case "DialogForm"
                    'フォルダ・ファイルのダイアログ: 選ばれている(FileToPick の)ものを受け入れる
                    If frm.Tag Is Nothing Then frm.Tag = "seen" : Continue For      '表示の準備を待つ
                    frm.Tag = "answered"
                    RemoveHandler frm.VisibleChanged, AddressOf Reshown
                    ' Removing before adding keeps a single Reshown handler on a form shown many
                    ' times.
                    AddHandler frm.VisibleChanged, AddressOf Reshown
                    Dim ctls = AllControls(frm)
                    ' The first drop-down combo box is taken as the name box; First below throws
                    ' if no OK, Open or Save button exists.
                    Dim cmbName = ctls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    If cmbName IsNot Nothing Then cmbName.Text = FileToPick
                    ctls.OfType(Of Button).First(Function(b) {"OK", "Open", "Save"}.Contains(b.Text)).PerformClick()
                Case Else
                    ' Other dialogs stay open unanswered unless OnDialog is set.
                    If OnDialog IsNot Nothing Then frm.Tag = "answered" : OnDialog(frm)
            End Select
        Next
    End Sub
End Module

Module Files
    '設定ファイル(要素名, 値 の組)
    Public Sub WriteSettings(ByVal strApp As String, ParamArray ByVal strKV() As String)
        Dim x As New XElement("Properchange")
        ' Arguments are name, value pairs, so their count must be even; WriteSettings(app,
        ' "自動更新チェック", "False") writes one element with text False.
        For i As Integer = 0 To strKV.Length - 1 Step 2
            x.Add(New XElement(strKV(i), strKV(i + 1)))
        Next
        x.Save(Path.Combine(strApp, "Properchange.xml"))
    End Sub

    Public Function ReadSetting(ByVal strApp As String, ByVal strKey As String) As String
        Return XElement.Load(Path.Combine(strApp, "Properchange.xml")).Element(strKey)?.Value
    End Function

    '対象フォルダ(有効?フルパス)
    Public Sub WriteTargets(ByVal strApp As String, ParamArray ByVal strDirs() As String)
        Dim x As New XElement("Properchange")
        For Each strDir As String In strDirs
            x.Add(New XElement("F", "True?" & strDir))
        Next
        x.Save(Path.Combine(strApp, "Properchange_Folder.xml"))
    End Sub

    '仮想フォルダ(12 項目を ? で区切る)
    Public Sub WriteSearches(ByVal strApp As String, ParamArray ByVal strRows() As String)
        Dim x As New XElement("Properchange")
        For Each strRow As String In strRows
            x.Add(New XElement("S", strRow))
        Next
        x.Save(Path.Combine(strApp, "Properchange_Search.xml"))
    End Sub

    'タイトル・作成者つきの .xls
    Public Sub MakeXls(ByVal strPath As String, ByVal strTitle As String, ByVal strAuthor As String, Optional ByVal strCell As String = "data")
        Dim wb As New NPOI.HSSF.UserModel.HSSFWorkbook
        wb.CreateSheet("Sheet1").CreateRow(0).CreateCell(0).SetCellValue(strCell)
        ' CreateInformationProperties creates the summary property sets; without it
        ' SummaryInformation has nothing to set Title on.
        wb.CreateInformationProperties()
        wb.SummaryInformation.Title = strTitle
        wb.SummaryInformation.Author = strAuthor
        Using fs As New FileStream(strPath, FileMode.Create)
            wb.Write(fs)
        End Using
    End Sub

    Public Function XlsSummary(ByVal strPath As String) As NPOI.HPSF.SummaryInformation
        Using fs As New FileStream(strPath, FileMode.Open, FileAccess.Read)
            ' The workbook is fully read by the constructor, so its summary stays usable after the
            ' stream closes.
            Return New NPOI.HSSF.UserModel.HSSFWorkbook(fs).SummaryInformation
        End Using
    End Function

    Public Function XlsCell(ByVal strPath As String) As String
        Using fs As New FileStream(strPath, FileMode.Open, FileAccess.Read)
            Return New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0).GetRow(0).GetCell(0).StringCellValue
        End Using
    End Function
End Module

Module XlsFiles
    '.xls の 1 行(行は 0 から)
    Public Function XlsRow(ByVal strPath As String, ByVal intRow As Integer) As String()
        Using fs As New FileStream(strPath, FileMode.Open, FileAccess.Read)
            Dim row = New NPOI.HSSF.UserModel.HSSFWorkbook(fs).GetSheetAt(0).GetRow(intRow)
            ' LastCellNum is one past the last cell index, so Range(0, LastCellNum) visits every
            ' column; missing cells read as "".
            Return Enumerable.Range(0, row.LastCellNum).Select(Function(i) If(row.GetCell(i)?.StringCellValue, "")).ToArray
        End Using
    End Function
End Module
