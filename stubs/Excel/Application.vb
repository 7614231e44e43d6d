' Excel の代替(スタブ)。Excel は使えないため、CreateObject("Excel.Application") でこのクラスが作られる。
' プログラムが遅延バインディングで呼ぶメンバーだけを持ち、セルの値の読み書きは NPOI HSSF で
' 実際の .xls ファイルに対して行う。書式設定(罫線・色・列幅・ウィンドウ枠の固定など)は受け付けるだけ。
Imports System.IO
Imports System.Runtime.InteropServices
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

<ComVisible(True), ProgId("Excel.Application")>
Public Class Application
    Public Property DisplayAlerts As Boolean = True
    Public ReadOnly Property Workbooks As New Workbooks(Me)
    Public ReadOnly Property ActiveWindow As New Window

    ''' <summary>
    ''' Quit does nothing in this stub, whereas Excel's Quit closes the application.
    ''' </summary>
    Public Sub Quit()
    End Sub
End Class

Public Class Window
    Public Property FreezePanes As Boolean
End Class

Public Class Workbooks
    Private ReadOnly PobjApp As Application

    Friend Sub New(ByVal objApp As Application)
        PobjApp = objApp
    End Sub

    Public Function Add() As Workbook
        Dim wb As New HSSFWorkbook
        wb.CreateSheet("Sheet1")
        Return New Workbook(PobjApp, wb, Nothing)
    End Function

    Public Function Open(ByVal Filename As String, Optional ByVal UpdateLinks As Object = Nothing, Optional ByVal [ReadOnly] As Object = Nothing) As Workbook
        Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Return New Workbook(PobjApp, New HSSFWorkbook(fs), Filename)
        End Using
    End Function
End Class

Public Class Workbook
    Private ReadOnly PobjBook As HSSFWorkbook
    Private ReadOnly PstrPath As String
    Public ReadOnly Property Worksheets As Sheets

    Friend Sub New(ByVal objApp As Application, ByVal objBook As HSSFWorkbook, ByVal strPath As String)
        PobjBook = objBook
        PstrPath = strPath
        Worksheets = New Sheets(objApp, objBook)
    End Sub

    Public Sub Close(Optional ByVal SaveChanges As Object = False, Optional ByVal Filename As Object = Nothing)
        If Not CBool(SaveChanges) Then Exit Sub
        Using fs As New FileStream(If(CStr(Filename), PstrPath), FileMode.Create, FileAccess.Write)
            PobjBook.Write(fs)
        End Using
    End Sub
End Class

Public Class Sheets
    Private ReadOnly PobjApp As Application
    Private ReadOnly PobjBook As HSSFWorkbook

    Friend Sub New(ByVal objApp As Application, ByVal objBook As HSSFWorkbook)
        PobjApp = objApp
        PobjBook = objBook
    End Sub

    Default Public ReadOnly Property Item(ByVal Index As Integer) As Worksheet
        Get
            Return New Worksheet(PobjApp, PobjBook.GetSheetAt(Index - 1))
        End Get
    End Property
End Class

Public Class Worksheet
    Public ReadOnly Property Application As Application
    Friend ReadOnly PobjSheet As ISheet

    Friend Sub New(ByVal objApp As Application, ByVal objSheet As ISheet)
        Application = objApp
        PobjSheet = objSheet
    End Sub

    'シート全体
    Public ReadOnly Property Cells As Range
        Get
            Return New Range(Me, 1, 1, 65536, 256)
        End Get
    End Property

    Public ReadOnly Property Columns As Range
        Get
            Return Cells
        End Get
    End Property

    Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
        Return Cells.Range(Cell1, Cell2)
    End Function

    ''' <summary>
    ''' Password is ignored here and protection is always removed, unlike Excel, which fails when
    ''' the password is wrong.
    ''' </summary>
    Public Sub Unprotect(Optional ByVal Password As Object = Nothing)
        PobjSheet.ProtectSheet(Nothing)
    End Sub
End Class

Public Class Range
    Private ReadOnly PobjSheet As Worksheet
    Private ReadOnly PintRow1, PintCol1, PintRow2, PintCol2 As Integer

    Friend Sub New(ByVal objSheet As Worksheet, ByVal intRow1 As Integer, ByVal intCol1 As Integer, ByVal intRow2 As Integer, ByVal intCol2 As Integer)
        PobjSheet = objSheet
        PintRow1 = Math.Min(intRow1, intRow2) : PintRow2 = Math.Max(intRow1, intRow2)
        PintCol1 = Math.Min(intCol1, intCol2) : PintCol2 = Math.Max(intCol1, intCol2)
    End Sub

    'Cells(行, 列) はこの範囲の左上から数えたセル、Columns("C:D") は列の範囲
    Default Public ReadOnly Property Item(ByVal RowIndex As Object, Optional ByVal ColumnIndex As Object = Nothing) As Range
        Get
            If TypeOf RowIndex Is String Then
                Dim strCols() As String = CStr(RowIndex).Split(":"c)
                Return New Range(PobjSheet, 1, F_列番号(strCols(0)), 65536, F_列番号(strCols(strCols.Length - 1)))
            End If
            Return _Default(RowIndex, ColumnIndex)
        End Get
    End Property

    Public Function _Default(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Range
        Return New Range(PobjSheet, PintRow1 + CInt(RowIndex) - 1, PintCol1 + CInt(ColumnIndex) - 1,
                                    PintRow1 + CInt(RowIndex) - 1, PintCol1 + CInt(ColumnIndex) - 1)
    End Function

    '"A1:AL11" または "A1" の A1 形式、またはセル(Range)2つで囲む範囲
    Public Function Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
        If TypeOf Cell1 Is String Then
            Dim strCells() As String = CStr(Cell1).Split(":"c)
            Dim intFrom() As Integer = F_セル(strCells(0)), intTo() As Integer = F_セル(strCells(strCells.Length - 1))
            Return New Range(PobjSheet, intFrom(0), intFrom(1), intTo(0), intTo(1))
        End If
        Dim objFrom As Range = CType(Cell1, Range), objTo As Range = CType(If(Cell2, Cell1), Range)
        Return New Range(PobjSheet, Math.Min(objFrom.PintRow1, objTo.PintRow1), Math.Min(objFrom.PintCol1, objTo.PintCol1),
                                    Math.Max(objFrom.PintRow2, objTo.PintRow2), Math.Max(objFrom.PintCol2, objTo.PintCol2))
    End Function

    Private Shared Function F_列番号(ByVal strCol As String) As Integer
        For Each chrCol As Char In strCol.ToUpper
            F_列番号 = F_列番号 * 26 + (Asc(chrCol) - Asc("A"c) + 1)
        Next
    End Function

    Private Shared Function F_セル(ByVal strCell As String) As Integer()
        Dim intPos As Integer = strCell.IndexOfAny("0123456789".ToCharArray)
        Return {CInt(strCell.Substring(intPos)), F_列番号(strCell.Substring(0, intPos))}
    End Function

    Public ReadOnly Property Row As Integer
        Get
            Return PintRow1
        End Get
    End Property

    '11 (xlCellTypeLastCell): 使われている最後の行のセル
    Public Function SpecialCells(ByVal Type As Integer) As Range
        ' The Type argument is ignored: this stub always returns column 1 of the last used row,
        ' while Excel's last cell also lies in the last used column.
        Dim intLast As Integer = PobjSheet.PobjSheet.LastRowNum + 1
        Return New Range(PobjSheet, intLast, 1, intLast, 1)
    End Function

    '取得は 1 から始まる 2 次元配列、設定は 2 次元配列(範囲の左上から)
    Public Property Value As Object
        Get
            ' Even a single cell yields a 1-based array here, whereas Excel returns a scalar for
            ' one cell; blank and formula cells stay Nothing, where Excel gives the formula's
            ' result.
            Dim objRet As Array = Array.CreateInstance(GetType(Object), {PintRow2 - PintRow1 + 1, PintCol2 - PintCol1 + 1}, {1, 1})
            For intRow As Integer = PintRow1 To PintRow2
                Dim objRow As IRow = PobjSheet.PobjSheet.GetRow(intRow - 1)
                For intCol As Integer = PintCol1 To PintCol2
                    Dim objCell As ICell = If(objRow Is Nothing, Nothing, objRow.GetCell(intCol - 1))
                    If objCell Is Nothing Then Continue For
                    Select Case objCell.CellType
                        Case CellType.Numeric : objRet.SetValue(objCell.NumericCellValue, intRow - PintRow1 + 1, intCol - PintCol1 + 1)
                        Case CellType.Boolean : objRet.SetValue(objCell.BooleanCellValue, intRow - PintRow1 + 1, intCol - PintCol1 + 1)
                        Case CellType.String : objRet.SetValue(objCell.StringCellValue, intRow - PintRow1 + 1, intCol - PintCol1 + 1)
                    End Select
                Next
            Next
            Return objRet
        End Get
        Set(value As Object)
            Dim objData As Array = value
            For intRow As Integer = 0 To Math.Min(objData.GetLength(0), PintRow2 - PintRow1 + 1) - 1
                Dim objRow As IRow = If(PobjSheet.PobjSheet.GetRow(PintRow1 - 1 + intRow), PobjSheet.PobjSheet.CreateRow(PintRow1 - 1 + intRow))
                For intCol As Integer = 0 To Math.Min(objData.GetLength(1), PintCol2 - PintCol1 + 1) - 1
                    Dim objValue As Object = objData.GetValue(objData.GetLowerBound(0) + intRow, objData.GetLowerBound(1) + intCol)
                    ' Every value is stored as text via CStr, so numbers and dates become string
                    ' cells, unlike Excel, which keeps their types.
                    If objValue IsNot Nothing Then objRow.CreateCell(PintCol1 - 1 + intCol).SetCellValue(CStr(objValue))
                Next
            Next
        End Set
    End Property

    '書式設定は受け付けるだけ
    Public Property NumberFormatLocal As Object
    Public Property HorizontalAlignment As Object
    Public ReadOnly Property Interior As New Interior
    Public ReadOnly Property Borders As New Borders

    Public ReadOnly Property EntireColumn As Range
        Get
            ' EntireColumn returns the same range here, while Excel widens it to whole columns.
            Return Me
        End Get
    End Property

    Public Sub AutoFit()
    End Sub

    Public Sub [Select]()
    End Sub
End Class

Public Class Interior
    Public Property ColorIndex As Object
End Class

Public Class Borders
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Border
        Get
            Return New Border
        End Get
    End Property
End Class

Public Class Border
    Public Property LineStyle As Object
    Public Property Weight As Object
    Public Property ColorIndex As Object
End Class
