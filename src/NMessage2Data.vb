Imports cspModCommon

Public Class NMessage2Data
    ''' <summary>
    ''' The first msg2 row matching addSql, or Nothing.
    ''' </summary>
    Public Shared Function GetModel(fields As String, addSql As String) As NMessage2Model
        Return DpQuery(Of NMessage2Model)(myCon, $"SELECT {fields} FROM msg2 WHERE 1=1 {addSql} LIMIT 1", Nothing, WSREC.DBDir).FirstOrDefault()
    End Function
End Class
