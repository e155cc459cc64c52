' Reads all blwait rows as BlwaitModel objects, and deletes rows matched by key prefix and exact
' bar number.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class BlwaitRepository
    Public Shared Function GetAll() As List(Of BlwaitModel)
        Dim sql As String = "
SELECT bw_barno, bw_key FROM blwait "
        Using rdr = modCommon.MyReader(myCon, sql, modCommon.WSREC.DBDir)
            Dim list As New List(Of BlwaitModel)
            While rdr.Read
                list.Add(New BlwaitModel(rdr))
            End While
            Return list
        End Using
    End Function
    Public Shared Sub Delete(key As String, barno As String)
        ' The trailing % makes key a prefix, so key '12' also removes rows keyed '123' or '12B'
        ' for that bar number.
        Dim sql As String = $"
DELETE FROM blwait 
WHERE bw_key LIKE '{Esc(key)}%'
AND bw_barno = '{Esc(barno)}'"
        My_EXECUTE(myCon, sql, modCommon.WSREC.DBDir)
    End Sub
End Class
