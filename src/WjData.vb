Imports MySql.Data.MySqlClient
Imports cspModCommon

Public Class WjData
    ''' <summary>
    ''' SELECT fields FROM wj WHERE 1=1 addSql, on con or, when Nothing, on myCon.
    ''' </summary>
    Public Shared Function GetList(con As MySqlConnection, fields As String, addSql As String, distinct As Boolean) As List(Of WjModel)
        Return DpQuery(Of WjModel)(If(con, myCon), $"SELECT {If(distinct, "DISTINCT ", "")}{fields} FROM wj WHERE 1=1 {addSql}", Nothing, WSREC.DBDir)
    End Function
End Class
