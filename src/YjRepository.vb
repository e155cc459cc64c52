' Writes a joined ys/jk HealthClaimModel into a caller-named combined table with MySQL REPLACE
' INTO, in a short form and a longer form.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class YjRepository
    ''' <summary>
    ''' Fills 15 columns from the model and leaves ys_etc1 to ys_etc4 and ys_jinchal as empty
    ''' strings.
    ''' </summary>
    Public Shared Sub YjReplaceAdd(tJoin As HealthClaimModel, yjTable As String)
        ' Hmcode is split: the first two characters go to ys_hcode and characters three and four
        ' to ys_mcode, so 'AB12XY' gives 'AB' and '12'; a code shorter than three characters
        ' leaves ys_mcode empty.
        Dim sql As String = $" REPLACE INTO {yjTable} 
     ( 
 ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode,
 jk_bodanga, jk_tejang, ys_yewe, jk_bogu, jk_bogasan,
 jk_ymd, ys_jungji, ys_bunryu, ys_yakgu, ys_wechk,
 ys_etc1, ys_etc2, ys_jinchal, ys_etc3, ys_etc4 
      ) 
 VALUES(
     '{Esc(tJoin.Code)}', '{Esc(tJoin.Ycode)}', '{Esc(tJoin.Kormyung)}', '{Esc(Left(tJoin.Hmcode, 2))}', '{Esc(Mid(tJoin.Hmcode, 3, 2))}',
     '{Esc(tJoin.Bodanga)}', '{Esc(tJoin.Tejang)}', '{Esc(tJoin.Yewe)}', '{Esc(tJoin.Bogu)}', '{Esc(tJoin.Bogasan)}',
     '{Esc(tJoin.Ymd)}', '{Esc(tJoin.Jungji)}', '{Esc(tJoin.Bunryu)}', '{Esc(tJoin.Yakgu)}', '{Esc(tJoin.Wechk)}',
     '', '', '', '', '' ) "
        My_EXECUTE(myCon, sql, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Adds seven more model columns, including ys_jinchal, and blanks only ys_etc1 to ys_etc3.
    ''' </summary>
    Public Shared Sub ReplaceAdd(tJoin As HealthClaimModel, yjTable As String)
        Dim sql As String = $" REPLACE INTO {yjTable} 
    ( 
ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode,
jk_bodanga, jk_tejang, ys_yewe, jk_bogu, jk_bogasan,
jk_ymd, ys_jungji, ys_bunryu, ys_yakgu, ys_wechk,
ys_hchk, otldrg, ys_bigup, ys_bohoon, ys_jinchal,
ys_notjumsu, ys_basis, ys_etc1, ys_etc2, ys_etc3 
    ) 
VALUES(
    '{Esc(tJoin.Code)}' , '{Esc(tJoin.Ycode)}', '{Esc(tJoin.Kormyung)}', '{Esc(Left(tJoin.Hmcode, 2))}', '{Esc(Mid(tJoin.Hmcode, 3, 2))}',
    '{Esc(tJoin.Bodanga)}', '{Esc(tJoin.Tejang)}', '{Esc(tJoin.Yewe)}', '{Esc(tJoin.Bogu)}', '{Esc(tJoin.Bogasan)}',
    '{Esc(tJoin.Ymd)}', '{Esc(tJoin.Jungji)}', '{Esc(tJoin.Bunryu)}', '{Esc(tJoin.Yakgu)}', '{Esc(tJoin.Wechk)}', '{Esc(tJoin.Hchk)}', '{Esc(tJoin.Notldrg)}', '{Esc(tJoin.Bigup)}', '{Esc(tJoin.Bohoon)}', '{Esc(tJoin.Jinchal)}', 
    '{Esc(tJoin.Notjumsu)}', '{Esc(tJoin.Basis)}', '', '', '' ) "

        My_EXECUTE(myCon, sql, WSREC.DBDir)
    End Sub
End Class
