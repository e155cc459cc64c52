Imports System.Reflection
Imports Dapper
Imports MySql.Data.MySqlClient

Namespace Global.cspModCommon

    ''' <summary>
    ''' The work settings loaded at login: the live database, the server and port, and the rate
    ''' texts of the price import (six digits, two percentages, e.g. "100095").
    ''' </summary>
    Public Structure WSRECORD
        Public DBDir As String
        Public UserDir As String
        Public Setup248 As String
        Public IlbanPer As String
        Public JaboPer As String
    End Structure

    ''' <summary>
    ''' One branch (saup) row, loaded at login and indexed by the branch number.
    ''' </summary>
    Public Structure WKSRECORD
        Public kSetup11 As String
        Public Yoyangno As String
        Public SangHo As String
    End Structure

    Public Module modCommon
        Public myCon As MySqlConnection
        Public WSREC As WSRECORD
        Public WKSREC(99) As WKSRECORD

        Public Function Msg(text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK,
                            Optional type As Integer = 1, Optional caption As String = "") As DialogResult
            Dim icon = If(type = 1, MessageBoxIcon.Information, MessageBoxIcon.Warning)
            Return MessageBox.Show(text, If(caption = "", "ellaRio", caption), buttons, icon)
        End Function

        ''' <summary>
        ''' Opens the connection when needed and makes database the current one.
        ''' </summary>
        Private Sub UseDatabase(con As MySqlConnection, database As String)
            If con.State <> ConnectionState.Open Then con.Open()
            If Not String.IsNullOrEmpty(database) AndAlso con.Database <> database Then con.ChangeDatabase(database)
        End Sub

        Public Function MyReader(con As MySqlConnection, sql As String, database As String) As MySqlDataReader
            UseDatabase(con, database)
            Return New MySqlCommand(sql, con).ExecuteReader()
        End Function

        Public Function My_EXECUTE(con As MySqlConnection, sql As String, database As String) As Integer
            UseDatabase(con, database)
            Using cmd As New MySqlCommand(sql, con)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function My_SELECT(con As MySqlConnection, sql As String, database As String) As DataTable
            UseDatabase(con, database)
            Dim dt As New DataTable
            Using da As New MySqlDataAdapter(sql, con)
                da.Fill(dt)
            End Using
            Return dt
        End Function

        Public Function DpQuery(Of T)(con As MySqlConnection, sql As String, param As Object, database As String) As List(Of T)
            UseDatabase(con, database)
            Return con.Query(Of T)(sql, param).ToList()
        End Function

        Public Function TableExists(database As String, table As String) As Boolean
            Dim sql = "SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA = @db AND TABLE_NAME = @table"
            Return DpQuery(Of Integer)(myCon, sql, New With {.db = database, .table = table}, "").First() > 0
        End Function

        ''' <summary>
        ''' Creates database.table like the template of the same name without its digits, so ch202312
        ''' is made like templateDb.ch.
        ''' </summary>
        Public Sub TableCreate(con As MySqlConnection, templateDb As String, database As String, table As String)
            Dim template = New String(table.Where(Function(c) Not Char.IsDigit(c)).ToArray())
            My_EXECUTE(con, $"CREATE TABLE IF NOT EXISTS `{database}`.`{table}` LIKE `{templateDb}`.`{template}`", "")
        End Sub

        ''' <summary>
        ''' Dates and numbers (also numeric text) are formatted; any other text comes back as it is.
        ''' </summary>
        Public Function sFormat(value As Object, fmt As String) As String
            If TypeOf value Is Date Then Return Format(CDate(value), fmt)
            Dim text = Trim(value & "")
            If IsNumeric(text) Then Return Format(CDec(text), fmt)
            Return text
        End Function

        Public Sub DoEvents(times As Integer)
            For i = 1 To times
                Application.DoEvents()
            Next
        End Sub

        ''' <summary>
        ''' The text, cut to length when length is above 0.
        ''' </summary>
        Public Function GetStr(text As String, length As Integer) As String
            text = If(text, "")
            Return If(length > 0, Left(text, length), text)
        End Function

        ''' <summary>
        ''' GetStr's text escaped for a quoted SQL literal.
        ''' </summary>
        Public Function SqlStr(text As String, length As Integer) As String
            Return MySqlHelper.EscapeString(GetStr(text, length))
        End Function

        ''' <summary>
        ''' Rounds half away from zero to digits places, or cuts the rest off when truncate is set.
        ''' </summary>
        Public Function RoundD(value As Double, digits As Integer, truncate As Boolean, note As String) As Double
            Dim d = CDec(value)
            If truncate Then
                Dim f = CDec(10 ^ digits)
                Return CDbl(Decimal.Truncate(d * f) / f)
            End If
            Return CDbl(Math.Round(d, digits, MidpointRounding.AwayFromZero))
        End Function

        Public Function getDate(ymd As String, defaultDate As Date) As Date
            Dim d As Date
            If Date.TryParseExact(Trim(ymd & ""), "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, d) Then Return d
            Return defaultDate
        End Function

        ''' <summary>
        ''' Whole months from birthday to ymd, or -1 when either is not a yyyyMMdd date.
        ''' </summary>
        Private Function AgeMonths(ymd As String, birthday As String) As Integer
            Dim b = getDate(birthday, Date.MinValue), d = getDate(ymd, Date.MinValue)
            If b = Date.MinValue OrElse d = Date.MinValue Then Return -1
            Return (d.Year - b.Year) * 12 + d.Month - b.Month - If(d.Day < b.Day, 1, 0)
        End Function

        ''' <summary>
        ''' The age at ymd as text, years first: "34세 5개월"; "" when a date is not valid.
        ''' </summary>
        Public Function AgeCalculate(ymd As String, birthday As String) As String
            Dim months = AgeMonths(ymd, birthday)
            Return If(months < 0, "", $"{months \ 12}세 {months Mod 12}개월")
        End Function

        ''' <summary>
        ''' The age at ymd in whole years, as text; "" when a date is not valid.
        ''' </summary>
        Public Function AgeCalculate2(ymd As String, birthday As String) As String
            Dim months = AgeMonths(ymd, birthday)
            Return If(months < 0, "", CStr(months \ 12))
        End Function

        ''' <summary>
        ''' The prescription history table of a chart: one table "dd" when prescriptions are combined,
        ''' else one per last digit of the chart number.
        ''' </summary>
        Public Function HistoryTableNameSeek(chart As String, combined As Boolean) As String
            Return If(combined, "dd", "dd" & Right(Trim(chart), 1))
        End Function

        Public Sub ProcessClose(name As String)
            For Each p In Process.GetProcessesByName(name)
                p.Kill()
            Next
        End Sub

        ''' <summary>
        ''' The SQL expression of the encrypted resident number, as msg2_jumin stores it.
        ''' </summary>
        Public Function Encryptsql(jumin As String) As String
            Return $"HEX(AES_ENCRYPT('{MySqlHelper.EscapeString(jumin & "")}', '{MySqlHelper.EscapeString(Global.ellaRio.My.Settings.AES_KEY)}'))"
        End Function

        <Runtime.CompilerServices.Extension>
        Public Function ToDataTable(Of T)(list As IEnumerable(Of T)) As DataTable
            Dim dt As New DataTable
            Dim props = GetType(T).GetProperties()
            For Each p In props
                dt.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
            Next
            For Each item In list
                dt.Rows.Add(props.Select(Function(p) If(p.GetValue(item), DBNull.Value)).ToArray())
            Next
            Return dt
        End Function
    End Module

    ''' <summary>
    ''' Maps a column prefix_name to the property name: the prefix up to the first underscore is
    ''' dropped and case is ignored, so jk_bodanga fills Bodanga and ns_logdate fills LogDate.
    ''' </summary>
    Public Class DapperMapper
        Public Shared Sub Initialize()
            SqlMapper.TypeMapProvider = Function(t) New CustomPropertyTypeMap(t, AddressOf FindProperty)
        End Sub

        Friend Shared Function FindProperty(type As Type, column As String) As PropertyInfo
            Dim name = column.Substring(column.IndexOf("_"c) + 1)
            Return type.GetProperty(name, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        End Function
    End Class
End Namespace
