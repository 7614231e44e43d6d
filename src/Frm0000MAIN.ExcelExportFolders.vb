' Exports the rows of DSF.DTFolder to a new Excel workbook through late-bound COM, then lets the
' user choose where to save it. F_Excel_Export2 copies the column captions and cell text into one
' string array and writes it to the first worksheet in a single assignment. It then styles the
' fixed columns A to G, freezes the header and borders the grid. A save dialog seeded from
' PstrExcelPath decides whether the workbook is saved and the path updated. The COM objects it
' obtains are handed to MRComObject, and Excel is quit in the Finally block whatever the outcome.
Option Strict Off
Option Explicit On

Partial Public Class Frm0000MAIN

	''' <summary>
	''' Returns True only when the user confirms the save dialog and the workbook is closed with
	''' saving. Cancelling returns False, and so does any exception inside Try, after
	''' ZCMESSAGE.M_Msg shows its message.
	''' </summary>
	Public Function F_Excel_Export2() As Boolean
        Dim h As Integer
        Dim c As Integer
        Dim strData(,) As String '出力するデータがはいってます
        Dim V As Boolean
        Dim DSBA As Object
        Dim DSBV As Object
        ' Excel, the workbook, the sheet and its Cells and Columns are obtained before Try, so a
        ' failure in these steps goes to the caller rather than to the Catch.
        Dim objApp As Object = CreateObject("Excel.Application")
        Dim DSBK As Object
        Dim OBWB As Object = objApp.Workbooks
        DSBK = OBWB.Add
        Dim BoItem As Object
        Dim Bo As Object
        Dim C1 As Object
        Dim Co As Object
        Dim EXB As Object
        Dim R1 As Object 'データ範囲用
        Dim OBSheet As Object
        Dim OBSheets As Object = DSBK.Worksheets

        OBSheet = OBSheets.Item(1)
        C1 = OBSheet.Cells
        Co = OBSheet.Columns

        'コレクションのメソッドからくる戻り値を変数に入れておく
        R1 = Nothing
        EXB = Nothing
        Bo = Nothing
        BoItem = Nothing
        DSBA = Nothing
        DSBV = Nothing
        'アラートメッセージを一時的に殺す
        V = True
        S_ラベル_Disp("ExcelExport中")
        Try
            ' V keeps Excel's original DisplayAlerts so the Finally block can set it back after
            ' Quit.
            V = objApp.DisplayAlerts
            '-----------------------
            ReDim strData(DSF.DTFolder.Rows.Count, DSF.DTFolder.Columns.Count - 1)


            ' strData has Rows.Count + 1 rows, with row 0 for captions, and one column per
            ' DataColumn; with 3 data rows and 7 columns it is 4 by 7.
            Dim columns As System.Data.DataColumn

            ' c starts at 0 here only because it was just declared; the captions fill row 0.
            For Each columns In DSF.DTFolder.Columns

                '見出し行
                strData(0, c) = columns.Caption
                c += 1
            Next

            Dim row As DS0000.DTFolderRow
            Dim column As System.Data.DataColumn

            ' Data row h goes to array row h + 1, and values are read by ordinal c, so each value
            ' lines up under its caption.
            For Each row In DSF.DTFolder.Rows
                c = 0
                For Each column In DSF.DTFolder.Columns

                    '明細行
                    strData(h + 1, c) = row(c).ToString
                    c += 1
                Next
                h += 1
            Next

            'データの範囲を決定する
            R1 = OBSheet.Range(R1ToA1(1, 1, DSF.DTFolder.Rows.Count + 1, DSF.DTFolder.Columns.Count))

            'データを貼り付ける
            R1.Value = strData
            ' The range passed to R1ToA1 runs from row 1, column 1 to row Rows.Count + 1, column
            ' Columns.Count, the same shape as strData, so the single Value assignment writes
            ' every cell at once.
            MRComObject(R1)

            'C列を文字列の書式に設定
            R1 = Co("C:C")
            R1.NumberFormatLocal = "@"
            MRComObject(R1)

            '日付の表示書式設定 "yyyy/mm/dd hh:mm:ss"
            R1 = Co("E:G")
            R1.NumberFormatLocal = "yyyy/mm/dd hh:mm:ss"
            R1.HorizontalAlignment = -4108 '中央揃え
            MRComObject(R1)

            '見出し行 (A:B既定値）
            R1 = Co("A:B")
            EXB = R1.Interior
            EXB.ColorIndex = 15 'グレー
            MRComObject(EXB)
            MRComObject(R1)

            '見出し行 D列
            R1 = Co("D:D")
            R1.HorizontalAlignment = -4152 '右揃え
            EXB = R1.Interior
            EXB.ColorIndex = 15 'グレー
            MRComObject(EXB)
            MRComObject(R1)


            'A1からG1
            R1 = C1.Range(R1ToA1(1, 1, 1, 7))
            ' This header band is fixed at seven columns, like the column letters used above and
            ' below, whatever the column count of DTFolder.
            R1.HorizontalAlignment = -4108 '中央揃え
            EXB = R1.Interior
            EXB.ColorIndex = 15 'グレー
            MRComObject(EXB)
            MRComObject(R1)
            '固定する列や行の一つ右下
            R1 = C1._Default(2, 3)
            ' Cells(2, 3) is C2, and freezing panes at the selection locks row 1 and columns A and
            ' B.
            R1.Select()
            DSBA = OBSheet.Application
            DSBV = DSBA.ActiveWindow
            DSBV.FreezePanes = True
            MRComObject(R1)
            MRComObject(DSBA)

            '//列幅を自動調整
            R1 = Co("B:G")
            DSBA = R1.EntireColumn
            DSBA.AutoFit()
            MRComObject(DSBA)
            MRComObject(R1)


            '//罫線を引く
            R1 = Co("A:G")
            '//罫線を取得
            Bo = R1.Borders
            '//セルの一番下の罫線(下)
            BoItem = Bo(9)
            '//罫線の情報を変更（直線）
            BoItem.LineStyle = 1
            '//罫線の情報を変更（太さ）
            BoItem.Weight = 2
            '//罫線の情報を変更（灰色）
            BoItem.ColorIndex = 48
            MRComObject(BoItem)
            '//セルの一番左の罫線(左)
            BoItem = Bo(7)
            '//罫線の情報を変更（直線）
            BoItem.LineStyle = 1
            '//罫線の情報を変更（太さ）
            BoItem.Weight = 2
            '//罫線の情報を変更（灰色）
            BoItem.ColorIndex = 48
            MRComObject(BoItem)
            '//セルの一番右の罫線(右)
            BoItem = Bo(10)
            '//罫線の情報を変更（直線）
            BoItem.LineStyle = 1
            '//罫線の情報を変更（太さ）
            BoItem.Weight = 2
            '//罫線の情報を変更（灰色）
            BoItem.ColorIndex = 48
            MRComObject(BoItem)
            '//セルの一番上の罫線(上)
            BoItem = Bo(8)
            '//罫線の情報を変更（直線）
            BoItem.LineStyle = 1
            '//罫線の情報を変更（太さ）
            BoItem.Weight = 2
            '//罫線の情報を変更（灰色）
            BoItem.ColorIndex = 48
            MRComObject(BoItem)
            '//内側の横罫線
            BoItem = Bo(12)
            '//罫線の情報を変更（直線）
            BoItem.LineStyle = 1
            '//罫線の情報を変更（太さ）
            BoItem.Weight = 2
            '//罫線の情報を変更（灰色）
            BoItem.ColorIndex = 48
            MRComObject(BoItem)
            '//内側の縦罫線
            BoItem = Bo(11)
            '//罫線の情報を変更（直線）
            BoItem.LineStyle = 1
            '//罫線の情報を変更（太さ）
            BoItem.Weight = 2
            '//罫線の情報を変更（灰色）
            BoItem.ColorIndex = 48
            MRComObject(BoItem)

            ' Bo is handed over only after all six edges taken from it are styled.
            MRComObject(Bo)

            MRComObject(R1)

            ' Alerts are turned off before Close so that saving over an existing file does not
            ' bring up an Excel prompt.
            objApp.DisplayAlerts = False
            '----------------------------------
            ' An empty path gives one empty element, so the dialog then opens with no file name.
            Dim FILENAMEDIV() As String = PstrExcelPath.Split("\"c)

            Dim FILENAME As String
            FILENAME = String.Empty
            If FILENAMEDIV.Length() > 0 Then
                FILENAME = FILENAMEDIV(FILENAMEDIV.Length() - 1)
            End If

            Sfdファイル.FileName = FILENAME
            ' The dialog starts in the folder of the stored path, with the name after its last
            ' backslash.
            Sfdファイル.InitialDirectory = IO.Path.GetDirectoryName(PstrExcelPath)
            Sfdファイル.Filter = "Microsoft Office Excel ファイル(*.xls)|*.xls"

            If Sfdファイル.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Close(True, name) saves to the chosen file, and that path is kept in
                ' PstrExcelPath for the next export.
                DSBK.Close(True, Sfdファイル.FileName)
                PstrExcelPath = Sfdファイル.FileName

                F_Excel_Export2 = True
            Else
                ' Close(False) drops the workbook without saving.
                DSBK.Close(False)
                F_Excel_Export2 = False
            End If
            '----------------------------------

        Catch ex As Exception
            Call ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            F_Excel_Export2 = False
            '終了
        Finally

            If Not objApp Is Nothing Then objApp.DisplayAlerts = False

            MRComObject(DSBV)
            MRComObject(DSBA)
            MRComObject(EXB)
            MRComObject(R1)
            MRComObject(Co)
            MRComObject(C1)
            MRComObject(OBSheet)
            MRComObject(OBSheets)
            MRComObject(DSBK)
            MRComObject(OBWB)
            ' Quit runs on success, cancel and error alike, and DisplayAlerts is set back to V
            ' only after it.
            If Not objApp Is Nothing Then objApp.Quit()
            If Not objApp Is Nothing Then objApp.DisplayAlerts = V

            MRComObject(objApp)

            ' Clears the status label that was set to the export message at the start.
            S_ラベル_Disp("")

        End Try
    End Function


End Class
