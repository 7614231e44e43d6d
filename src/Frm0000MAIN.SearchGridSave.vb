' Writes one edited row of the file search grid back to the file it describes on disk. The grid
' row's folder and current-name cells locate the matching DTFile row in the shared dataset, and
' that row's values, not the grid cells, are what get written. The edited column index picks the
' action: columns 8 to 16 rewrite summary properties through DSOFile, 5 to 7 set file times, and 2
' or 3 rename the file and update the row. A read-only file is made writable only while the
' property and time writes run. Any caught error shows a message and cancels the row's pending
' edits.
Option Explicit ON

Imports System.IO

Partial Public Class Frm0000MAIN

    Private Function F_検索グリッド_SAVE(ByVal intCol As Integer, _
                                         ByVal intRow As Integer) As Boolean

        Dim objDSOpr As New DSOFile.OleDocumentProperties
        Dim DRTarget As DS0000.DTFileRow
        Dim strPath As String
        Dim WriteBlock As Boolean = False

        S_ラベル_Disp("プロパティ編集中")
        ' Paired with ResumeLayout in Finally, so the grid resumes layout even when a step throws.
        Me.Dgvファイル検索.SuspendLayout()

        Dim DR As DataGridViewRow
        DR = Me.Dgvファイル検索.Rows(intRow)
        DRTarget = Nothing

        Try

            ' 表示名からの検索
            '-------------------
            Dim DRsTarget() As DS0000.DTFileRow
            ' F_SQL_STR escapes the filter values, so quotes in folder or file names do not break
            ' the filter expression.
            DRsTarget = Mod0000.DSS.DTFile.Select("_00_フォルダ='" & Mod0000.F_SQL_STR(DR.Cells(0).Value) _
                                         & "' and _01_現在の名前='" & Mod0000.F_SQL_STR(DR.Cells(1).Value) & "'")
            If DRsTarget.Length > 0 Then
                Dim DRTtmp As DS0000.DTFileRow
                For Each DRTtmp In DRsTarget
                    ' DataTable.Select compares strings by the table's CaseSensitive setting, so
                    ' this exact Equals check keeps only a row whose folder and name match with
                    ' the same case.
                    If (DRTtmp._00_フォルダ.Equals(DR.Cells(0).Value)) And (DRTtmp._01_現在の名前.Equals(DR.Cells(1).Value)) Then
                        DRTarget = DRTtmp : Exit For
                    End If
                Next
            End If


            ' The folder value is joined directly to the name with no separator added, so it is
            ' expected to end with one.
            strPath = DRTarget(0) + DRTarget(1)
            If File.Exists(strPath) Then

                Dim FA As FileAttributes = System.IO.File.GetAttributes(strPath)

                If (FA And FileAttributes.ReadOnly) > 0 Then
                    ' Xor clears ReadOnly only because the check above proved that bit set.
                    ' WriteBlock records that it must be put back, here or in Finally.
                    System.IO.File.SetAttributes(strPath, FA Xor FileAttributes.ReadOnly)
                    WriteBlock = True
                End If

                ' An edit to any column in this range writes all nine properties from the row, so
                ' every summary field is saved again, not just the edited one.
                If intCol >= 8 And intCol <= 16 Then
                    With objDSOpr
                        .Open(strPath, False)
                        .SummaryProperties.Title = ZCVALOPE.V_ToStr(DRTarget(8), False)
                        .SummaryProperties.Subject = ZCVALOPE.V_ToStr(DRTarget(9), False)
                        .SummaryProperties.Category = ZCVALOPE.V_ToStr(DRTarget(10), False)
                        .SummaryProperties.Author = ZCVALOPE.V_ToStr(DRTarget(11), False)
                        .SummaryProperties.Keywords = ZCVALOPE.V_ToStr(DRTarget(12), False)
                        .SummaryProperties.Comments = ZCVALOPE.V_ToStr(DRTarget(13), False)
                        .SummaryProperties.Company = ZCVALOPE.V_ToStr(DRTarget(14), False)
                        .SummaryProperties.LastSavedBy = ZCVALOPE.V_ToStr(DRTarget(15), False)
                        .SummaryProperties.Manager = ZCVALOPE.V_ToStr(DRTarget(16), False)
                        .Save()
                        .Close(False)
                    End With
                End If

                ' The grid column index is reused as the DTFile column index, so the time columns
                ' sit at the same positions in both.
                If intCol = 5 Then
                    File.SetCreationTime(strPath, DRTarget(intCol))
                End If

                If intCol = 6 Then
                    File.SetLastWriteTime(strPath, DRTarget(intCol))
                End If

                If intCol = 7 Then
                    File.SetLastAccessTime(strPath, DRTarget(intCol))
                End If

                '---------------------------------------(→１）
                If WriteBlock = True Then
                    ' Read-only is put back before the rename, so the renamed file keeps the
                    ' attribute.
                    System.IO.File.SetAttributes(strPath, System.IO.File.GetAttributes(strPath) Or FileAttributes.ReadOnly)
                    WriteBlock = False
                End If

                ' For example, folder "C:\docs\", column 2 "report" and column 3 " txt " move the
                ' file to "C:\docs\report.txt", after which column 1 becomes "report.txt" and
                ' column 3 becomes "txt".
                If intCol = 2 Or intCol = 3 Then
                    System.IO.File.Move(strPath, DRTarget(0) _
                                               + DRTarget(2) _
                                               + "." _
                                               + IIf(DRTarget(3).ToString.Trim = String.Empty, String.Empty, DRTarget(3).ToString.Trim) _
                                               )


                    DRTarget(1) = DRTarget(2) _
                                  + IIf(DRTarget(3).ToString.Trim = String.Empty, String.Empty, "." + DRTarget(3).ToString.Trim)

                    DRTarget(3) = IIf(DRTarget(3).ToString.Trim = String.Empty, String.Empty, DRTarget(3).ToString.Trim)

                End If

            End If

            ' Exit Try still runs Finally. True is set only here, so any caught exception leaves
            ' the function returning False.
            F_検索グリッド_SAVE = True
            Exit Try

        Catch eIO As System.IO.IOException
            ZCMESSAGE.M_Msg("Eその他", eIO.Message, "")
            DRTarget.CancelEdit()

        Catch eDATA As System.Data.ConstraintException
            ZCMESSAGE.M_Msg("Eその他", eDATA.Message, "")
            DRTarget.CancelEdit()

        Catch eRANGE As System.ArgumentOutOfRangeException
            ZCMESSAGE.M_Msg("Eその他", eRANGE.Message, "")
            DRTarget.CancelEdit()
        Catch eCOM As System.Runtime.InteropServices.COMException
            ' A COM error from DSOFile is reported with a fixed message saying this file's summary
            ' properties cannot be edited, in place of the exception text.
            ZCMESSAGE.M_Msg("Eその他", "このファイルの概要プロパティは編集できません。", "")
            DRTarget.CancelEdit()
        Catch ex As Exception
            ZCMESSAGE.M_Msg("Cその他", ex.Message, System.Reflection.MethodBase.GetCurrentMethod.Name)
            DRTarget.CancelEdit()
            F_検索グリッド_SAVE = False
        Finally

            objDSOpr.Close(False)
            ' A write that failed above left the file writable, so read-only is put back here.
            If WriteBlock = True Then System.IO.File.SetAttributes(strPath, System.IO.File.GetAttributes(strPath) Or FileAttributes.ReadOnly)

            Me.Dgvファイル検索.ResumeLayout()
            S_ラベル_Disp("")
        End Try


    End Function

End Class
