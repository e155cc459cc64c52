' Queries the ys and jk tables joined on ys_code = jk_code and returns each joined row as a
' HealthClaimModel. GetAllValue and GetValue read from a fixed database and order by code, then
' date. GetYsJkValue reads from WSREC.DBDir, leaves the order to MySQL, and adds ZZZ, yakgu and
' gasan filters.
Imports System.ComponentModel.DataAnnotations
Imports cspModCommon

Public Class YsJkRepository
    ''' <summary>
    ''' Used by GetAllValue and GetValue in place of WSREC.DBDir.
    ''' </summary>
    Const DATABASE = "test"
    Public Shared Function GetAllValue(ysTable As String, jkTable As String, ymd As String, chkKibonvalue As Boolean) As List(Of HealthClaimModel)
        Dim sSql As String = $" SELECT * FROM {ysTable}, {jkTable} 
      WHERE ys_code = jk_code 
      And jk_ymd >= '{Esc(ymd)}' "
        ' Unless chkKibonvalue is set, codes starting with ZZZ9 are dropped.
        If chkKibonvalue = False Then
            sSql += " AND LEFT(jk_code,4) <> 'ZZZ9' "
        End If
        sSql += " ORDER BY ys_code ASC, jk_ymd ASC "

        Dim list As New List(Of HealthClaimModel)
        Using rdr = MyReader(myCon, sSql, DATABASE)
            While rdr.Read()
                Dim model = New HealthClaimModel(rdr)
                list.Add(model)
            End While
        End Using
        Return list
    End Function

    ''' <summary>
    ''' The code bounds are inclusive text comparisons, so scode 'A' and ecode 'B' keep 'A', 'A5'
    ''' and 'B' but not 'B1'.
    ''' </summary>
    Public Shared Function GetValue(ysTable As String, jkTable As String, scode As String, ecode As String, ymd As String, chkKibonvalue As Boolean) As List(Of HealthClaimModel)
        Dim sSql As String = $" SELECT * FROM {ysTable}, {jkTable} 
      WHERE ys_code = jk_code 
      AND jk_code >= '{Esc(scode)}' 
      AND jk_code <= '{Esc(ecode)}' 
      AND jk_ymd >= '{Esc(ymd)}' "
        If chkKibonvalue = False Then
            sSql += " AND LEFT(jk_code,4) <> 'ZZZ9' "
        End If
        sSql += " ORDER BY ys_code ASC, jk_ymd ASC "
        Dim list As New List(Of HealthClaimModel)
        Using rdr = MyReader(myCon, sSql, DATABASE)
            While rdr.Read()
                Dim model = New HealthClaimModel(rdr)
                list.Add(model)
            End While
        End Using
        Return list
    End Function

    Public Shared Function GetYsJkValue(ChkAllvalue As String, ysTable As String, jktable As String, fCode As String, lCode As String, sbase As Boolean, sYakgu As String, sGasan As String) As List(Of HealthClaimModel)
        Dim sSql As String
        ' ChkAllvalue is a String converted to Boolean: 'True' skips the code range, 'False'
        ' applies fCode to lCode, and text that is neither a Boolean nor a number throws
        ' InvalidCastException.
        If ChkAllvalue Then
            sSql = $" SELECT * FROM {ysTable}, {jktable} 
         WHERE ys_code = jk_code "
        Else
            sSql = $" Select * FROM {ysTable}, {jktable} 
         WHERE ys_code = jk_code 
         And jk_code >= '{Esc(fCode)}' 
         AND jk_code <= '{Esc(lCode)}' "
        End If
        ' sbase drops rows whose jk_ycode starts with ZZZ; otherwise rows whose ys_code starts
        ' with ZZZ9 are dropped instead.
        If sbase Then
            sSql += " AND LEFT(jk_ycode, 3) <> 'ZZZ' "
        Else
            sSql += " AND LEFT(ys_code,4) <> 'ZZZ9' "
        End If
        If Trim(sYakgu) > "0" Then
            sSql += $" AND ys_yakgu = '{Esc(sYakgu)}' "
        End If
        If Trim(sGasan) > "0" Then
            sSql += $" AND jk_bogasan = '{Esc(sGasan)}' "
        End If

        Dim list As New List(Of HealthClaimModel)
        Using rdr = MyReader(myCon, sSql, WSREC.DBDir)
            While rdr.Read()
                Dim model = New HealthClaimModel(rdr)
                list.Add(model)
            End While
        End Using
        Return list

    End Function
End Class
