''' <summary>
''' One row with Barno and Key, copied from an IDataReader's current row.
''' </summary>
Public Class BarListModel
    Public Property Barno As String
    Public Property Key As String

    Public Sub New(dr As IDataReader)
        ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(Of BarListModel)(Me, dr)
    End Sub
End Class
