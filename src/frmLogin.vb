Imports MySql.Data.MySqlClient
Imports cspModCommon

''' <summary>
''' Opens the MySQL connection with the typed credentials and fills the shared modCommon state that
''' the screens' queries use.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' Set once the connection is open and the settings are loaded; modMain reads it after the
    ''' form closes.
    ''' </summary>
    Public loginSuccessed As Boolean

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        If Trim(txtID.Text) = "" Then
            Msg("아이디를 입력하세요.", MessageBoxButtons.OK, 1, "")
            txtID.Focus()
            Exit Sub
        End If

        ' Host, port and database come from the settings. The user ID is trimmed, but the password
        ' is used exactly as typed.
        Dim csb As New MySqlConnectionStringBuilder With {
            .Server = My.Settings.DB_HOST, .Port = CUInt(My.Settings.DB_PORT), .Database = My.Settings.DB_NAME,
            .UserID = Trim(txtID.Text), .Password = txtPwd.Text, .CharacterSet = "utf8mb4", .SslMode = MySqlSslMode.Disabled}
        Dim con As New MySqlConnection(csb.ConnectionString)
        Try
            con.Open()
        Catch ex As MySqlException
            ' On failure the unopened connection is disposed and the form stays open for another
            ' try. myCon is left as it was.
            con.Dispose()
            Msg("로그인에 실패하였습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 2, "")
            txtPwd.SelectAll()
            txtPwd.Focus()
            Exit Sub
        End Try

        ' myCon is set only after Open succeeds. DBDir is the database that MyReader and DpQuery
        ' switch to before each query. UserDir takes the host and Setup248 the port.
        myCon = con
        WSREC.DBDir = My.Settings.DB_NAME
        WSREC.UserDir = My.Settings.DB_HOST
        WSREC.Setup248 = My.Settings.DB_PORT
        WSREC.IlbanPer = My.Settings.ILBAN_PER
        WSREC.JaboPer = My.Settings.JABO_PER
        ' Each saup row fills the WKSREC slot at its numeric code, so code "3" fills WKSREC(3).
        ' Codes must lie within 0 to 99, the bounds of WKSREC.
        Using rdr = MyReader(myCon, "SELECT saup_code, saup_yoyangno, saup_sangho, saup_ksetup11 FROM saup", WSREC.DBDir)
            While rdr.Read()
                WKSREC(CInt(Val(rdr("saup_code") & ""))) = New WKSRECORD With {
                    .Yoyangno = rdr("saup_yoyangno") & "", .SangHo = rdr("saup_sangho") & "", .kSetup11 = rdr("saup_ksetup11") & ""}
            End While
        End Using

        loginSuccessed = True
        Close()
    End Sub
End Class
