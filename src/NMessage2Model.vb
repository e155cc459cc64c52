''' <summary>
''' One stored answer of the insurer's eligibility proxy (a msg2 row).
''' </summary>
Public Class NMessage2Model
    Public Property yuhyung As String
    Public Property saupkiho As String
    Public Property piboname As String
    Public Property motherjumin As String
    Public Property sisulkiho As String
    Public Property jongbl As String
    Public Property enctype As String
End Class
