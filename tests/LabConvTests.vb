''' <summary>
''' Tests the tpLab conversion, which copies gubun 03 rows of each month's ch table into a matching
''' la table, takes units and ranges from kgs and sets flags in gd03. Fill seeds March 2024, and Run
''' sets the range and the complete option, clicks btnLab and returns the collected texts. The tests
''' check the row mapping, what complete writes back, the walk over months, and the refusal of a
''' reversed range.
''' </summary>
Public Class LabConvTests
    ''' <summary>
    ''' Shared by the ch inserts, so that Fill's value tuples line up by position.
    ''' </summary>
    Private Const Cols As String = "(ch_auto, ch_gdauto, ch_saup, ch_weibgu, ch_chart, ch_yuhyung, ch_jinchal, ch_ymd, ch_gubun, ch_sebugubun, ch_dup1, ch_dup, ch_yscode, ch_subcode, ch_myung, ch_submyung, ch_jungsang, ch_mcodegubun)"

    ''' <summary>Fills ch202403 (a key group: dup 1 and 2, a J row; a row of another gubun), kgs and gd03.</summary>
    Private Sub Fill()
        ' la202403 is dropped but not created, so the conversion itself has to create it.
        Sql($"DROP TABLE IF EXISTS cs2002.ch202403, cs2002.la202403; CREATE TABLE cs2002.ch202403 LIKE support.ch;
INSERT INTO cs2002.ch202403 {Cols} VALUES
 (11, 5, '1', '1', '00000001', '1', '1', '20240305', '03', '1', 1, 1, 'B10', '', 'CBC', 'x', 'o', ''),
 (12, 5, '1', '1', '00000001', '1', '1', '20240305', '03', '1', 1, 2, 'B10', '2', 'CBC', '', 'o', ''),
 (13, 6, '1', '1', '00000001', '1', '1', '20240305', '03', '1', 1, 3, 'B10', '1', 'CBC', '', 'o', 'J'),
 (14, 7, '1', '1', '00000001', '1', '1', '20240305', '01', '1', 1, 4, 'B10', '1', 'CBC', '', 'o', '');
DELETE FROM cs2002.kgs; INSERT INTO cs2002.kgs (gs_code, gs_subcode, gs_submyung, gs_jungsang, gs_malelow, gs_malehigh, gs_femalelow, gs_femalehigh, gs_danwi)
 VALUES ('B10', '1', 'Hb', 'N', '13', '17', '12', '16', 'g/dL');
DELETE FROM cs2002.gd03; INSERT INTO cs2002.gd03 (gd_auto, gd_okchk, gd_chk, gd_jupchk) VALUES (5, '', '', ''), (6, '', '', ''), (7, '', '', '');")
    End Sub

    ''' <summary>
    ''' Opens and closes its own main form, so each call starts fresh.
    ''' </summary>
    Private Function Run(from As Date, [to] As Date, complete As Boolean) As List(Of String)
        Dim main = OpenMain("tpLab")
        main.dtpLabFrom.Value = from
        main.dtpLabTo.Value = [to]
        main.chkLabComplete.Checked = complete
        Dim texts = Answer(Sub() main.btnLab.PerformClick())
        main.Close()
        Return texts
    End Function

    <Fact>
    Public Sub ConvertsTheMonthsLabOrdersWithTheMastersUnitsAndRanges()
        Fill()
        Assert.Equal({"검사변환이 완료되었습니다."}, Run(#3/1/2024#, #3/31/2024#, False))
        Dim la = Query(Of String)("SELECT CONCAT_WS(';', la_chauto, la_dup, la_key, la_subcode, la_submyung, la_danwi, la_etc5, la_chk) FROM cs2002.la202403 ORDER BY la_dup")
        ' Row 12 is stored with la_chauto 11, the first row of its key group, while J row 13 keeps
        ' its own. An empty ch_subcode becomes 1, an empty ch_submyung falls back to ch_myung, and
        ' la_etc5 joins the four kgs limits with two empty fields. Subcode 2 has no kgs row, so it
        ' gets no unit. Row 14, of gubun 01, is not copied.
        Assert.Equal({"11;1;1,1,00000001,1,1,20240305,03,1,1;1;x;g/dL;13|17|12|16||;",
                      "11;2;1,1,00000001,1,1,20240305,03,1,1;2;CBC;;|||||;",
                      "13;3;1,1,00000001,1,1,20240305,03,1,1;1;CBC;g/dL;13|17|12|16||;"}, la)
        ' Without complete, gd03 rows 5 and 6 get only gd_jupchk 2, and row 7, whose ch row is
        ' gubun 01, stays blank.
        Assert.Equal({"5;;;2", "6;;;2", "7;;;"}, Query(Of String)("SELECT CONCAT_WS(';', gd_auto, gd_okchk, gd_chk, gd_jupchk) FROM cs2002.gd03 ORDER BY gd_auto"))
        ' Without complete, the ch table is left as seeded.
        Assert.Equal({"11;;x;o"}, Query(Of String)("SELECT CONCAT_WS(';', ch_auto, ch_subcode, ch_submyung, ch_jungsang) FROM cs2002.ch202403 WHERE ch_auto = 11"))
    End Sub

    <Fact>
    Public Sub CompleteGivesTheChRowsTheMastersValues()
        Fill()
        Run(#3/1/2024#, #3/31/2024#, True)
        ' With complete, kgs's Hb and N overwrite the subcode-1 rows 11 and 13, and row 12 keeps
        ' CBC and o. Each copied row gets ch_chk 1, while row 14 stays as seeded.
        Assert.Equal({"11;1;Hb;N;1", "12;2;CBC;o;1", "13;1;Hb;N;1", "14;1;;o"},
                     Query(Of String)("SELECT CONCAT_WS(';', ch_auto, ch_subcode, ch_submyung, ch_jungsang, ch_chk) FROM cs2002.ch202403 ORDER BY ch_auto"))
        Assert.Equal({"1;Hb;N;1", "2;CBC;o;1", "1;Hb;N;1"}, Query(Of String)("SELECT CONCAT_WS(';', la_subcode, la_submyung, la_jungsang, la_chk) FROM cs2002.la202403 ORDER BY la_dup"))
        ' Complete also sets gd_okchk 2 and gd_chk 1 on rows 5 and 6.
        Assert.Equal({"5;2;1;2", "6;2;1;2", "7;;;"}, Query(Of String)("SELECT CONCAT_WS(';', gd_auto, gd_okchk, gd_chk, gd_jupchk) FROM cs2002.gd03 ORDER BY gd_auto"))
    End Sub

    <Fact>
    Public Sub WalksTheMonthsOfTheRangeAndSkipsThoseWithoutAChTable()
        Sql("DROP TABLE IF EXISTS cs2002.ch202312, cs2002.ch202401, cs2002.ch202402, cs2002.ch202403, cs2002.ch202404,
 cs2002.la202312, cs2002.la202401, cs2002.la202402, cs2002.la202403, cs2002.la202404;")
        ' Each month table holds one gubun 03 row dated the 28th, so March's row falls after the
        ' 3/5 end of the range.
        For Each ym In {"202312", "202401", "202403", "202404"}
            Sql($"CREATE TABLE cs2002.ch{ym} LIKE support.ch; INSERT INTO cs2002.ch{ym} (ch_gubun, ch_ymd) VALUES ('03', CONCAT(@ym, '28'))", New With {ym})
        Next
        Run(#1/20/2024#, #3/5/2024#, False)
        ' No la202402 appears because ch202402 does not exist, and December and April lie outside
        ' the range.
        Assert.Equal({"la202401", "la202403"}, Query(Of String)("SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = 'cs2002' AND TABLE_NAME IN ('la202312', 'la202401', 'la202402', 'la202403', 'la202404') ORDER BY 1"))
        ' The total of 2 also counts March's row dated 20240328.
        Assert.Equal(2, Query(Of Integer)("SELECT (SELECT COUNT(*) FROM cs2002.la202401) + (SELECT COUNT(*) FROM cs2002.la202403)").Single())
    End Sub

    <Fact>
    Public Sub StartAfterEndSaysSoAndConvertsNothing()
        Fill()
        Assert.Equal({"시작일자가 종료일자보다 더 큽니다.!!"}, Run(#3/10/2024#, #3/9/2024#, True))
        ' A reversed range stops before any work: no la202403 is created and no gd03 row gets
        ' gd_jupchk 2.
        Assert.Empty(Query(Of String)("SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = 'cs2002' AND TABLE_NAME = 'la202403'"))
        Assert.Equal(0, Query(Of Integer)("SELECT COUNT(*) FROM cs2002.gd03 WHERE gd_jupchk = '2'").Single())
    End Sub
End Class
