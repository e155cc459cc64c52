' Works on a caller-named ys table: tests whether a code exists, replaces a whole row from a
' HealthClaimModel, and lists code and yakgu pairs with optional code-range, ZZZ9 and yakgu
' filters. Table names are spliced in unescaped; values go through Esc.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class YsRepository
    ''' <summary>
    ''' True when any row has exactly this ys_code.
    ''' </summary>
    Public Shared Function YsExist(ysCode As String, YsTable As String) As Boolean
        Dim sSql As String = $" SELECT * FROM {YsTable}
     WHERE ys_code = '{Esc(ysCode)}' "
        Using rdr = MyReader(myCon, sSql, WSREC.DBDir)
            If rdr.Read Then Return True
            Return False
        End Using

    End Function
    ''' <summary>
    ''' Writes 38 columns with REPLACE INTO, so an existing row with the same unique key is
    ''' overwritten; values keep the column list's order.
    ''' </summary>
    Public Shared Sub YsTableInsert(ysR As HealthClaimModel, YsTable As String)
        With ysR
            Dim sql As String = $" REPLACE INTO {YsTable} 
       ( 
 ys_code, ys_hmcode, ys_yakgu, ys_sutakgu, ys_yoyangno,
 ys_bunryu, ys_danwi, ys_dcode, ys_haesu, ys_ilto,
 ys_day, ys_bucode, ys_skcode, ys_jungji, ys_yewe, 
 ys_gmcode, ys_amp, ys_daycheck, ys_haesucheck, ys_yongbup,
 ys_jobang, ys_chamgo, ys_sungbun, ys_username, ys_minwg,
 ys_maxwg, ys_addwg, ys_minilto, ys_addilto, ys_wechk,
 ys_etc1, ys_etc2, ys_etc3, ys_jinchal, ys_maxilto,
 ys_etc4, ys_etc5, ys_etc6 
       ) 
 VALUES ( 
       '{Esc(.Code)}', '{Esc(.Hmcode)}', '{Esc(.Yakgu)}', '{Esc(.Sutakgu)}', '{Esc(.Yoyangno)}',
       '{Esc(.Bunryu)}', '{Esc(.Danwi)}', '{Esc(.Dcode)}', '{Esc(.Haesu)}', '{Esc(.Ilto)}',
       '{Esc(.Day)}', '{Esc(.Bucode)}', '{Esc(.Skcode)}', '{Esc(.Jungji)}', '{Esc(.Yewe)}',
       '{Esc(.Gmcode)}', '{Esc(.Amp)}', '{Esc(.Daycheck)}', '{Esc(.Haesucheck)}', '{Esc(.Yongbup)}',
       '{Esc(.Jobang)}', '{Esc(.Chamgo)}', '{Esc(.Sungbun)}', '{Esc(.Username)}', '{Esc(.Minwg)}', 
       '{Esc(.Maxwg)}', '{Esc(.Addwg)}', '{Esc(.Minilto)}', '{Esc(.Addilto)}', '{Esc(.Wechk)}',
       '{Esc(.Etc1)}', '{Esc(.Etc2)}', '{Esc(.Etc3)}', '{Esc(.Jinchal)}', '{Esc(.Maxilto)}',
       '{Esc(.Etc4)}', '{Esc(.Etc5)}', '{Esc(.Etc6)}' 
        ) "

            My_EXECUTE(myCon, sql, WSREC.DBDir)

        End With
    End Sub

    ''' <summary>
    ''' No return type is declared, so callers receive Object holding a List(Of YsModel); rows with
    ''' an empty ys_code are always excluded.
    ''' </summary>
    Public Shared Function GetSearchCode(ChkAllvalue As Boolean, ysTable As String, sBase As Boolean, FCode As String, Lcode As String, sYakgu As String)
        Dim sSql As String
        If ChkAllvalue Then
            sSql = $" SELECT ys_code, ys_yakgu FROM {ysTable} 
         WHERE ys_code <> '' "
        Else
            sSql = $" SELECT ys_code, ys_yakgu FROM {ysTable} 
         WHERE ys_code <> '' 
         And ys_code >= '{Esc(FCode)}' 
         And ys_code <= '{Esc(Lcode)}' "
        End If
        ' Unless sBase is set, codes starting with ZZZ9 are left out.
        If sBase = False Then
            sSql += " AND LEFT(ys_code, 4) <> 'ZZZ9' "
        End If
        ' As elsewhere, a blank or '0' sYakgu adds no filter because of the text comparison.
        If Trim(sYakgu) > "0" Then
            sSql += $"AND ys_yakgu = '{Esc(sYakgu)}' "
        End If
        Using rdr = MyReader(myCon, sSql, WSREC.DBDir)
            Dim list As New List(Of YsModel)
            While rdr.Read()
                Dim model As New YsModel
                ' Appending "" turns a DBNull column into an empty string before Trim.
                model.code = Trim(rdr("ys_code") & "")
                model.yakgu = Trim(rdr("ys_yakgu") & "")
                list.Add(model)
            End While
            Return list
        End Using
    End Function

End Class
