' Deletes eqwait rows whose ew_key starts with the given key and whose ew_barno equals the given
' bar number.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class EqwaitRepository
    Friend Shared Sub Delete(key As String, barno As String)
        Dim sql As String = $"
DELETE FROM eqwait 
WHERE ew_key LIKE '{Esc(key)}%'
AND ew_barno = '{Esc(barno)}'"
        My_EXECUTE(myCon, sql, modCommon.WSREC.DBDir)
    End Sub
End Class
