' Lists the bh records joined to their wj entry for one chart number in the sprSw grid, and
' deletes the rows the user ticks. Each grid row keeps its bh_auto key in the "auto" column.
' Delete reads those keys back from the checked rows, removes them with one statement, then calls
' ListLoad again.
Imports cspModCommon

Public Class User인적사항

    Friend Sub ListLoad()

        ' The trimmed chart text is escaped before it is placed inside the quoted literal of the
        ' query.
        Dim injukChart = MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtInjukChart.Text))
        Dim query = String.Format(" 
SELECT bh_auto, bh_chart, bh_yuhyung, bh_piboname, bh_chymd, wj_suname, wj_tel, wj_fymd, wj_lymd 
FROM bh, wj 
WHERE wj_auto = bh_wjauto 
AND bh_chart = '{0}' ", injukChart)

        Dim myReader = modCommon.MyReader(myCon, query, WSREC.DBDir)

        With sprSw.ActiveSheet

            ' Clearing the rows first means a search with no match leaves the grid empty.
            .RowCount = 0

            .ColumnHeader.Columns(5).Label = "적용일자"


            If myReader.HasRows Then


                Dim iRow% = 0

                Do While myReader.Read

                    .RowCount += 1

                    .Cells(iRow, .Columns("차트번호").Index).Value = Trim(myReader("bh_chart") & "")
                    .Cells(iRow, .Columns("유형").Index).Value = Trim(myReader("bh_yuhyung") & "")
                    .Cells(iRow, .Columns("수진자명").Index).Value = Trim(myReader("wj_suname") & "")
                    .Cells(iRow, .Columns("피보험자").Index).Value = Trim(myReader("bh_piboname") & "")
                    ' Val of an empty field is 0, which formats as "0000-00-00"; an eight-digit
                    ' value is split 4-2-2 with dashes.
                    .Cells(iRow, .Columns("적용일자").Index).Value = Format(Val(Trim(myReader("bh_chymd") & "")), "0000-00-00")
                    .Cells(iRow, .Columns("전화번호").Index).Value = Trim(myReader("wj_tel") & "")
                    .Cells(iRow, .Columns("최초내원일").Index).Value = Format(Val(Trim(myReader("wj_fymd") & "")), "0000-00-00")
                    .Cells(iRow, .Columns("최종내원일").Index).Value = Format(Val(Trim(myReader("wj_lymd") & "")), "0000-00-00")

                    ' Delete reads this key back to identify the row.
                    .Cells(iRow, .Columns("auto").Index).Value = Trim(myReader("bh_auto") & "")

                    iRow += 1
                Loop

            Else
                Msg("적용일자 관련 정보가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            End If
        End With

        ' The reader is closed whether or not rows were found.
        myReader.Close()
        myReader.Dispose()

    End Sub

    Friend Sub Delete()
        Dim sht = sprSw.Sheets(0)

        Dim bhAutoList As New List(Of String)
        With sht
            For i As Int32 = 0 To .RowCount - 1
                If Not .Cells(i, .Columns("C").Index).Value Then Continue For

                ' A non-numeric or empty key gives 0 and is skipped, so the IN list holds only
                ' positive integers.
                Dim bhAuto = CInt(Val(.Cells(i, .Columns("auto").Index).Value))
                If bhAuto <= 0 Then Continue For
                bhAutoList.Add(CStr(bhAuto))
            Next
        End With

        ' With nothing checked, nothing is deleted and the grid is not reloaded.
        If bhAutoList.Count = 0 Then
            Msg("삭제할 항목을 체크하세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        BhDelete(bhAutoList)
        ListLoad()
    End Sub

    Private Sub BhDelete(bhAutoList As List(Of String))
        Dim query = String.Format("
DELETE FROM bh
WHERE bh_auto IN ({0})", Join(bhAutoList.ToArray, ","))
        My_EXECUTE(myCon, query, WSREC.DBDir)
    End Sub

    Private Sub txtInjukChart_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInjukChart.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not txtInjukChart.Text = "" AndAlso IsNumeric(txtInjukChart.Text) Then
                ' Pads numeric input to eight digits: 123 becomes 00000123; non-numeric text is
                ' left as typed.
                txtInjukChart.Text = Format(Val(txtInjukChart.Text), "00000000")
            End If
        End If
    End Sub

End Class
