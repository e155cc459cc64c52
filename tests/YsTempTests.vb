Imports System.IO
Imports System.IO.Compression
Imports System.Reflection

Public Class YsTempTests
    ''' <summary>
    ''' Reads code and ys_etc3 pairs from ys in the given schema, sorted by code.
    ''' </summary>
    Private Shared Function Etc3(db As String) As List(Of String)
        Return Query(Of String)($"SELECT CONCAT_WS(' ', ys_code, ys_etc3) FROM {db}.ys ORDER BY 1")
    End Function

    <Theory>
    <InlineData(True, "Test 테이블에 복원 성공", "", "00000001 0101,00000002 한")>
    <InlineData(False, "", "복원에 실패하였습니다.", "00000009 old")>
    Public Sub DroppedDtzIsRestoredIntoTest(zip As Boolean, box As String, message As String, restored As String)
        Sql("DELETE FROM test.ys; INSERT INTO test.ys (ys_code, ys_etc3) VALUES ('00000009', 'old')")
        ' The .dtz file is a zip with a back_ys.sql entry. The failing case writes three raw bytes
        ' instead.
        Dim file = Path.Combine(Path.GetTempPath(), "ys.dtz")
        ' The dump replaces test.ys with a table shaped like cs2002.ys and inserts two rows.
        Dim dump = "DROP TABLE IF EXISTS `ys`;" & vbLf & "CREATE TABLE `ys` LIKE cs2002.ys;" & vbLf &
            "INSERT INTO `ys` (ys_code, ys_etc3) VALUES ('00000001','0101'),('00000002','한');" & vbLf
        Using fs = IO.File.Create(file)
            If zip Then
                Using a As New ZipArchive(fs, ZipArchiveMode.Create), w As New StreamWriter(a.CreateEntry("back_ys.sql").Open())
                    w.Write(dump)
                End Using
            Else
                ' These bytes are not a zip, so the restore fails and test.ys keeps its 00000009
                ' old row.
                fs.Write({1, 2, 3}, 0, 3)
            End If
        End Using
        ' The build makes temp/ beside ellaRio.exe; under the runner StartupPath is the runner's folder.
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "temp"))
        Dim main = OpenMain("tpYsTemp"), box1 = main.User약수가임시수정1.TextBox1
        ' Carries the file path as FileDrop data and allows only Copy. Effect starts as None until
        ' DragEnter sets it.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        ' OnDragEnter and OnDragDrop are protected, so reflection calls them on TextBox1 to raise
        ' the events.
        Dim raise = Sub(name As String) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box1, {e})
        Dim texts = Answer(Sub()
                               raise("OnDragEnter")
                               ' Drop follows only when DragEnter accepted a copy, the way Windows
                               ' gates a drop.
                               If e.Effect = DragDropEffects.Copy Then raise("OnDragDrop")
                           End Sub)
        ' Success shows no box and reports in TextBox1 instead. Failure shows one box and leaves
        ' TextBox1 empty.
        Assert.Equal(message, String.Join("|", texts))
        Assert.Equal(box, box1.Text)
        main.Close()
        Assert.Equal(restored, String.Join(",", Etc3("test")))
    End Sub

    ' 00000004 is flagged but missing from test, so it keeps its value.
    <Fact>
    Public Sub ConvCopiesTestEtc3OfTheCodesFlaggedC()
        ' 00000001 is flagged twice and still gets one value. 00000003 is flagged U, not C, so it
        ' keeps old.
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.yslog; DELETE FROM test.ys;
INSERT INTO cs2002.ys (ys_code, ys_etc3) VALUES ('00000001', 'old'), ('00000002', 'old'), ('00000003', 'old'), ('00000004', 'old');
INSERT INTO cs2002.yslog (ys_code, ys_loggubun) VALUES ('00000001', 'C'), ('00000001', 'C'), ('00000002', 'C'), ('00000003', 'U'), ('00000004', 'C');
INSERT INTO test.ys (ys_code, ys_hmcode, ys_etc3) VALUES ('00000001', '0301', '0101'), ('00000002', '0501', '0120'), ('00000003', '0301', '1111')")
        Dim main = OpenMain("tpYsTemp")
        Assert.Equal({"완료"}, Answer(Sub() main.User약수가임시수정1.btnConv.PerformClick()))
        main.Close()
        Assert.Equal({"00000001 0101", "00000002 0120", "00000003 old", "00000004 old"}, Etc3("cs2002"))
    End Sub

    <Theory>
    <InlineData(True, "Test에 ys가 없습니다.")>
    <InlineData(False, "Test에 잘못된 약수가 정보가 있습니다.!!")>
    Public Sub ConvErrorsSaySoAndChangeNothing(noYs As Boolean, message As String)
        ' The source row has ys_hmcode 0401. The successful test used 0301 and 0501, and here the
        ' convert refuses the data.
        Sql("DELETE FROM cs2002.ys; DELETE FROM cs2002.yslog; DELETE FROM test.ys;
INSERT INTO cs2002.ys (ys_code, ys_etc3) VALUES ('00000001', 'old');
INSERT INTO cs2002.yslog (ys_code, ys_loggubun) VALUES ('00000001', 'C');
INSERT INTO test.ys (ys_code, ys_hmcode, ys_etc3) VALUES ('00000001', '0401', '0120')")
        ' Removing test.ys makes the convert report the missing table.
        If noYs Then Sql("DROP TABLE test.ys")
        Try
            Dim main = OpenMain("tpYsTemp")
            Assert.Equal({message}, Answer(Sub() main.User약수가임시수정1.btnConv.PerformClick()))
            main.Close()
            Assert.Equal({"00000001 old"}, Etc3("cs2002"))
        Finally
            ' Recreates test.ys so later tests find it, whether or not this one passed.
            Sql("CREATE TABLE IF NOT EXISTS test.ys LIKE cs2002.ys")
        End Try
    End Sub
End Class
