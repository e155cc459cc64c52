''' <summary>
''' Drives the tpDanga conversion screen. Each test seeds ys code rows and jk price rows, sets
''' percentages, a code range or the all-codes filters and an optional date, then clicks btnDanga
''' through Run and compares the rows that Jk formats. The tests cover rounding, filtering by yakgu
''' and gasan, per-date conversion that adds a dated row, and input errors that must leave jk
''' unchanged.
''' </summary>
Public Class DangaTests
    ''' <summary>
    ''' Clicks btnDanga with focus on it and returns the texts Answer collects during the click,
    ''' which the success and error tests compare whole.
    ''' </summary>
    Private Shared Function Run(main As ellaRioMain) As List(Of String)
        main.btnDanga.Focus()
        Return Answer(Sub() main.btnDanga.PerformClick())
    End Function

    Private Shared Function Jk() As List(Of String)
        ' One line per jk row with code, date, jk_ildanga and jk_jbdanga joined by spaces, sorted
        ' so that fixed arrays can be compared.
        Return Query(Of String)("SELECT CONCAT_WS(' ', jk_code, jk_ymd, jk_ildanga, jk_jbdanga) FROM cs2002.jk ORDER BY 1")
    End Function

    <Fact>
    Public Sub RangeConvertsFeesTo3PlacesAndMaterialsToWholeUnitsHalfAwayFromZero()
        ' yakgu 1 and 2 rows take the second pair of percentages (80, 60), and yakgu 3 takes the
        ' first (90, 70). For example 1234.5678 × 80% = 987.65424 gives 987.654, and × 60% =
        ' 740.74068 gives 740.741.
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.jk;
INSERT INTO cs2002.ys (ys_code, ys_yakgu) VALUES ('00000001', '1'), ('00000002', '2'), ('00000003', '3'), ('00000012', '3');
INSERT INTO cs2002.jk (jk_code, jk_ymd, jk_bodanga, jk_ildanga, jk_jbdanga) VALUES ('00000001', '20240101', '1234.5678', '0', '0'),
('00000002', '20240101', '100', '0', '0'), ('00000003', '20240101', '12345', '0', '0'), ('00000012', '20240101', '12345', '0', '0')")
        Dim main = OpenMain("tpDanga"), s = main.User단가변환1
        s.txtIlban1.Text = "90" : s.txtIlban2.Text = "80" : s.txtJabo1.Text = "70" : s.txtJabo2.Text = "60"
        ' The range from 1 to 11 takes in the first three codes, so 00000012 keeps 0 0.
        TypeIn(s.txtFCode, "1") : TypeIn(s.txtLCode, "11")
        Assert.Equal({"단가변환이 완료되었습니다.!!"}, Run(main))
        ' The bar counts the three codes inside the range.
        Assert.Equal("3 / 3", main.barDanga.Text)
        main.Close()
        ' 12345 x 90% = 11110.5 -> 11111, x 70% = 8641.5 -> 8642
        Assert.Equal({"00000001 20240101 987.654 740.741", "00000002 20240101 80 60", "00000003 20240101 11111 8642", "00000012 20240101 0 0"}, Jk())
    End Sub

    ''' <summary>
    ''' ZZZ90001 has yakgu 3 and gasan 1 but is expected to stay unconverted in every case. opts(1)
    ''' keeps gasan 1 rows (00000001, 00000008) and opts(2) keeps gasan 2 rows (00000003). Any yakgu
    ''' other than 0 keeps only that yakgu.
    ''' </summary>
    <Theory>
    <InlineData("0 전체", 0, "00000001,00000003,00000008")>
    <InlineData("3 국산보험등제약", 0, "00000003")>
    <InlineData("0 전체", 1, "00000001,00000008")>
    <InlineData("1 수가", 1, "00000001")>
    <InlineData("0 전체", 2, "00000003")>
    Public Sub AllCodesFilteredByYakguAndGasan(yakgu As String, gasan As Integer, converted As String)
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.jk;
INSERT INTO cs2002.ys (ys_code, ys_yakgu) VALUES ('00000001', '1'), ('00000003', '3'), ('00000008', '8'), ('ZZZ90001', '3');
INSERT INTO cs2002.jk (jk_code, jk_ymd, jk_bodanga, jk_bogasan, jk_ildanga) VALUES ('00000001', '20240101', '10', '1', '0'),
('00000003', '20240101', '10', '2', '0'), ('00000008', '20240101', '10', '1', '0'), ('ZZZ90001', '20240101', '10', '1', '0')")
        Dim main = OpenMain("tpDanga"), s = main.User단가변환1
        ' Both percentages are 50, so 10 × 50% = 5 marks a converted row whichever field its yakgu
        ' uses, while untouched rows keep 0.
        s.txtIlban1.Text = "50" : s.txtIlban2.Text = "50"
        s.chkAll.Checked = True
        s.YakguCombo.EditValue = yakgu
        Dim opts = {s.optGasanAll, s.optGasan1, s.optGasan2}
        opts(gasan).Checked = True
        Run(main)
        main.Close()
        Assert.Equal(converted, String.Join(",", Query(Of String)("SELECT jk_code FROM cs2002.jk WHERE jk_ildanga = '5' ORDER BY 1")))
    End Sub

    <Fact>
    Public Sub PerDateConvertsEveryCodeAtTheDateAndTheNextLaterRow()
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.jk;
INSERT INTO cs2002.ys (ys_code, ys_yakgu) VALUES ('00000001', '3'), ('00000002', '3'), ('00000003', '3');
INSERT INTO cs2002.jk (jk_code, jk_ymd, jk_bodanga, jk_ildanga, jk_jbdanga) VALUES ('00000001', '20230101', '100', '1', '1'),
('00000001', '20240101', '200', '1', '1'), ('00000001', '20250101', '300', '1', '1'), ('00000002', '20230601', '100', '1', '1'),
('00000002', '20240601', '50', '1', '1'), ('00000002', '20260101', '70', '1', '1'), ('00000003', '20230101', '10', '1', '1')")
        Dim main = OpenMain("tpDanga"), s = main.User단가변환1
        s.txtIlban1.Text = "50" : s.txtJabo1.Text = "200"
        TypeIn(s.txtFCode, "1") : TypeIn(s.txtLCode, "3")
        s.DateFilterCheck.Checked = True
        ' Rows dated before 20240101 keep 1 1, the row at the date and the next later row convert,
        ' and rows past that stay. For 00000002 the copy takes 100 from its 20230601 row, giving
        ' 50 and 200 (txtJabo1 at 200%), and its 20240601 row gives 25 and 100.
        s.DatePicker.EditValue = New Date(2024, 1, 1)
        Run(main)
        main.Close()
        ' 00000001 has a row at the date; 00000002 and 00000003 get a copy dated 20240101 first.
        Assert.Equal({"00000001 20230101 1 1", "00000001 20240101 100 400", "00000001 20250101 150 600", "00000002 20230601 1 1", "00000002 20240101 50 200",
            "00000002 20240601 25 100", "00000002 20260101 1 1", "00000003 20230101 1 1", "00000003 20240101 5 20"}, Jk())
    End Sub

    ''' <summary>
    ''' The cases are a reversed code range 5 to 1, '9O' holding a letter O, neither price box
    ''' ticked, and a range 2–3 with no ys rows, tried with and without the date filter.
    ''' </summary>
    <Theory>
    <InlineData("5", "1", True, False, "100", "코드입력이 잘 못 되었습니다.!!")>
    <InlineData("1", "1", True, False, "9O", "일반단가 재료대 값을 입력해주세요.!! ※ (기본값 100) ※")>
    <InlineData("1", "1", False, False, "100", "일반단가나 자보단가 둘중 하나는 변환하여야 합니다.!!")>
    <InlineData("2", "3", True, False, "100", "변환할 약수가가 없습니다.!!")>
    <InlineData("2", "3", True, True, "100", "변환할 약수가가 없습니다.!!")>
    Public Sub ErrorsSaySoAndChangeNothing(f As String, l As String, prices As Boolean, perDate As Boolean, ilban1 As String, message As String)
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.jk;
INSERT INTO cs2002.ys (ys_code, ys_yakgu) VALUES ('00000001', '3');
INSERT INTO cs2002.jk (jk_code, jk_ymd, jk_bodanga, jk_ildanga, jk_jbdanga) VALUES ('00000001', '20240101', '10', '0', '0')")
        Dim main = OpenMain("tpDanga"), s = main.User단가변환1
        s.txtIlban1.Text = ilban1
        TypeIn(s.txtFCode, f) : TypeIn(s.txtLCode, l)
        s.chkIlDanga.Checked = prices : s.chkJbDanga.Checked = prices
        s.DateFilterCheck.Checked = perDate
        Assert.Equal({message}, Run(main))
        main.Close()
        ' The seeded row must still read 0 0, so each check has to stop before any update.
        Assert.Equal({"00000001 20240101 0 0"}, Jk())
    End Sub
End Class
