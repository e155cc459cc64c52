''' <summary>
''' Drives the tpInjuk screen over two patients in wj and three bh records that Fill resets for each
''' test. One test enters a short chart number, searches, ticks a grid row and deletes it. The other
''' checks the messages shown when nothing is ticked and when no chart matches.
''' </summary>
Public Class InjukTests
    Private Shared Sub Fill()
        Sql("DELETE FROM cs2002.wj; DELETE FROM cs2002.bh;
INSERT INTO cs2002.wj (wj_auto, wj_chart, wj_suname) VALUES (1, '00000007', 'A'), (2, '00000008', 'B');
INSERT INTO cs2002.bh (bh_auto, bh_wjauto, bh_chart, bh_chymd, bh_yuhyung) VALUES (1, 1, '00000007', '20240101', '04'), (2, 1, '00000007', '20240301', '05'), (3, 2, '00000008', '20240101', '04');")
    End Sub

    <Fact>
    Public Sub ListsAChartAndDeletesTheTickedRows()
        Fill()
        Dim main = OpenMain("tpInjuk")
        Dim screen = main.User인적사항1, sheet = screen.sprSw.ActiveSheet
        screen.txtInjukChart.Text = "7"
        ' The Enter key, as the text box receives it.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(screen.txtInjukChart, {New KeyEventArgs(Keys.Enter)})
        ' Enter turns the typed 7 into the eight-digit chart 00000007.
        Assert.Equal("00000007", screen.txtInjukChart.Text)
        main.btnInjukSearch.PerformClick()
        Assert.Equal(2, sheet.RowCount)
        ' Row 1 holds chart 00000007's 20240301 record, with its date shown dashed.
        Assert.Equal({"A", "2024-03-01"}, {sheet.Cells(1, 3).Value, sheet.Cells(1, 5).Value})
        ' Ticking column 0 of row 1 marks bh_auto 2; bh_auto 1 of the same chart and bh_auto 3 of
        ' the other chart must survive.
        sheet.Cells(1, 0).Value = True
        main.btnInjukDelete.PerformClick()
        main.Close()

        Assert.Equal({1, 3}, Query(Of Integer)("SELECT bh_auto FROM cs2002.bh ORDER BY bh_auto"))
        Assert.Equal(1, sheet.RowCount)
    End Sub

    <Fact>
    Public Sub SaysWhenNothingIsFoundOrTicked()
        Fill()
        Dim main = OpenMain("tpInjuk")
        Dim screen = main.User인적사항1
        screen.txtInjukChart.Text = "00000007"
        main.btnInjukSearch.PerformClick()
        Assert.Equal({"삭제할 항목을 체크하세요."}, Answer(Sub() main.btnInjukDelete.PerformClick()))
        ' A delete with nothing ticked leaves all three bh rows.
        Assert.Equal(3, Query(Of Integer)("SELECT COUNT(*) FROM cs2002.bh").Single())

        screen.txtInjukChart.Text = "00000009"
        Assert.Equal({"적용일자 관련 정보가 존재하지 않습니다."}, Answer(Sub() main.btnInjukSearch.PerformClick()))
        ' A search with no match also clears the two rows the previous search left in the grid.
        Assert.Equal(0, screen.sprSw.ActiveSheet.RowCount)
        main.Close()
    End Sub
End Class
