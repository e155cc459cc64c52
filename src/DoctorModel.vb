''' <summary>
''' One doctor row as DoctorData.GetList returns it, holding only saup.
''' </summary>
Public Class DoctorModel
    Public Property saup As String
End Class
