' Saves one HealthClaimModel as a row of a caller-named jk-column table with MySQL REPLACE INTO,
' so a row that collides on a unique or primary key is deleted and replaced rather than raising a
' duplicate error. The statement lists the same 37 columns as JkRepository.JkTableInsert.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class HjkRepository

    Public Shared Sub HjkTableInsert(jkR As HealthClaimModel, hjkTable As String)
        With jkR
            ' hjkTable is spliced in unescaped, so it must be a bare table name; every value goes
            ' through Esc and is sent as quoted text, leaving conversion to the column types to
            ' MySQL.
            Dim sql As String = $" REPLACE INTO {hjkTable} 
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
 VALUES ( 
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
