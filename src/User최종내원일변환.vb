' Fills in the last-visit date for patients who have none, by reading each patient's newest date
' from their treatment history. A search loads every patient with an empty last-visit date into
' the grid, sorted by chart number, and all rows start checked. Conversion then walks the grid
' rows. For each checked row, it collects the newest history date across every business unit found
' in the doctor table, writes that date back, and shows it in the grid. LoadList must run first,
' because Conv reads each row's patient model from the first cell's Tag.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports cspModCommon
Imports cspModComSpread

Public Class User최종내원일변환
#Region "Spread"

    Private ReadOnly Property Sv As SheetView
        Get
            Return spr.Sheets(0)
        End Get
    End Property

#End Region

#Region "Load & Display"
    Private Sub LoadList()
        Dim wjs As List(Of WjModel) = WjData.GetList(Nothing, "wj_auto, wj_chart, wj_suname, wj_sex, wj_birthday, wj_lymd", "AND wj_lymd = ''", False)

        Sv.RowCount = 0
        Sv.RowCount = wjs.Count

        Dim i As Integer
        ' The row index counts the sorted order, so each grid row matches its patient in
        ' chart-number order.
        For Each wj In wjs.OrderBy(Function(x) x.chart)
            CellX(Sv, i, 0).Tag = wj
            CellX(Sv, i, "C").Value = True
            CellX(Sv, i, "차트번호").Value = wj.chart
            CellX(Sv, i, "수진자명").Value = wj.suname
            CellX(Sv, i, "성").Value = wj.sex
            ' Age is worked out from today's date, so the same birthday can show a different age
            ' on a later search.
            CellX(Sv, i, "나이").Value = modCommon.AgeCalculate2(Now.ToString("yyyyMMdd"), wj.birthday)
            CellX(Sv, i, "최종내원일").Value = wj.lymd
            i += 1
        Next
    End Sub
#End Region

#Region "Convert"
    Private Function GetSaups() As String()
        Dim ds As List(Of DoctorModel) = DoctorData.GetList("doctor_saup", "GROUP BY doctor_saup")
        ' The GROUP BY makes one row per business unit, so each unit's history is searched only
        ' once per patient.
        Return ds.Select(Function(x) x.saup).OrderBy(Function(x) x).ToArray
    End Function

    Private Function GetLymd(chart As String) As String
        Dim ds As String() = GetSaups()

        Dim lymd As String = Nothing
        For Each saup In ds
            Dim clymd = GetLymdByHistory(saup, chart)
            ' lymd starts as Nothing, which VB treats as equal to "", so the first unit's date is
            ' always taken. After that, a later date replaces it only when it compares greater as
            ' a string. A Nothing result from a unit compares as "" and never replaces a date
            ' already found.
            If lymd = "" OrElse clymd > lymd Then
                lymd = clymd
            End If
        Next

        Return lymd
    End Function

    Private Function GetLymdByHistory(saup As String, chart As String) As String
        Dim 통합처방 As Boolean

        통합처방 = WKSREC(Val(saup)).kSetup11 = "Y"

        Dim table As String = HistoryTableNameSeek(chart, 통합처방)
        ' If the patient's history table doesn't exist, Nothing is returned, so that unit adds no
        ' date.
        If TableExists(WSREC.DBDir, table) = False Then Return Nothing

        Dim SQL As String
        SQL = $"
SELECT DISTINCT(dd_ymd) lymd FROM {table}
WHERE dd_saup = '{MySqlHelper.EscapeString(saup & "")}'
AND dd_chart = '{MySqlHelper.EscapeString(chart & "")}'
ORDER BY dd_ymd DESC
LIMIT 1"

        Using Rs As MySql.Data.MySqlClient.MySqlDataReader = MyReader(myCon, SQL, WSREC.DBDir)
            If Rs.Read = False Then Return Nothing
            Return Trim(Rs.Item("lymd") & "")
        End Using
    End Function

    Private Function UpdateLymdToWj(chart As String,
                                    lymd As String) As String
        ' With no history date found, nothing is written, and the grid cell is left as it was.
        If lymd = "" Then Return False

        Dim SQL As String
        SQL = $"
UPDATE wj SET
  wj_lymd = '{MySqlHelper.EscapeString(lymd)}'
WHERE wj_chart = '{MySqlHelper.EscapeString(chart & "")}'
AND wj_lymd = ''"
        My_EXECUTE(myCon, SQL, WSREC.DBDir)

        Return True
    End Function

    Private Sub Conv()
        Using csb As New csBar("최종내원일 변환 중...")
            csb.Show()

            For r As Integer = 0 To Sv.RowCount - 1
                Dim wj As WjModel = Sv.Cells(r, 0).Tag

                ' Rows whose patient key is 0, and rows the user unchecked, are skipped.
                If wj.auto = 0 OrElse CellX(Sv, r, "C").Value = False Then
                    Continue For
                End If

                csb.Progress(r + 1, Sv.RowCount, $"{wj.suname}({wj.chart})", True)

                Dim lymd As String = GetLymd(wj.chart)
                If UpdateLymdToWj(wj.chart, lymd) Then
                    ' The grid scrolls so the row being processed stays in view about five rows
                    ' below the top.
                    spr.SetViewportTopRow(0, r - 5)
                    CellX(Sv, r, "최종내원일").Value = lymd
                End If
            Next
        End Using
    End Sub
#End Region

#Region "Events"
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        LoadList()
    End Sub

    Private Sub btnConv_Click(sender As Object, e As EventArgs) Handles btnConv.Click
        Conv()
    End Sub
#End Region
End Class
