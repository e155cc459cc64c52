''' <summary>
''' Flat record of values, nearly all held as String, so any numeric or date-like content stays text
''' until a caller converts it. Only Maxilto and Childilto1 to Childilto4 are typed Decimal. There
''' are no methods beyond the two constructors, so the class has no validation or derived values of
''' its own.
''' </summary>
Public Class HealthClaimModel
    Public Property Code As String
    Public Property Ymd As String
    Public Property Ycode As String
    Public Property Kormyung As String
    Public Property Engmyung As String
    Public Property Engname As String
    Public Property Tejang As String
    Public Property Bogu As String
    Public Property Bogasan As String
    Public Property Jbgu As String
    Public Property Jbgasan As String
    Public Property Sjgu As String
    Public Property Sjgasan As String
    Public Property GHcheck As String
    Public Property Smcheck As String
    Public Property Naicheck As String
    Public Property Xraycheck As String
    Public Property Macheck As String
    Public Property Ycodecheck As String
    Public Property Bodanga As String
    Public Property Bokdanga As String
    Public Property Bosdanga As String
    Public Property Jbdanga As String
    Public Property Jbkdanga As String
    Public Property Jbsdanga As String
    Public Property Ildanga As String
    Public Property Noincheck As String
    Public Property Extend As String
    Public Property Daeche As String
    Public Property Username As String
    Public Property AddPct As String
    Public Property MinusPct As String
    Public Property Dur As String
    Public Property Age As String
    Public Property Agedanwi As String
    Public Property Productcode As String
    Public Property Special As String
    Public Property Notbatch As String
    Public Property Multiple As String
    Public Property Hmcode As String
    Public Property Yakgu As String
    Public Property Sutakgu As String
    Public Property Yoyangno As String
    Public Property Bunryu As String
    Public Property Danwi As String
    Public Property Dcode As String
    Public Property Haesu As String
    Public Property Ilto As String
    Public Property Day As String
    Public Property Bucode As String
    Public Property Bubcode As String
    Public Property Skcode As String
    Public Property Jungji As String
    Public Property Yewe As String
    Public Property Gmcode As String
    Public Property Amp As String
    Public Property Daycheck As String
    Public Property Haesucheck As String
    Public Property Yongbup As String
    Public Property Jobang As String
    Public Property Chamgo As String
    Public Property Sungbun As String
    Public Property Minwg As String
    Public Property Maxwg As String
    Public Property Addwg As String
    Public Property Minilto As String
    Public Property Addilto As String
    Public Property Wechk As String
    Public Property Spcode As String
    Public Property Hchk As String
    Public Property Notldrg As String
    Public Property Bigup As String
    Public Property Bohoon As String
    Public Property Jinchal As String
    ''' <summary>
    ''' Decimal unlike its neighbours, so on an instance built with the parameterless constructor it
    ''' reads 0 rather than Nothing. Callers cannot tell an unset value from a real zero.
    ''' </summary>
    Public Property Maxilto As Decimal
    Public Property Notjumsu As String
    ''' <summary>
    ''' Childilto1 through Childilto4 are four separate Decimal properties, not a collection. Each
    ''' one defaults to 0, and code that handles them must name each one.
    ''' </summary>
    Public Property Childilto1 As Decimal
    Public Property Childilto2 As Decimal
    Public Property Childilto3 As Decimal
    Public Property Childilto4 As Decimal
    Public Property Subchk As String
    Public Property Basis As String
    Public Property Notacting As String
    Public Property Acctdept As String
    Public Property Acctmyung As String
    ''' <summary>
    ''' Etc1 through Etc25 are 25 String properties with no behaviour attached. Each stays Nothing
    ''' unless it is assigned or filled by the reader constructor.
    ''' </summary>
    Public Property Etc1 As String
    Public Property Etc2 As String
    Public Property Etc3 As String
    Public Property Etc4 As String
    Public Property Etc5 As String
    Public Property Etc6 As String
    Public Property Etc7 As String
    Public Property Etc8 As String
    Public Property Etc9 As String
    Public Property Etc10 As String
    Public Property Etc11 As String
    Public Property Etc12 As String
    Public Property Etc13 As String
    Public Property Etc14 As String
    Public Property Etc15 As String
    Public Property Etc16 As String
    Public Property Etc17 As String
    Public Property Etc18 As String
    Public Property Etc19 As String
    Public Property Etc20 As String
    Public Property Etc21 As String
    Public Property Etc22 As String
    Public Property Etc23 As String
    Public Property Etc24 As String
    Public Property Etc25 As String
    ''' <summary>
    ''' Leaves every String property as Nothing and every Decimal property as 0. Callers can then
    ''' create an empty record and assign properties one by one.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Sets no property directly. It hands the instance and the reader to the helper, so which
    ''' properties get values depends entirely on that helper and on the reader the caller supplies.
    ''' </summary>
    Public Sub New(dr As IDataReader)
        ' The type argument is fixed to HealthClaimModel, not taken from the runtime type of Me. A
        ' derived class calling this constructor still passes this base type to the helper.
        ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(Of HealthClaimModel)(Me, dr)
    End Sub


End Class
