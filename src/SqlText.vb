''' <summary>
''' Escapes any value's text form for embedding in quoted MySQL literals.
''' </summary>
Friend Module SqlText
    Friend Function Esc(value As Object) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(String.Format("{0}", value))
    End Function
End Module
