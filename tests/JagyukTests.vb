Imports System.Reflection

''' <summary>
''' Tests the tpJagyuk screen, which lists patients with 04/05 records and writes stored msg2
''' answers into bh for the ticked rows. Open seeds the data and searches once, so each test starts
''' from a filled grid.
''' </summary>
Public Class JagyukTests
    ' Three patients with type 04/05 records and one without; msg2 answers for the first two.
    Private Shared Function Open() As User일괄자격확인
        Sql("DELETE FROM cs2002.wj; DELETE FROM cs2002.bh; DELETE FROM cs2002.msg2;
INSERT INTO cs2002.wj (wj_auto, wj_chart, wj_suname, wj_jinchal, wj_etc3, wj_etc6) VALUES (1, '00000001', 'A', '1', '9001011234567', ''),
 (2, '00000002', 'B', '1', '8502022345678', ''), (3, '00000003', 'C', '1', '7003031234567', ''), (4, '00000004', 'D', '1', '6004041234567', '');
INSERT INTO cs2002.bh (bh_wjauto, bh_chart, bh_chymd, bh_yuhyung) VALUES (1, '00000001', '20240101', '04'), (1, '00000001', '20240301', '05'),
 (1, '00000001', '20240501', '01'), (2, '00000002', '20240201', '05'), (3, '00000003', '20240115', '04'), (4, '00000004', '20240101', '01');")
        ' msg2_jumin holds the hex of AES_ENCRYPT under the AES_KEY setting applied to the wj_etc3
        ' number. Answers exist for chart 00000001 dated 20240301 and for chart 00000002 dated
        ' 20240201.
        Sql("INSERT INTO cs2002.msg2 (msg2_ymd, msg2_jumin, msg2_saup, msg2_jinchal, msg2_yuhyung, msg2_saupkiho, msg2_sisulkiho) VALUES
 ('20240301', HEX(AES_ENCRYPT('9001011234567', @key)), '1', '1', '05', 'S1', 'J1'), ('20240201', HEX(AES_ENCRYPT('8502022345678', @key)), '1', '1', '05', 'S2', 'J2')",
            New With {.key = Global.ellaRio.My.MySettings.Default.AES_KEY})
        Dim screen = OpenMain("tpJagyuk").User일괄자격확인1
        screen.btnSearch.PerformClick()
        Return screen
    End Function

    <Fact>
    Public Sub WritesTheStoredAnswersOfTheTickedPatients()
        Dim screen = Open(), sheet = screen.FpSpread1.ActiveSheet
        ' Chart 00000004 has only a 01 record and is left out. Row 0 shows chart 00000001's 05
        ' record of 2024-03-01, not its later 01 record.
        Assert.Equal(3, sheet.RowCount)
        Assert.Equal({"00000001", "05", "2024-03-01"}, {sheet.Cells(0, 1).Value, sheet.Cells(0, 5).Value, sheet.Cells(0, 6).Value})
        For r = 0 To 2 : sheet.Cells(r, 0).Value = True : Next
        screen.btnSave.PerformClick()
        screen.FindForm().Close()

        ' Only the records matching an answer's date get bh_saupkiho and bh_jungno (S1/J1 and
        ' S2/J2). Chart 00000003 was ticked but has no answer, and the other dates of chart
        ' 00000001 are untouched.
        Assert.Equal({"00000001|20240101", "00000001|20240301|S1|J1", "00000001|20240501", "00000002|20240201|S2|J2", "00000003|20240115", "00000004|20240101"},
                     Query(Of String)("SELECT CONCAT_WS('|', bh_chart, bh_chymd, bh_saupkiho, bh_jungno) FROM cs2002.bh ORDER BY bh_auto"))
    End Sub

    <Fact>
    Public Sub SelectedDateWritesARecordOfThatDate()
        Dim screen = Open()
        Sql("INSERT INTO cs2002.msg2 (msg2_ymd, msg2_jumin, msg2_saup, msg2_jinchal, msg2_saupkiho) VALUES ('20240610', HEX(AES_ENCRYPT('9001011234567', @key)), '1', '1', 'S3')",
            New With {.key = Global.ellaRio.My.MySettings.Default.AES_KEY})
        screen.FpSpread1.ActiveSheet.Cells(0, 0).Value = True
        ' With optSelectYmd the answer dated dtiYmd's day gives chart 00000001 a new bh row of
        ' 20240610 with S3. Even its 20240301 record, which has an answer, gets nothing.
        screen.optSelectYmd.Checked = True
        screen.dtiYmd.Value = #2024-06-10#
        screen.btnSave.PerformClick()
        screen.FindForm().Close()

        Assert.Equal({"20240101", "20240301", "20240501", "20240610|S3"},
                     Query(Of String)("SELECT CONCAT_WS('|', bh_chymd, bh_saupkiho) FROM cs2002.bh WHERE bh_chart = '00000001' ORDER BY bh_chymd"))
    End Sub

    ' A newborn's number (7th digit 3/4/7/8, then 00000) matches only the answer given for its mother (wj_etc6).
    <Theory>
    <InlineData("2401013000000", "9001012345678", True)>
    <InlineData("2401013000000", "8001012345678", False)>
    <InlineData("2401013123456", "8001012345678", True)>
    Public Sub NewbornAnswerMustNameTheMother(jumin As String, answerMother As String, written As Boolean)
        ' Case 3's number has digits after the 3, so it is not matched as a newborn and is written
        ' although msg2_motherjumin differs from wj_etc6. Cases 1 and 2 differ only in whether
        ' that mother number equals wj_etc6.
        Dim screen = Open()
        Sql("UPDATE cs2002.wj SET wj_etc3 = @jumin, wj_etc6 = '9001012345678' WHERE wj_auto = 1;
UPDATE cs2002.msg2 SET msg2_jumin = HEX(AES_ENCRYPT(@jumin, @key)), msg2_motherjumin = @answerMother WHERE msg2_saupkiho = 'S1'",
            New With {jumin, answerMother, .key = Global.ellaRio.My.MySettings.Default.AES_KEY})
        ' Searches again so the grid shows the changed wj_etc3.
        screen.btnSearch.PerformClick()
        screen.FpSpread1.ActiveSheet.Cells(0, 0).Value = True
        screen.btnSave.PerformClick()
        screen.FindForm().Close()

        ' IFNULL turns an unwritten bh_saupkiho into an empty string, and 20240301 is the date of
        ' only one bh record.
        Assert.Equal(If(written, "S1", ""), Query(Of String)("SELECT IFNULL(bh_saupkiho, '') FROM cs2002.bh WHERE bh_chymd = '20240301'").Single())
    End Sub

    <Fact>
    Public Sub HeaderClicksTickAllRowsAndSearchAColumn()
        Dim screen = Open(), spread = screen.FpSpread1, sheet = spread.ActiveSheet
        Dim ticks = Function() Enumerable.Range(0, 3).Select(Function(r) sheet.Cells(r, 0).Value).ToArray()
        ' At x = 50 the first left click ticks all three rows and the second clears them.
        Click(spread, MouseButtons.Left, 50)
        Assert.Equal({True, True, True}, ticks())
        Click(spread, MouseButtons.Left, 50)
        Assert.Equal({False, False, False}, ticks())

        ' A right click on the header of 수진자명 asks for a text and moves to its row.
        Assert.Empty(Search("C", Sub() Click(spread, MouseButtons.Right, 150)))
        Assert.Equal(2, sheet.GetType().GetProperty("ActiveRow", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(sheet))
        ' A text that no row holds brings one not-found message instead.
        Assert.Equal({"'Z'을(를) 찾지 못했습니다."}, Search("Z", Sub() Click(spread, MouseButtons.Right, 150)))
        screen.FindForm().Close()
    End Sub

    ' A mouse click on the grid's column header at x, as the grid receives it.
    Friend Shared Sub Click(spread As Control, button As MouseButtons, x As Integer)
        ' Invokes Control's non-public OnMouseUp by reflection, with one click and y fixed at 10,
        ' so the grid's own handlers run as they would for a real release.
        GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(spread, {New MouseEventArgs(button, 1, x, 10, 0)})
    End Sub

    ' Runs action, types text into the search box it opens and presses OK; returns the message boxes' texts.
    Private Shared Function Search(text As String, action As Action) As List(Of String)
        ' Acts only on a form with that caption that holds a TextBox, filling the first one and
        ' pressing the form's AcceptButton. Other forms pass through untouched.
        Return Answer(action, Sub(f)
                                  If f.Text <> "찾기" OrElse Not f.Controls.OfType(Of TextBox).Any() Then Exit Sub
                                  f.Controls.OfType(Of TextBox).First().Text = text
                                  f.AcceptButton.PerformClick()
                              End Sub)
    End Function
End Class
