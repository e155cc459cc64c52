''' <summary>
''' Seeds orders in two month tables and four waiting entries copied into both blwait and eqwait,
''' then runs the tpBlood screen's start button. It checks that only the entry whose order still
''' stands is left in each wait table. The button must be enabled again once the run returns.
''' </summary>
Public Class BloodTests
    <Fact>
    Public Sub DeletesWaitingEntriesWhoseOrderIsMissingOrCancelled()
        ' Each bw_key is its la_key without the last comma field, so entries 001 and 004 point at
        ' the same la202403 order.
        Sql("DROP TABLE IF EXISTS cs2002.la202402, cs2002.la202403; CREATE TABLE cs2002.la202402 LIKE support.la; CREATE TABLE cs2002.la202403 LIKE support.la;
DELETE FROM cs2002.blwait; DELETE FROM cs2002.eqwait;
INSERT INTO cs2002.la202403 (la_key, la_barno, la_dc) VALUES ('1,1,00000001,1,1,20240305,03,1,1', '001', ''), ('1,1,00000002,1,1,20240305,03,1,1', '002', '1');
INSERT INTO cs2002.la202402 (la_key, la_barno, la_dc) VALUES ('1,1,00000003,1,1,20240305,03,1,1', '003', '');
INSERT INTO cs2002.blwait (bw_barno, bw_key) VALUES ('001', '1,1,00000001,1,1,20240305,03,1'), ('002', '1,1,00000002,1,1,20240305,03,1'),
 ('003', '1,1,00000003,1,1,20240305,03,1'), ('004', '1,1,00000001,1,1,20240305,03,1');
INSERT INTO cs2002.eqwait (ew_barno, ew_key) SELECT bw_barno, bw_key FROM cs2002.blwait;")
        Dim main = OpenMain("tpBlood")
        main.User채혈정리1.btnStart.PerformClick()
        Assert.True(main.User채혈정리1.btnStart.Enabled)
        main.Close()

        ' Kept: the order is in la202403 (prefix of la_key), not DC'd. Gone: DC'd (002), only in
        ' another month's table (003), another bar number (004).
        Assert.Equal({"001"}, Query(Of String)("SELECT bw_barno FROM cs2002.blwait"))
        ' eqwait was filled as a copy of blwait, so the cleanup must reach both tables alike.
        Assert.Equal({"001"}, Query(Of String)("SELECT ew_barno FROM cs2002.eqwait"))
    End Sub
End Class
