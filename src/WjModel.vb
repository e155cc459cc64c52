''' <summary>
''' One row of table wj as WjData.GetList maps it; columns without a matching property stay unset.
''' </summary>
Public Class WjModel
    Public Property auto As Long
    Public Property chart As String
    Public Property suname As String
    Public Property jinchal As String
    Public Property sex As String
    Public Property birthday As String
    Public Property etc3 As String
    Public Property etc6 As String
    Public Property lymd As String
End Class
