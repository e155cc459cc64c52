' Searches log records within a chosen date range, optionally for one chart, and shows them in the
' sprLog grid; the export button saves that grid to Excel. The combo box text picks the source:
' the first-chart log, the progress-note log, or, for any other text, the nslogs table merged with
' every ns_bak_ table in the log database.
Imports cspModCommon
Imports cspModComSpread
Imports MySql.Data.MySqlClient

Public Class userLog
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        cmbGubun.SelectedIndex = 0
    End Sub


    Private Sub btnLogSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        sprLog.DataSource = Nothing
        sprLog.ActiveSheet.RowCount = 0
        Dim SD As DateTime = dtpSymd.Value
        Dim ED As DateTime = dtpEymd.Value
        Dim arrChart As String = txtChart.GetChart
        Dim dt As DataTable = Nothing
        Dim sql As String = String.Empty
        Select Case cmbGubun.Text
            Case "초진차트"
                ' Dates are formatted as yyyyMMdd, so the range is compared as strings and
                ' includes both ends; the chart filter is added only when GetChart returns a
                ' non-empty value.
                sql = $"
                SELECT * FROM firstchartlog
                WHERE fc_fymd >= '{SD:yyyyMMdd}'
                  AND fc_fymd <= '{ED:yyyyMMdd}'
                  {If(arrChart = "", "", $"AND fc_chart = '{MySqlHelper.EscapeString(arrChart)}'")}
                ORDER BY fc_logauto"
                dt = modCommon.My_SELECT(modCommon.myCon, sql, "cs2002")
            Case "경과기록"
                sql = $"
                SELECT * FROM progressnotelog
                WHERE prog_ymd >= '{SD:yyyyMMdd}'
                  AND prog_ymd <= '{ED:yyyyMMdd}'
                  {If(arrChart = "", "", $"AND prog_chart = '{MySqlHelper.EscapeString(arrChart)}'")}
                ORDER BY prog_logauto"
                dt = modCommon.My_SELECT(modCommon.myCon, sql, "cs2002")
            Case Else
                Dim arrTable As New List(Of String) From {"nslogs"}
                Dim arrNslogs As New List(Of pelnodexModels.Cs2002log.Nslogs)
                ' DATABASE() is the database the query is connected to, and that is the DBDir plus
                ' "log" database passed below.
                Dim sql1 As String = $"
SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES
WHERE TABLE_TYPE = 'BASE TABLE'
  AND TABLE_SCHEMA = DATABASE()
  AND TABLE_NAME LIKE 'ns_bak_%'"
                arrTable.AddRange(modCommon.DpQuery(Of String)(modCommon.myCon, sql1, Nothing, modCommon.WSREC.DBDir & "log"))
                For Each strTable As String In arrTable
                    sql = $"
                SELECT * FROM {strTable}
                WHERE ns_ymd >= '{SD:yyyyMMdd}'
                  AND ns_ymd <= '{ED:yyyyMMdd}'
                  {If(arrChart = "", "", $"AND ns_chart = '{MySqlHelper.EscapeString(arrChart)}'")}
                ORDER BY ns_logauto"
                    ' Only nslogs is read from the main database, and each backup table is read
                    ' from the log database.
                    Dim strDB As String = If(strTable = "nslogs", modCommon.WSREC.DBDir, $"{modCommon.WSREC.DBDir}log")
                    Dim lstNs As List(Of pelnodexModels.Cs2002log.Nslogs) = modCommon.DpQuery(Of pelnodexModels.Cs2002log.Nslogs)(modCommon.myCon, sql, Nothing, strDB)
                    arrNslogs.AddRange(lstNs)
                Next


                ' Each table comes back sorted by its own ns_logauto, so the merged list is sorted
                ' again by LogDate.
                arrNslogs = arrNslogs.OrderBy(Function(x) x.LogDate).ToList
                dt = arrNslogs.ToDataTable
        End Select

        ' An empty table is bound when no result was produced.
        sprLog.DataSource = If(dt IsNot Nothing, dt, New DataTable)
        modCommon.Msg("조회가 완료되었습니다.", MessageBoxButtons.OK, 1, "")
        dt = Nothing
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        modComSpread.SaveExcel("", sprLog, True)
    End Sub

End Class
