' Checks the table named la plus ymd's first six characters for a row whose key starts with key,
' with this bar number and la_dc not '1'.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class LaRepository
    Public Shared Function Exists(ymd As String, key As String, barNo As String) As Boolean
        Dim lTable As String = $"la{Left(ymd, 6)}"
        Dim sSql As String = $"
SELECT 1 FROM {lTable}
WHERE la_key LIKE '{Esc(key)}%'
AND la_barno = '{Esc(barNo)}'
AND la_dc <> '1' "
        Using rdr = MyReader(myCon, sSql, WSREC.DBDir)
            Return rdr.Read
        End Using
    End Function
End Class
