''' <summary>
''' Rows of table bh, as BhData.GetList returns them.
''' </summary>
Public Class BhModel
    Public Property chart As String
    Public Property chymd As String
    Public Property yuhyung As String
End Class
