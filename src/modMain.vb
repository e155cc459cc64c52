''' <summary>
''' Initializes the Dapper mapping, runs the login form, and opens the main form only when login
''' succeeded.
''' </summary>
Module modMain
    Public Sub Main()
        cspModCommon.DapperMapper.Initialize()
        Dim F = New frmLogin
        Application.Run(F)
        Dim success As Boolean = F.loginSuccessed
        F.Dispose()
        If success Then
            Application.Run(ellaRioMain)
        End If
    End Sub
End Module
