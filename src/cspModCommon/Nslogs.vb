Namespace Global.pelnodexModels.Cs2002log

    ''' <summary>
    ''' One nursing-record log row (nslogs or a ns_bak_ table).
    ''' </summary>
    Public Class Nslogs
        Public Property LogAuto As Integer
        Public Property LogDate As Date
        Public Property Ymd As String
        Public Property Chart As String
        Public Property Username As String
        Public Property Memo As String
    End Class
End Namespace
