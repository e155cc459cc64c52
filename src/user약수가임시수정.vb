' Copies ys_etc3 values from a restored "test" database into the main database for every ys code
' logged with type 'C'. The copy runs only after checks confirm that test has a ys table and no
' malformed values. The second region fills that test database: a .dtz zip dropped onto TextBox1
' is extracted to one SQL file and piped into mysql.exe. The restore must therefore run before
' btnConv is clicked.
Imports System.IO.Compression
Imports MySql.Data.MySqlClient
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class user약수가임시수정


#Region "약수가 마이그레이션"
    ''' <summary>
    ''' Each distinct code appears once because of GROUP BY, even when it has many 'C' log rows;
    ''' this list drives the conversion loop.
    ''' </summary>
    Private Function GetErrorYsCodes() As List(Of String)
        Dim ysCodes As List(Of String) = New List(Of String)
        Dim sql As String = "SELECT ys_code FROM yslog WHERE ys_loggubun = 'C' GROUP BY ys_code"

        Using rs = MyReader(myCon, sql, WSREC.DBDir)
            While rs.Read()
                ysCodes.Add(rs.Item("ys_code"))
            End While
        End Using

        Return ysCodes

    End Function


    ''' <summary>
    ''' Concatenating with "" turns a null column into an empty string, so Nothing comes back only
    ''' when test has no row for the code.
    ''' </summary>
    Private Function GetTestYsEtc3(ysCode As String) As String
        Dim testEtc3 As String

        Dim sql As String = $"SELECT ys_etc3 FROM ys WHERE ys_code = '{MySqlHelper.EscapeString(ysCode)}'"

        Using rs = MyReader(myCon, sql, "test")
            If rs.Read() Then
                testEtc3 = Trim(rs.Item("ys_etc3") & "")
            Else
                testEtc3 = Nothing
            End If
        End Using

        Return testEtc3
    End Function

    ''' <summary>
    ''' Only codes found in test arrive here; a code missing from test keeps its live value.
    ''' </summary>
    Private Sub UpdateCs2002YsEtc3(ysCode As String, etc3 As String)
        Dim sql As String = $"UPDATE ys SET ys_etc3 = '{MySqlHelper.EscapeString(etc3)}' WHERE ys_code = '{MySqlHelper.EscapeString(ysCode)}'"

        My_EXECUTE(myCon, sql, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' TableExists runs first so that ValidTest's query never targets a missing table.
    ''' </summary>
    Private Function Valide() As Boolean
        If (Not TableExists("test", "ys")) Then
            Msg("Test에 ys가 없습니다.")

            Return False
        End If

        If (Not ValidTest()) Then
            Msg("Test에 잘못된 약수가 정보가 있습니다.!!")

            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Succeeds only when no row whose ys_hmcode starts with '03' or '04' has a four-character
    ''' ys_etc3 containing something other than 0 or 1. For example, '0101' passes and '0121' fails;
    ''' values of other lengths are not checked.
    ''' </summary>
    Private Function ValidTest() As Boolean
        Dim sql As String = "
SELECT ys_code FROM ys 
WHERE LEFT(ys_hmcode, 2) IN ('03', '04') 
AND LENGTH(ys_etc3) = 4
AND ys_etc3 REGEXP '[^01]'"

        Using rs = MyReader(myCon, sql, "test")
            Return Not rs.Read()
        End Using
    End Function

    '"약수가 변환" 버튼 클릭시 실행
    Private Sub btnConv_Click(sender As Object, e As EventArgs) Handles btnConv.Click
        If (Not Valide()) Then
            Exit Sub
        End If

        Dim ysCodes As List(Of String) = GetErrorYsCodes()
        ' ci counts processed codes and ct is the total, both fed to the progress bar.
        Dim ci = 0
        Dim ct = ysCodes.Count

        Using msgbar = New csBar("변환 중")
            msgbar.Show()

            For Each ysCode In ysCodes
                ci = ci + 1

                Dim testEtc3 = GetTestYsEtc3(ysCode)

                If testEtc3 IsNot Nothing Then UpdateCs2002YsEtc3(ysCode, testEtc3)

                msgbar.Progress(ci, ct, ysCode)
            Next
        End Using

        MsgBox("완료")
    End Sub
#End Region


#Region "TO TEST 약수가 마이그레이션을 위한 임시 MyBak_ys TO test>>ys.doc200가 널이거나 빈문자열인 행을 업데이트할 수 있을때 까지만 사용"

    ''' <summary>
    ''' Only the first dropped path is used; an empty string means the drop carried no file list.
    ''' </summary>
    Private Function GetFilePath(e As DragEventArgs) As String
        Dim filePaths = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
        Dim filePath As String

        If filePaths IsNot Nothing AndAlso filePaths.Count > 0 Then
            filePath = filePaths(0)
        Else
            filePath = ""
        End If

        Return filePath
    End Function

    Private Sub TextBox1_DragDrop(sender As Object, e As DragEventArgs) Handles TextBox1.DragDrop
        Dim filePath = GetFilePath(e)

        If (filePath = "") Then Exit Sub

        Dim fi = New IO.FileInfo(filePath)

        ' The extension comparison is case-sensitive, so any other file is ignored without a
        ' message.
        If (fi.Extension = ".dtz") Then
            Try
                ' Every archive entry is written to this same path with overwrite, so only the
                ' last entry remains for RunRestore.
                Dim backUpTest = $"{Application.StartupPath}/temp/back_ys.sql"

                ExtractToDirectory(fi.FullName, backUpTest)

                RunRestore(backUpTest)
            Catch ex As Exception
                ' Any exception from extraction or from starting mysql lands here, and the success
                ' text is then never shown.
                Msg("복원에 실패하였습니다.")
                Exit Sub
            End Try

            TextBox1.Text = "Test 테이블에 복원 성공"
        End If

    End Sub

    ''' <summary>
    ''' Without setting Copy here, the drop is refused and DragDrop never fires.
    ''' </summary>
    Private Sub TextBox1_DragEnter(sender As Object, e As DragEventArgs) Handles TextBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub ExtractToDirectory(source As String, dest As String)
        Using archive As ZipArchive = ZipFile.OpenRead(source)
            For Each i As ZipArchiveEntry In archive.Entries
                i.ExtractToFile(dest, True)
            Next
        End Using
    End Sub

    Private Sub RunRestore(file As String)
        Dim p As Process = New Process()

        Dim pwd As String = My.Settings.CLICK_PWD
        Dim server As String = WSREC.UserDir
        Dim port As String = WSREC.Setup248

        ' A blank Setup248 falls back to port 3106.
        If (String.IsNullOrWhiteSpace(port)) Then port = "3106"

        Dim db As String = "test"

        ' The password goes to mysql through MYSQL_PWD, not on its command line.
        Dim arg = $"-uroot -h""{server}"" -P""{port}"" {db} --binary-mode=1"

        With p.StartInfo
            .FileName = "mysql.exe"
            .WorkingDirectory = Application.StartupPath
            .Arguments = arg
            .Verb = "runas"
            .CreateNoWindow = False
            ' UseShellExecute must be False so that standard input can be redirected and MYSQL_PWD
            ' can be set.
            .UseShellExecute = False
            .RedirectStandardInput = True
            .EnvironmentVariables("MYSQL_PWD") = pwd
        End With

        p.Start()
        ' The dump is streamed byte for byte into mysql's input. Closing that input afterwards
        ' ends the session; otherwise WaitForExit would block.
        Using input = IO.File.OpenRead(file)
            input.CopyTo(p.StandardInput.BaseStream)
        End Using
        p.StandardInput.Close()
        p.WaitForExit()
        p.Dispose()
        p = Nothing
    End Sub
#End Region

End Class
