' Reads and writes rows of a caller-named jk table, selected by jk_code and the text date jk_ymd.
' Lookups test for an exact row, or fetch the nearest row before or after a date, optionally
' narrowed by jk_bogasan. Writes replace whole rows, update two price columns, or delete from a
' date onward. Table names enter the SQL unescaped, values through Esc.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class JkRepository
    ''' <summary>
    ''' Removes the code's rows dated on or after ymd; dates are compared as text, so ymd must use
    ''' the same fixed-width format as jk_ymd.
    ''' </summary>
    Public Shared Sub DeleteJkCode(jkTable As String, code As String, ymd As String)
        Dim sql As String = $" DELETE FROM {jkTable}
            WHERE jk_code = '{Esc(code)}' 
            And jk_ymd >= '{Esc(ymd)}' "
        My_EXECUTE(myCon, sql, WSREC.DBDir)
    End Sub
    ''' <summary>
    ''' True when at least one row has exactly this code and date.
    ''' </summary>
    Public Shared Function JkExist(ysCode As String, Ymd As String, jkTable As String) As Boolean
        Dim sSql As String = $" SELECT * FROM {jkTable} 
     WHERE jk_code = '{Esc(ysCode)}' 
     AND jk_ymd = '{Esc(Ymd)}' "
        Using rdr = MyReader(myCon, sSql, WSREC.DBDir)
            If (rdr.Read) Then
                Return True
            Else
                Return False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Returns the newest row for the code dated on or before Ymd, or Nothing when none qualifies;
    ''' sBase excludes rows whose jk_ycode begins with ZZZ.
    ''' </summary>
    Public Shared Function GetJkDataDESC(JkTable As String, ysCode As String, Ymd As String, sBase As Boolean, sGasan As String) As HealthClaimModel
        Dim sSql As String = $" SELECT * FROM {JkTable}
    WHERE jk_code = '{Esc(ysCode)}' 
    And jk_ymd <= '{Esc(Ymd)}'"
        If sBase Then
            sSql += " AND LEFT(jk_ycode, 3) <> 'ZZZ' "
        End If
        ' This is a string comparison: a blank or '0' sGasan skips the filter, while '1' or '2'
        ' adds it; Trim turns Nothing into blank.
        If Trim(sGasan) > "0" Then
            sSql += $" AND jk_bogasan = '{Esc(sGasan)}' "
        End If
        sSql += " ORDER BY jk_ymd DESC "
        sSql += " LIMIT 1 "

        Using rdr = MyReader(myCon, sSql, WSREC.DBDir)
            If rdr.Read Then
                Return New HealthClaimModel(rdr)
            End If
            Return Nothing
        End Using
    End Function

    ''' <summary>
    ''' Returns the earliest row for the code dated strictly after Ymd, or Nothing; only the first
    ''' row read is used, so the ascending order is what picks it.
    ''' </summary>
    Public Shared Function GetJkDataASC(JkTable As String, ysCode As String, Ymd As String, sBase As Boolean, sGasan As String) As HealthClaimModel
        Dim sSql As String = $" SELECT * FROM  {JkTable} 
    WHERE jk_code = '{Esc(ysCode)}' 
    AND jk_ymd > '{Esc(Ymd)}'"
        If Trim(sGasan) > "0" Then
            sSql += $"AND jk_bogasan = '{Esc(sGasan)}' "
        End If
        sSql += " ORDER BY jk_ymd ASC "

        Using rdr = MyReader(myCon, sSql, WSREC.DBDir)
            If rdr.Read Then
                Return New HealthClaimModel(rdr)

            End If
            Return Nothing
        End Using
    End Function

    ''' <summary>
    ''' Both prices are interpolated as quoted text of the Double values; only the row matching code
    ''' and date exactly changes.
    ''' </summary>
    Public Shared Sub UpdateJkTable(JkTable As String, jbDanga As Double, ilDanga As Double, ysCode As String, Jkymd As String)
        Dim sSql = $" UPDATE {JkTable} SET 
  jk_jbdanga = '{jbDanga}',
  jk_ildanga = '{ilDanga}'
  WHERE jk_code = '{Esc(ysCode)}' 
  AND jk_ymd = '{Esc(Jkymd)}' "

        My_EXECUTE(myCon, sSql, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Same 37-column REPLACE as HjkRepository.HjkTableInsert, aimed at the caller's jk table.
    ''' </summary>
    Public Shared Sub JkTableInsert(jkR As HealthClaimModel, jkTable As String)
        With jkR
            Dim sql As String = $" REPLACE INTO {jkTable} 
       (
 jk_code, jk_ymd, jk_ycode, jk_kormyung, jk_engmyung,
 jk_tejang, jk_bogu, jk_bogasan, jk_jbgu, jk_jbgasan,
 jk_sjgu, jk_sjgasan, jk_gHcheck, jk_smcheck, jk_naicheck,
 jk_xraycheck, jk_macheck, jk_ycodecheck, jk_bodanga, jk_bokdanga,
 jk_bosdanga, jk_jbdanga, jk_jbkdanga, jk_jbsdanga, jk_ildanga,
 jk_noincheck, jk_extend, jk_daeche, jk_username, jk_addPct,
 jk_minusPct, jk_dur, jk_age, jk_agedanwi, jk_etc1,
 jk_etc2, jk_etc3 
       ) 
 VALUES( 
       '{Esc(.Code)}', '{Esc(.Ymd)}', '{Esc(.Ycode)}', '{Esc(.Kormyung)}', '{Esc(.Engmyung)}',
       '{Esc(.Tejang)}', '{Esc(.Bogu)}', '{Esc(.Bogasan)}', '{Esc(.Jbgu)}', '{Esc(.Jbgasan)}',
       '{Esc(.Sjgu)}', '{Esc(.Sjgasan)}', '{Esc(.GHcheck)}', '{Esc(.Smcheck)}', '{Esc(.Naicheck)}', 
       '{Esc(.Xraycheck)}', '{Esc(.Macheck)}', '{Esc(.Ycodecheck)}', '{Esc(.Bodanga)}', '{Esc(.Bokdanga)}',
       '{Esc(.Bosdanga)}', '{Esc(.Jbdanga)}', '{Esc(.Jbkdanga)}', '{Esc(.Jbsdanga)}', '{Esc(.Ildanga)}',
       '{Esc(.Noincheck)}', '{Esc(.Extend)}', '{Esc(.Daeche)}', '{Esc(.Username)}', '{Esc(.AddPct)}', 
       '{Esc(.MinusPct)}', '{Esc(.Dur)}', '{Esc(.Age)}', '{Esc(.Agedanwi)}', '{Esc(.Etc1)}',
       '{Esc(.Etc2)}', '{Esc(.Etc3)}' 
       ) "

            My_EXECUTE(myCon, sql, WSREC.DBDir)

        End With
    End Sub

End Class
