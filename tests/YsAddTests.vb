Imports cspModCommon.modCommon

Public Class YsAddTests
    ''' <summary>
    ''' Joins the given columns with spaces and sorts by that text, so comparisons don't depend on
    ''' insert order.
    ''' </summary>
    Private Shared Function Rows(table As String, cols As String) As List(Of String)
        Return Query(Of String)($"SELECT CONCAT_WS(' ', {cols}) FROM cs2002.{table} ORDER BY 1")
    End Function

    ''' <summary>
    ''' Opens tpYsAdd, sets the rates and a start date of 2024-01-01 with all codes, lets the test
    ''' change options, then clicks import and returns the message box texts.
    ''' </summary>
    Private Shared Function Run(Optional setup As Action(Of User약수가추가) = Nothing) As List(Of String)
        Dim main = OpenMain("tpYsAdd"), s = main.User약수가추가1
        ' With these rates the expected rows turn a bodanga of 1000 into 900/800 for 00000001
        ' (ys_yakgu '3') and into 1100/1200 for 00000002 (ys_yakgu '1').
        WSREC.IlbanPer = "090110" : WSREC.JaboPer = "080120"
        TypeIn(s.txtSyy, "2024") : TypeIn(s.txtSmm, "1") : TypeIn(s.txtSdd, "1")
        s.chkAll.Checked = True
        setup?.Invoke(s)
        ' Focus leaves the input boxes before the click, as it would for a user.
        main.btnYsAdd.Focus()
        Dim texts = Answer(Sub() main.btnYsAdd.PerformClick())
        main.Close()
        Return texts
    End Function

    <Theory>
    <InlineData(False, "0301", "00000001 20240101 900 800")>
    <InlineData(True, "OLD", "00000001 20240101 7 7")>
    Public Sub ImportsRowsFromTheDateAtTheRatesExceptZZZ(addOnly As Boolean, hmcode As String, jk1 As String)
        ' The test schema is the source. Its 20231231 row for 00000001 predates the start date, so
        ' it is not imported. ZZZ10001 carries its own ildanga and jbdanga.
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.jk; DELETE FROM cs2002.yj; DELETE FROM test.ys; DELETE FROM test.jk;
INSERT INTO test.ys (ys_code, ys_hmcode, ys_yakgu) VALUES ('00000001', '0301', '3'), ('00000002', '0301', '1'), ('ZZZ10001', '', '3');
INSERT INTO test.jk (jk_code, jk_ymd, jk_bodanga, jk_ildanga, jk_jbdanga) VALUES ('00000001', '20231231', '1', '1', '1'),
('00000001', '20240101', '1000', '', ''), ('00000002', '20240101', '1000', '', ''), ('ZZZ10001', '20240101', '500', '450', '400');
INSERT INTO cs2002.ys (ys_code, ys_hmcode) VALUES ('00000001', 'OLD');
INSERT INTO cs2002.jk (jk_code, jk_ymd, jk_ildanga, jk_jbdanga) VALUES ('00000001', '20240101', '7', '7'), ('ZZZ10001', '20231231', '1', '1'), ('ZZZ10001', '20250101', '1', '1')")
        ' Without chkAdd, the existing 00000001 is overwritten (0301, 900/800). With it, 00000001
        ' keeps OLD and 7/7.
        Assert.Equal({"약수가추가 작업이 완료되었습니다.!!"}, Run(Sub(s) s.chkAdd.Checked = addOnly))
        Assert.Equal({"00000001 " & hmcode, "00000002 0301", "ZZZ10001 "}, Rows("ys", "ys_code, ys_hmcode"))
        ' ZZZ10001 takes source values 450/400 unchanged by the rates. Its earlier 20231231 row
        ' survives and its 20250101 row is removed.
        Assert.Equal({jk1, "00000002 20240101 1100 1200", "ZZZ10001 20231231 1 1", "ZZZ10001 20240101 450 400"}, Rows("jk", "jk_code, jk_ymd, jk_ildanga, jk_jbdanga"))
        ' yj gets one row per imported code with the source bodanga, whichever option was used.
        Assert.Equal({"00000001 1000", "00000002 1000", "ZZZ10001 500"}, Rows("yj", "ys_code, jk_bodanga"))
    End Sub

    ' With 추가만, rows that are in ys/jk but not in hys/hjk are added; the ZZZ code's later hjk
    ' row is deleted, and ys/jk stay as they are.
    <Fact>
    Public Sub HanbangGoesToHysHjk()
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.jk; DELETE FROM cs2002.hys; DELETE FROM cs2002.hjk; DELETE FROM cs2002.yj; DELETE FROM test.ys; DELETE FROM test.jk;
INSERT INTO test.ys (ys_code, ys_yakgu) VALUES ('00000002', '1'), ('ZZZ10001', '3');
INSERT INTO test.jk (jk_code, jk_ymd, jk_bodanga, jk_ildanga, jk_jbdanga) VALUES ('00000002', '20240101', '1000', '', ''), ('ZZZ10001', '20240101', '500', '450', '400');
INSERT INTO cs2002.ys (ys_code) VALUES ('00000002');
INSERT INTO cs2002.jk (jk_code, jk_ymd, jk_ildanga) VALUES ('00000002', '20240101', '7'), ('ZZZ10001', '20250101', '1');
INSERT INTO cs2002.hjk (jk_code, jk_ymd) VALUES ('ZZZ10001', '20250101')")
        Run(Sub(s)
                s.chkHan.Checked = True
                s.chkAdd.Checked = True
            End Sub)
        ' Both codes reach hys even though 00000002 already exists in ys.
        Assert.Equal({"00000002", "ZZZ10001"}, Rows("hys", "ys_code"))
        ' Rates apply to 00000002 (1000 to 1100/1200). ZZZ10001 keeps 450/400, and its hjk row
        ' dated 20250101 is gone.
        Assert.Equal({"00000002 20240101 1100 1200", "ZZZ10001 20240101 450 400"}, Rows("hjk", "jk_code, jk_ymd, jk_ildanga, jk_jbdanga"))
        Assert.Equal({"00000002", "ZZZ10001"}, Rows("yj", "ys_code"))
        Assert.Equal({"00000002"}, Rows("ys", "ys_code"))
        ' jk keeps its 7 and the ZZZ10001 row dated 20250101, since only the hanbang tables
        ' change.
        Assert.Equal({"00000002 20240101 7", "ZZZ10001 20250101 1"}, Rows("jk", "jk_code, jk_ymd, jk_ildanga"))
    End Sub

    <Theory>
    <InlineData("5", "1", "2024", "코드입력이 잘 못 되었습니다.!!")>
    <InlineData("1", "9", "2025", "변환할 약수가가 없습니다.!!")>
    Public Sub ErrorsSaySoAndImportNothing(scode As String, ecode As String, year As String, message As String)
        ' The only source row is 00000001 dated 20240101.
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.jk; DELETE FROM cs2002.yj; DELETE FROM test.ys; DELETE FROM test.jk;
INSERT INTO test.ys (ys_code, ys_yakgu) VALUES ('00000001', '3');
INSERT INTO test.jk (jk_code, jk_ymd, jk_bodanga) VALUES ('00000001', '20240101', '1000')")
        ' A start code 5 above an end code 1 is refused. A start year of 2025 leaves no source row
        ' on or after the date.
        Assert.Equal({message}, Run(Sub(s)
                                        s.chkAll.Checked = False
                                        TypeIn(s.txtSyy, year) : TypeIn(s.txtSCode, scode) : TypeIn(s.txtECode, ecode)
                                    End Sub))
        ' Neither error writes to ys, jk or yj.
        Assert.Empty(Rows("ys", "ys_code").Concat(Rows("jk", "jk_code")).Concat(Rows("yj", "ys_code")))
    End Sub
End Class
