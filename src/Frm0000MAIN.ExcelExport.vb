' Exports the rows of the DSG.DTFile table to a new Excel workbook through late-bound COM
' automation, formats the sheet, and lets the user save it through the Sfdファイル dialog.
' F_Excel_Export copies the column captions and row values into a string array and writes that
' array to the sheet in one assignment. It then applies text and date number formats, gray fill,
' header alignment, freeze panes, autofit and borders. The default save name and folder come from
' PstrExcelPath, which is updated after a successful save. The result is True only when the user
' confirms the dialog, and the Finally block releases the COM references and quits Excel whatever
' happened.
Partial Public Class Frm0000MAIN

#Region "変数定義"

#End Region

#Region "ファイルダイアログ"
#End Region

#Region "フォームイベント処理"

    Public Function F_Excel_Export() As Boolean

        Dim BLN_F_Warning As Boolean
        'Excel起動
        Dim App As Object = CreateObject("Excel.Application")
        Dim IntX As Integer, IntY As Integer
        Dim Books As Object = App.Workbooks
        Dim BK As Object = Books.Add
        Dim Sheets As Object = BK.Worksheets
        Dim SH As Object = Sheets.Item(1)
        Dim SHA As Object
        Dim FormatRange As Object, BorderAround As Object
        Dim BaseCell As Object = SH.Cells, RC1 As Object = SH.Columns
        Dim SC As Object
        Dim Rng As Object
        Dim Win As Object
        Dim AR_Data(,) As String
        Dim DR_Row As DS0000.DTFileRow
        Dim DC_Col As System.Data.DataColumn
        Dim P_File() As String
        Dim STR_Path As String

        IntX = 0
        IntY = 0
        FormatRange = Nothing
        SHA = Nothing
        BorderAround = Nothing
        Rng = Nothing
        SC = Nothing
        Win = Nothing
        ' Defaults to True so the Finally block writes back a sensible value if an exception
        ' occurs before the real setting is read.
        BLN_F_Warning = True

        ' The status text set here is cleared with an empty string at the end of the Finally
        ' block.
        Call S_ラベル_Disp("ExcelExport中")

        Try

            BLN_F_Warning = App.DisplayAlerts

            ' Row 0 holds the headers and rows 1..Count hold the data. For 3 rows and 5 columns,
            ' this gives AR_Data(3,4), a 4 by 5 array.
            ReDim AR_Data(DSG.DTFile.Rows.Count, DSG.DTFile.Columns.Count - 1)

            For Each DC_Col In DSG.DTFile.Columns
                AR_Data(0, IntY) = DC_Col.Caption
                IntY = IntY + 1
            Next

            For Each DR_Row In DSG.DTFile.Rows
                IntY = 0
                For Each DC_Col In DSG.DTFile.Columns
                    ' Values are read by column position, so the array column always matches the
                    ' header written for the same index. A DBNull value becomes an empty string
                    ' through ToString.
                    AR_Data(IntX + 1, IntY) = DR_Row.Item(IntY).ToString
                    IntY = IntY + 1
                Next
                IntX = IntX + 1
            Next

            ' The target spans rows 1 to Rows.Count+1 and columns 1 to Columns.Count, the same
            ' shape as AR_Data. This lets the whole array be written in a single COM call instead
            ' of one call per cell.
            FormatRange = SH.Range(R1ToA1(1, 1, DSG.DTFile.Rows.Count + 1, DSG.DTFile.Columns.Count))
            FormatRange.Value = AR_Data
            MRComObject(FormatRange)

            FormatRange = RC1("C:D")
            FormatRange.NumberFormatLocal = "@"
            MRComObject(FormatRange)

            FormatRange = RC1("F:H")
            FormatRange.NumberFormatLocal = "yyyy/mm/dd hh:mm:ss"
            FormatRange.HorizontalAlignment = -4108
            MRComObject(FormatRange)

            FormatRange = RC1("I:Q")
            FormatRange.NumberFormatLocal = "@"
            MRComObject(FormatRange)

            '枠と色の設定
            '種類、項目、項目名、
            FormatRange = RC1("A:B")
            SHA = FormatRange.Interior
            SHA.ColorIndex = 15
            MRComObject(SHA)
            MRComObject(FormatRange)
            FormatRange = RC1("E:E")
            FormatRange.HorizontalAlignment = -4152
            SHA = FormatRange.Interior
            SHA.ColorIndex = 15
            MRComObject(SHA)
            MRComObject(FormatRange)

            '区分、種類、項目、コード、名称、都道府県コード、市区町村コード、郵便番号、変更事由 XFCDが固定
            FormatRange = RC1("R:AL")
            SHA = FormatRange.Interior
            SHA.ColorIndex = 15
            MRComObject(SHA)
            MRComObject(FormatRange)

            '見出し行
            FormatRange = BaseCell.Range(R1ToA1(1, 1, 1, 38))
            FormatRange.HorizontalAlignment = -4108
            SHA = FormatRange.Interior
            SHA.ColorIndex = 15
            MRComObject(SHA)
            MRComObject(FormatRange)


            ' Selecting cell row 2, column 3 before freezing keeps the header row and columns A:B
            ' fixed, because FreezePanes splits the window at the active cell.
            FormatRange = BaseCell._Default(2, 3)
            FormatRange.Select()
            SC = SH.Application
            Win = SC.ActiveWindow()
            Win.FreezePanes = True
            MRComObject(FormatRange)
            MRComObject(SC)

            FormatRange = RC1("B:AL")
            SC = FormatRange.EntireColumn
            SC.AutoFit()
            MRComObject(SC)
            MRComObject(FormatRange)

            FormatRange = RC1("A:AL")
            BorderAround = FormatRange.Borders

            ' The same line style, weight and color are applied to six border indices of columns
            ' A:AL, so every cell in those columns gets a uniform grid.
            Rng = BorderAround(9)
            Rng.LineStyle = 1
            Rng.Weight = 2
            Rng.ColorIndex = 48
            MRComObject(Rng)
            Rng = BorderAround(7)
            Rng.LineStyle = 1
            Rng.Weight = 2
            Rng.ColorIndex = 48
            MRComObject(Rng)
            Rng = BorderAround(10)
            Rng.LineStyle = 1
            Rng.Weight = 2
            Rng.ColorIndex = 48
            MRComObject(Rng)
            Rng = BorderAround(8)
            Rng.LineStyle = 1
            Rng.Weight = 2
            Rng.ColorIndex = 48
            MRComObject(Rng)
            Rng = BorderAround(12)
            Rng.LineStyle = 1
            Rng.Weight = 2
            Rng.ColorIndex = 48
            MRComObject(Rng)
            Rng = BorderAround(11)
            Rng.LineStyle = 1
            Rng.Weight = 2
            Rng.ColorIndex = 48
            MRComObject(Rng)
            MRComObject(BorderAround)
            MRComObject(FormatRange)

            ' Turning alerts off keeps Excel from showing its own prompts, such as an overwrite
            ' confirmation, when the workbook is closed and saved below.
            App.DisplayAlerts = False

            '名前を付けて保存
            P_File = PstrExcelPath.Split("\"c)
            STR_Path = String.Empty
            If P_File.Length > 0 Then
                STR_Path = P_File(P_File.Length - 1)
            End If
            Sfdファイル.FileName = STR_Path
            Sfdファイル.InitialDirectory = IO.Path.GetDirectoryName(PstrExcelPath)
            Sfdファイル.Filter = "Microsoft Office Excel ファイル(*.xls)|*.xls"
            If Sfdファイル.ShowDialog = DialogResult.OK Then
                ' Closing with True saves the workbook to the chosen path. Storing that path makes
                ' it the default for the next export.
                BK.Close(True, Sfdファイル.FileName)
                PstrExcelPath = Sfdファイル.FileName
                Return True
            Else
                ' On cancel, the workbook is discarded unsaved and the method reports False.
                BK.Close(False)
                Return False
            End If


        Catch ex As Exception
            ' The error text and this method's name are passed to ZCMESSAGE.M_Msg, and the export
            ' reports failure.
            Call ZCMESSAGE.M_Msg(
            "Cその他",
            ex.Message,
            System.Reflection.MethodBase.GetCurrentMethod().Name
            )
            Return False

        Finally

            ' This runs on success, cancel and error alike.
            If App IsNot Nothing Then
                App.DisplayAlerts = False
            End If

            Call MRComObject(Win)
            Call MRComObject(SC)
            Call MRComObject(SHA)
            Call MRComObject(FormatRange)
            Call MRComObject(RC1)
            Call MRComObject(BaseCell)
            Call MRComObject(SH)
            Call MRComObject(Sheets)
            Call MRComObject(BK)
            Call MRComObject(Books)

            ' Excel is quit after the workbook objects are passed to MRComObject, so the
            ' automation instance does not stay open.
            If App IsNot Nothing Then
                App.Quit()

            End If
            If App IsNot Nothing Then
                ' The alert setting captured at the start is written back before the application
                ' reference itself is released.
                App.DisplayAlerts = BLN_F_Warning
            End If
            Call MRComObject(App)
            Call S_ラベル_Disp("")
        End Try

    End Function

#End Region

End Class
