Imports System.IO
Imports System.Reflection

''' <summary>
''' Each test seeds log tables, searches the tpLog screen for 3/1 to 3/3/2024 with a cmbGubun index
''' and a chart, and reads the grid's last column.
''' </summary>
Public Class LogTests
    ''' <summary>
    ''' Asserts that the search ends with exactly one completion message, so callers only need the
    ''' returned screen.
    ''' </summary>
    Private Function Search(gubun As Integer, chart As String) As userLog
        Dim main = OpenMain("tpLog")
        Dim screen = main.UserLog1
        screen.dtpSymd.Value = #3/1/2024#
        screen.dtpEymd.Value = #3/3/2024#
        screen.txtChart.Text = chart
        screen.cmbGubun.SelectedIndex = gubun
        Assert.Equal({"조회가 완료되었습니다."}, Answer(Sub() screen.btnSearch.PerformClick()))
        Return screen
    End Function

    Private Function LastColumn(screen As userLog) As String()
        Dim sheet = screen.sprLog.ActiveSheet
        ' CStr of each row's last cell, which holds the memo texts the assertions compare.
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) CStr(sheet.Cells(r, sheet.ColumnCount - 1).Value)).ToArray()
    End Function

    ' A backup table of the same name in another database (test) is not read.
    <Fact>
    Public Sub NursingLogsMergeBackupTablesByLogDate()
        Sql("DELETE FROM cs2002.nslogs; DROP TABLE IF EXISTS cs2002log.ns_bak_t, test.ns_bak_t; CREATE TABLE cs2002log.ns_bak_t LIKE cs2002.nslogs; CREATE TABLE test.ns_bak_t LIKE cs2002.nslogs;
INSERT INTO cs2002.nslogs (ns_logdate, ns_ymd, ns_chart, ns_memo) VALUES ('2024-03-02 10:00', '20240302', '00000001', 'n2'),
 ('2024-03-01 08:00', '20240229', '00000001', 'early'), ('2024-03-01 09:00', '20240301', '00000002', 'other');
INSERT INTO cs2002log.ns_bak_t (ns_logdate, ns_ymd, ns_chart, ns_memo) VALUES ('2024-03-03 12:00', '20240303', '00000001', 'b3'),
 ('2024-03-01 12:00', '20240301', '00000001', 'b1'), ('2024-03-04 12:00', '20240304', '00000001', 'late');")
        Try
            Dim screen = Search(0, "1")
            ' 'early' is left out although its ns_logdate is 3/1, because its ns_ymd is 20240229.
            ' 'late' lies past 3/3 and 'other' belongs to chart 00000002, which leaves b1, n2, b3
            ' from both tables in date order.
            Assert.Equal({"b1", "n2", "b3"}, LastColumn(screen))
            screen.ParentForm.Close()
        Finally
            ' Drops both backup tables even when an assertion fails, so later tests do not read
            ' them.
            Sql("DROP TABLE cs2002log.ns_bak_t, test.ns_bak_t")
        End Try
    End Sub

    <Theory>
    <InlineData(1, "1", "p1,p3")>
    <InlineData(2, "1", "f1,f3")>
    <InlineData(2, "", "f1,f3,f2")>
    Public Sub ProgressAndFirstChartLogsByDateAndChart(gubun As Integer, chart As String, expected As String)
        Sql("DELETE FROM cs2002.progressnotelog; DELETE FROM cs2002.firstchartlog;
INSERT INTO cs2002.progressnotelog (prog_ymd, prog_chart, prog_memo) VALUES ('20240229', '00000001', 'early'), ('20240301', '00000001', 'p1'),
 ('20240303', '00000001', 'p3'), ('20240304', '00000001', 'late'), ('20240302', '00000002', 'p2');
INSERT INTO cs2002.firstchartlog (fc_fymd, fc_chart, fc_memo) SELECT prog_ymd, prog_chart, REPLACE(prog_memo, 'p', 'f') FROM cs2002.progressnotelog ORDER BY prog_logauto;")
        Dim screen = Search(gubun, chart)
        ' With no chart, chart 00000002's f2 comes after chart 00000001's rows although its date
        ' lies between them.
        Assert.Equal(expected.Split(","c), LastColumn(screen))
        screen.ParentForm.Close()
    End Sub

    <Fact>
    Public Sub ExcelSaveWritesTheGridThroughTheSaveDialog()
        Sql("DELETE FROM cs2002.nslogs; INSERT INTO cs2002.nslogs (ns_logdate, ns_ymd, ns_chart, ns_memo) VALUES ('2024-03-02 10:00', '20240302', '00000001', 'n2');")
        Dim screen = Search(0, "")
        ' A fresh Guid per run keeps temp file names from colliding.
        Dim name = Path.Combine(Path.GetTempPath(), $"log{Guid.NewGuid():N}.xlsx")
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' The user types the file name into Mono's save dialog and presses its save button.
        Dim texts = Answer(Sub() screen.btnExcel.PerformClick(),
                           Sub(f)
                               If f.GetType().Name <> "DialogForm" Then Exit Sub
                               ' The dialog form's private owner field holds the FileDialog, whose
                               ' private combo box and button take the name and the click.
                               Dim dlg = f.GetType().GetField("owner", flags).GetValue(f)
                               CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dlg), ComboBox).Text = name
                               CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dlg), Button).PerformClick()
                           End Sub)
        screen.ParentForm.Close()

        Assert.Equal({"엑셀 저장이 완료되었습니다."}, texts)
        ' MiniExcel keys each row by column letter. Row 0 is the header, so row 1 holds the one
        ' log, with its memo in F and its chart in D.
        Dim rows = MiniExcelLibs.MiniExcel.Query(name).Cast(Of IDictionary(Of String, Object)).ToList()
        ' The file is deleted before the assertions, so a failed check leaves no file behind.
        File.Delete(name)
        Assert.Equal({"Memo", "n2"}, rows.Select(Function(r) CStr(r("F"))))
        Assert.Equal("00000001", rows(1)("D"))
    End Sub
End Class
