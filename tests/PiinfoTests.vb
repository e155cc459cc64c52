''' <summary>
''' Checks the tpPiinfo page, which lists charts from emr.emrchartforms by form code and converts
''' ticked rows into cs2002.piinformation records. A chart is listed only when it has a wj row and
''' no consent row for its resident number, and it shows its earliest form. Conversion builds each
''' record from wj, the saup row and the form, then clears the sheet.
''' </summary>
Public Class PiinfoTests
    ' 00000002 has consent; 00000004 has no patient row, so no resident number to record.
    <Fact>
    Public Sub ConvertsTheFirstFormOfEachChartWithoutConsent()
        Sql("DELETE FROM emr.emrchartforms; DELETE FROM cs2002.wj; DELETE FROM cs2002.piinformation;
REPLACE INTO cs2002.saup VALUES ('1', '12345678', '엘라의원', 'N');
INSERT INTO cs2002.wj (wj_chart, wj_jumin, wj_enctype) VALUES ('00000001', 'J1', 'E'), ('00000002', 'J2', 'E'), ('00000003', 'J3', 'E');
INSERT INTO cs2002.piinformation (pi_jumin) VALUES ('J2');
INSERT INTO emr.emrchartforms (ecf_saup, ecf_chart, ecf_suname, ecf_ymd, ecf_mrfname, ecf_username, ecf_mrfcode) VALUES
 ('1', '00000001', 'A', '20240102', 'F', 'u', '0000000123'), ('1', '00000001', 'A', '20240101', 'F', 'u', '0000000123'),
 ('1', '00000002', 'B', '20240101', 'F', 'u', '0000000123'), ('1', '00000003', 'C', '20240101', 'F', 'u', '0000000999'), ('1', '00000004', 'D', '20240101', 'F', 'u', '0000000123');")
        Login()
        Dim screen = OpenMain("tpPiinfo").UserPiinfo1, sheet = screen.spr.ActiveSheet
        screen.txtMrfCode.Focus()
        ' The short code is typed, then focus moves on, which pads it to the ten-digit 0000000123
        ' checked below.
        screen.txtMrfCode.Text = "123"
        screen.btnSelect.Focus()
        Assert.Equal("0000000123", screen.txtMrfCode.Text)
        screen.btnSelect.PerformClick()
        ' Only 00000001 remains: 00000002 already consented, 00000003 uses code 0000000999, and
        ' 00000004 has no wj row.
        Assert.Equal(1, sheet.RowCount)
        ' The earlier of its two forms, 20240101, is shown with dashes in column 4.
        Assert.Equal({"00000001", "2024-01-01"}, {sheet.Cells(0, 1).Value, sheet.Cells(0, 4).Value})
        JagyukTests.Click(screen.spr, MouseButtons.Left, 50)
        Assert.Equal({"변환이 완료되었습니다."}, Answer(Sub() screen.btnConv.PerformClick()))
        Assert.Equal(0, sheet.RowCount)
        screen.FindForm().Close()

        ' The record joins wj_jumin and wj_enctype, the saup code, number and name ('1', 12345678,
        ' 엘라의원), and the form's date and patient name.
        Assert.Equal({"J1|1|12345678|20240101|A|엘라의원|E"},
                     Query(Of String)("SELECT CONCAT_WS('|', pi_jumin, pi_saup, pi_yoyangkiho, pi_ymd, pi_suname, pi_hospital, pi_enctype) FROM cs2002.piinformation WHERE pi_jumin <> 'J2'"))
    End Sub

    <Fact>
    Public Sub EmptyFormCodeSaysSo()
        ' OpenMain logs in first if no connection exists yet.
        Dim screen = OpenMain("tpPiinfo").UserPiinfo1
        Assert.Equal({"서식코드를 입력하세요."}, Answer(Sub() screen.btnSelect.PerformClick()))
        Assert.Equal(0, screen.spr.ActiveSheet.RowCount)
        screen.FindForm().Close()
    End Sub
End Class
