' Reads every barlist row's bar number and key into a new list, building one BarListModel per row
' read; an empty table yields an empty list.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class BarlistRepository
    Public Shared Function GetAll() As List(Of BarListModel)
        Dim sql As String = "
SELECT bar_barno, bar_key FROM barlist "
        Using rdr = modCommon.MyReader(myCon, sql, modCommon.WSREC.DBDir)
            Dim list As New List(Of BarListModel)
            While rdr.Read
                list.Add(New BarListModel(rdr))
            End While
            Return list
        End Using
    End Function
End Class
