''' <summary>
''' Holds a code and a yakgu as public fields rather than properties.
''' </summary>
Public Class YsModel
    Public code As String
    Public yakgu As String
End Class
