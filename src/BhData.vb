Imports MySql.Data.MySqlClient
Imports cspModCommon

Public Class BhData
    ''' <summary>
    ''' SELECT fields FROM bh WHERE 1=1 addSql, on con or, when Nothing, on myCon.
    ''' </summary>
    Public Shared Function GetList(con As MySqlConnection, fields As String, addSql As String) As List(Of BhModel)
        Return DpQuery(Of BhModel)(If(con, myCon), $"SELECT {fields} FROM bh WHERE 1=1 {addSql}", Nothing, WSREC.DBDir)
    End Function
End Class
