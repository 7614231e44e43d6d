' Main form class portion that keeps public folder totals, change counters and the Excel file
' name, builds the designer controls and disposes of designer components.
Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm0000MAIN

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '==========================================================================================
    '　変数定義
    '==========================================================================================


    Public Pdbl合計ファイル数F As Double = 0 '対象フォルダに含まれるファイル数
    Public Pdbl合計ファイルサイズF As Double = 0 '対象フォルダに含まれるファイルの合計サイズ
    Public Plng変更数 As Long = 0            'データ変更数
    Public Plng変更数F As Long = 0            'データ変更数
    ''' <summary>
    ''' Set when the form instance is created, from PTstrAPPN plus ".xls", so "Tool" gives
    ''' "Tool.xls".
    ''' </summary>
    Public PstrExcelPath As String = PTstrAPPN & ".xls"
    Public Pshr処理 As Short = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on an explicit Dispose, and components is Nothing when no designer components
        ' were added.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always reached, so the base Form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
