' Lists charts that have a given form code in emrchartforms and lets the user copy selected ones
' into piinformation. ListLoad reads the form rows, pulls enctype and jumin for each chart from
' the wj table, and adds facility data from WKSREC. It shows one row per chart whose jumin is not
' yet in piinformation and keeps the full infoRecord in that row's first-column Tag. btnConv_Click
' reads the Tags of checked rows, writes them with a single multi-row REPLACE, then reloads the
' list so converted charts drop out.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports cspModCommon
Imports cspModComSpread

Public Class userPiinfo
    ''' <summary>
    ''' Carries one chart's values from the query in ListLoad, through the cell Tag, to the insert
    ''' in btnConv_Click.
    ''' </summary>
    Private Structure infoRecord
        Public Saup As String
        Public Chart As String
        Public Suname As String
        Public Ymd As String
        Public mrfName As String
        Public username As String
        Public indate As String
        Public yoyangkiho As String
        Public hosname As String
        Public encType As String
        Public jumin As String
    End Structure

    Private Sub txtMrfCode_Leave(sender As Object, e As EventArgs) Handles txtMrfCode.Leave
        Dim sCode As String = txtMrfCode.Text?.Trim()

        txtMrfCode.Text = sFormat(sCode, "0000000000")
    End Sub

    Private Sub txtMrfCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMrfCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moving focus raises txtMrfCode.Leave first, so the code is reformatted before the
            ' button is pressed.
            btnSelect.Focus()
        End If
    End Sub

    Private Sub spr_CellClick(sender As Object, e As CellClickEventArgs) Handles spr.CellClick
        If e.ColumnHeader Then
            ' Only a click on the header of column 0 is passed to CheckAll_SpreadHeader.
            If e.Column = 0 Then
                Call CheckAll_SpreadHeader(spr, e)
            End If
        End If
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Call ListLoad()
    End Sub

    Private Function SqlText(value As String) As String
        ' Joining with "" turns Nothing into an empty string before escaping; every value put into
        ' SQL here goes through this.
        Return MySqlHelper.EscapeString("" & value)
    End Function

    Private Sub ListLoad()
        ' The grid is cleared first, so an empty code or an empty result leaves no stale rows.
        spr.Sheets(0).RowCount = 0

        Dim mrfCode As String = txtMrfCode.Text?.Trim()

        If mrfCode = "" Then
            Msg("서식코드를 입력하세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        ' The subquery joins enctype and jumin from the first wj row of the chart into one
        ' "enctype|jumin" string. Sorting by chart keeps each chart's rows next to each other,
        ' which the chartBuf check below relies on.
        Dim sSql As String = $"
SELECT ecf_saup, ecf_chart, ecf_suname, ecf_ymd, ecf_mrfname, ecf_insertdate, ecf_username,
       (SELECT CONCAT(IFNULL(wj_enctype, ''),'|', IFNULL(wj_jumin, '')) FROM {WSREC.DBDir}.wj WHERE wj_chart = ecf_chart LIMIT 1) wjdata
FROM emrchartforms
WHERE ecf_mrfcode = '{SqlText(mrfCode)}'
ORDER BY ecf_chart, ecf_ymd "

        Dim dt As DataTable = My_SELECT(myCon, sSql, "emr")
        If dt.Rows.Count > 0 Then
            Dim chartBuf As String = ""
            Dim iRow As Integer = -1

            With spr.Sheets(0)
                .RowCount = dt.Rows.Count
                For Each dr As DataRow In dt.Rows
                    Dim piInfo As New infoRecord
                    piInfo.Saup = Trim("" & dr("ecf_saup"))
                    piInfo.Chart = Trim("" & dr("ecf_chart"))
                    piInfo.Suname = Trim("" & dr("ecf_suname"))
                    piInfo.Ymd = Trim("" & dr("ecf_ymd"))
                    piInfo.mrfName = Trim("" & dr("ecf_mrfname"))
                    piInfo.username = Trim("" & dr("ecf_username"))
                    piInfo.indate = Trim("" & dr("ecf_insertdate"))
                    Dim wjdata() = Split(Trim("" & dr("wjdata")), "|")
                    ' With no wj row the subquery yields NULL, the split gives one part, and
                    ' encType and jumin stay unset, so the chart is not listed below.
                    If wjdata.Length = 2 Then
                        piInfo.encType = wjdata(0)
                        piInfo.jumin = wjdata(1)
                    End If
                    ' Saup's numeric value is the WKSREC index; an empty Saup gives Val 0.
                    piInfo.yoyangkiho = WKSREC(CInt(Val(piInfo.Saup))).Yoyangno
                    piInfo.hosname = WKSREC(CInt(Val(piInfo.Saup))).SangHo

                    ' Only the first row of each chart, the one with the earliest ymd, is checked.
                    ' If that row is skipped, the chart's later rows are skipped too.
                    If chartBuf <> piInfo.Chart Then
                        chartBuf = piInfo.Chart
                        ' Each new chart runs its own piinformation query.
                        If piInfo.jumin <> "" AndAlso Not piInfoExists(piInfo.jumin) Then
                            iRow = iRow + 1
                            .Cells(iRow, 0).Tag = piInfo
                            .Cells(iRow, .Columns("차트번호").Index).Value = piInfo.Chart
                            .Cells(iRow, .Columns("수진자명").Index).Value = piInfo.Suname
                            .Cells(iRow, .Columns("서식명").Index).Value = piInfo.mrfName
                            .Cells(iRow, .Columns("작성일").Index).Value = getDate(piInfo.Ymd, DateTime.MinValue).ToString("yyyy-MM-dd")
                        End If
                    End If
                Next

                ' Trims the rows sized earlier to the rows actually filled. For example, 10
                ' results with 3 charts listed give last row 2 and RowCount 3; with none listed,
                ' the result is 0.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If

        dt.Dispose()
    End Sub

    Private Function piInfoExists(Jumin As String) As Boolean
        Dim sSql As String = $"
SELECT 1 FROM piinformation
WHERE pi_jumin = '{SqlText(Jumin)}'"

        Dim dt As DataTable = My_SELECT(myCon, sSql, WSREC.DBDir)
        piInfoExists = dt.Rows.Count > 0

        dt.Dispose()
    End Function

    Private Sub btnConv_Click(sender As Object, e As EventArgs) Handles btnConv.Click
        With spr.Sheets(0)
            Dim sqlList As New List(Of String)

            For j As Integer = 0 To .RowCount - 1
                If .Cells(j, .Columns("C").Index).Value = False Then Continue For

                Dim pi = CType(.Cells(j, 0).Tag, infoRecord)

                ' The values must follow the column order in the statement below. Relationship is
                ' fixed to '본인', both chk flags are 'T', and sign, form and xml are NULL.
                sqlList.Add($"
(
'{SqlText(pi.Saup)}', '{SqlText(pi.yoyangkiho)}', '{SqlText(pi.jumin)}', '{SqlText(pi.Ymd)}', '{SqlText(pi.Suname)}',
'본인', '{SqlText(pi.username)}', '{SqlText(pi.indate)}', NULL, '{SqlText(pi.hosname)}',
'', '', '', '', '',
'T', 'T', NULL, NULL, '{SqlText(pi.encType)}'
)")
            Next

            If sqlList.Count = 0 Then Exit Sub

            Dim sSql As String = "
REPLACE INTO piinformation(
pi_saup, pi_yoyangkiho, pi_jumin, pi_ymd, pi_suname,
pi_relationship, pi_username, pi_indate, pi_sign, pi_hospital,
pi_etc1, pi_etc2, pi_etc3, pi_etc4, pi_etc5,
pi_chk1, pi_chk2, pi_form, pi_xml, pi_enctype
) VALUES "

            sSql += Join(sqlList.ToArray, ",")

            Call My_EXECUTE(myCon, sSql, WSREC.DBDir)

            Call Msg("변환이 완료되었습니다.", MessageBoxButtons.OK, 1, "")

            ' Reloading hides charts whose jumin now exists in piinformation.
            ListLoad()
        End With
    End Sub

End Class
