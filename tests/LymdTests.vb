''' <summary>
''' Drives the tpLymd page end to end: it seeds patients in wj and visit rows in the dd tables,
''' clicks search and then convert, and reads back wj_lymd. The first test takes visit rows from the
''' dd1 and dd3 tables. The second shows that a saup flag set before login makes the conversion read
''' table dd instead.
''' </summary>
Public Class LymdTests
    ' The unticked patient (00000003) keeps its empty date.
    <Fact>
    Public Sub ConvSetsTheNewestHistoryDateOfEveryBranch()
        ' Chart 00000001 has dd1 visits under saup 1 and 2, and it expects 20240310, the later of
        ' 20240105 and 20240310. So the newest date across branches wins.
        Sql("DELETE FROM cs2002.wj; DELETE FROM cs2002.doctor; DELETE FROM cs2002.dd1; DELETE FROM cs2002.dd2; DELETE FROM cs2002.dd3;
INSERT INTO cs2002.doctor (doctor_saup) VALUES ('1'), ('2');
INSERT INTO cs2002.wj (wj_chart, wj_suname, wj_lymd) VALUES ('00000001', 'A', ''), ('00000002', 'B', ''), ('00000003', 'D', ''), ('00000011', 'C', '20200101');
INSERT INTO cs2002.dd1 (dd_saup, dd_chart, dd_ymd) VALUES ('1', '00000001', '20240105'), ('2', '00000001', '20240310'), ('1', '00000011', '20250101');
INSERT INTO cs2002.dd3 (dd_saup, dd_chart, dd_ymd) VALUES ('1', '00000003', '20240101');")
        Dim main = OpenMain("tpLymd")
        Dim screen = main.User최종내원일변환1
        screen.btnSearch.PerformClick()
        Assert.Equal(3, screen.spr.ActiveSheet.RowCount)
        ' Column 0 holds the tick. Clearing it on the third listed row leaves that patient out of
        ' the conversion.
        screen.spr.ActiveSheet.Cells(2, 0).Value = False
        screen.btnConv.PerformClick()
        main.Close()

        ' Ordering by wj_chart lines the result up as 00000001, 00000002, 00000003, 00000011.
        Dim lymd = Query(Of String)("SELECT wj_lymd FROM cs2002.wj ORDER BY wj_chart")
        ' 00000011 keeps its 20200101 even though dd1 holds a later 20250101 visit for it.
        Assert.Equal({"20240310", "", "", "20200101"}, lymd)
    End Sub

    ' A branch with combined prescriptions (saup_ksetup11 'Y', read at login) keeps its history in dd.
    <Fact>
    Public Sub CombinedBranchReadsTableDd()
        Sql("DELETE FROM cs2002.wj; DELETE FROM cs2002.doctor; DELETE FROM cs2002.dd; DELETE FROM cs2002.dd1;
REPLACE INTO cs2002.saup VALUES ('1', '12345678', '엘라의원', 'Y');
INSERT INTO cs2002.doctor (doctor_saup) VALUES ('1'), ('2');
INSERT INTO cs2002.wj (wj_chart, wj_suname, wj_lymd) VALUES ('00000001', 'A', '');
INSERT INTO cs2002.dd (dd_saup, dd_chart, dd_ymd) VALUES ('1', '00000001', '20240601');
INSERT INTO cs2002.dd1 (dd_saup, dd_chart, dd_ymd) VALUES ('1', '00000001', '20240901'), ('2', '00000001', '20240310');")
        Try
            Login()
            Dim main = OpenMain("tpLymd")
            main.User최종내원일변환1.btnSearch.PerformClick()
            main.User최종내원일변환1.btnConv.PerformClick()
            main.Close()
            ' Only dd's 20240601 counts. The later 20240901 in dd1 is ignored while the flag is
            ' 'Y'.
            Assert.Equal("20240601", Query(Of String)("SELECT wj_lymd FROM cs2002.wj").Single())
        Finally
            ' Resets the flag and logs in again so later tests see the non-combined setting, even
            ' when an assertion above failed.
            Sql("REPLACE INTO cs2002.saup VALUES ('1', '12345678', '엘라의원', 'N')")
            Login()
        End Try
    End Sub
End Class
