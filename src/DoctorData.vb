Imports cspModCommon

''' <summary>
''' Runs SELECT fields FROM doctor with extra SQL appended, on the shared connection and database.
''' </summary>
Public Class DoctorData
    Public Shared Function GetList(fields As String, addSql As String) As List(Of DoctorModel)
        Return DpQuery(Of DoctorModel)(myCon, $"SELECT {fields} FROM doctor WHERE 1=1 {addSql}", Nothing, WSREC.DBDir)
    End Function
End Class
