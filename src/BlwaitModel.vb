Public Class BlwaitModel
    Public Property Barno As String
    Public Property Key As String

    ''' <summary>
    ''' The prescription date: the sixth comma-separated field of the key, as clsLabConv builds
    ''' la_key (saup, weibgu, chart, yuhyung, jinchal, ymd, ...); "" for a shorter key.
    ''' </summary>
    Public ReadOnly Property PresYmd As String
        Get
            Dim fields = Split(Key & "", ",")
            Return If(fields.Length > 5, fields(5), "")
        End Get
    End Property

    Public Sub New(dr As IDataReader)
        ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(Of BlwaitModel)(Me, dr)
    End Sub
End Class
