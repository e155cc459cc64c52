' Saves one HealthClaimModel into a caller-named ys-column table with MySQL REPLACE INTO,
' replacing any row that collides on a unique key. It writes 49 columns, more than the 38 in
' YsRepository.YsTableInsert, including ys_spcode through ys_basis and ys_etc1 to ys_etc5.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class HysRepository
    Public Shared Sub HysTableInsert(ysR As HealthClaimModel, hysTable As String)
        With ysR
            ' hysTable is inserted unescaped and must be a bare table name; each value is escaped
            ' by Esc and quoted as text, and the values must stay in the same order as the column
            ' list because they are matched by position.
            Dim sql As String = $" REPLACE INTO {hysTable}
       ( 
 ys_code, ys_hmcode, ys_yakgu, ys_sutakgu, ys_yoyangno,
 ys_bunryu, ys_danwi, ys_dcode, ys_haesu, ys_ilto,
 ys_day, ys_bucode, ys_skcode, ys_jungji, ys_yewe,
 ys_gmcode, ys_amp, ys_daycheck, ys_haesucheck, ys_yongbup,
 ys_jobang, ys_chamgo, ys_sungbun, ys_username, ys_minwg,
 ys_maxwg, ys_addwg, ys_minilto, ys_addilto, ys_wechk,
 ys_spcode, ys_hchk, ys_notldrg, ys_bigup, ys_bohoon,
 ys_jinchal, ys_maxilto, ys_notjumsu, ys_childilto1, ys_childilto2,
 ys_childilto3, ys_childilto4, ys_subchk, ys_basis, ys_etc1,
 ys_etc2, ys_etc3, ys_etc4, ys_etc5 
       ) 
 VALUES ( 
       '{Esc(.Code)}', '{Esc(.Hmcode)}', '{Esc(.Yakgu)}', '{Esc(.Sutakgu)}', '{Esc(.Yoyangno)}',
       '{Esc(.Bunryu)}', '{Esc(.Danwi)}', '{Esc(.Dcode)}', '{Esc(.Haesu)}', '{Esc(.Ilto)}',
       '{Esc(.Day)}', '{Esc(.Bucode)}', '{Esc(.Skcode)}', '{Esc(.Jungji)}', '{Esc(.Yewe)}',
       '{Esc(.Gmcode)}', '{Esc(.Amp)}', '{Esc(.Daycheck)}', '{Esc(.Haesucheck)}', '{Esc(.Yongbup)}',
       '{Esc(.Jobang)}', '{Esc(.Chamgo)}', '{Esc(.Sungbun)}', '{Esc(.Username)}', '{Esc(.Minwg)}',
       '{Esc(.Maxwg)}', '{Esc(.Addwg)}', '{Esc(.Minilto)}', '{Esc(.Addilto)}', '{Esc(.Wechk)}',
       '{Esc(.Spcode)}', '{Esc(.Hchk)}', '{Esc(.Notldrg)}', '{Esc(.Bigup)}', '{Esc(.Bohoon)}',
       '{Esc(.Jinchal)}', '{Esc(.Maxilto)}', '{Esc(.Notjumsu)}', '{Esc(.Childilto1)}', '{Esc(.Childilto2)}',
       '{Esc(.Childilto3)}', '{Esc(.Childilto4)}', '{Esc(.Subchk)}', '{Esc(.Basis)}', '{Esc(.Etc1)}'
       , '{Esc(.Etc2)}', '{Esc(.Etc3)}', '{Esc(.Etc4)}', '{Esc(.Etc5)}' 
       ) "

            My_EXECUTE(myCon, sql, WSREC.DBDir)

        End With


    End Sub
End Class
