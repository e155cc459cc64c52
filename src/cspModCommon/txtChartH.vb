Namespace Global.pelnodexControls
    ''' <summary>
    ''' The chart-number box of the search bars.
    ''' </summary>
    Public Class txtChartH
        Inherits DevComponents.DotNetBar.Controls.TextBoxX

        ''' <summary>
        ''' The typed chart number: "" when the box is empty, a number padded to eight digits
        ''' (123 gives "00000123"), any other text as typed, trimmed.
        ''' </summary>
        Public Function GetChart() As String
            Dim chart As String = Trim(Text)
            If chart <> "" AndAlso IsNumeric(chart) Then Return Format(Val(chart), "00000000")
            Return chart
        End Function
    End Class
End Namespace
