Public Class StartTests
    <Fact>
    Public Sub WrongPasswordIsRefusedAndTheLoginStays()
        Dim f = Login(ID, "wrong")
        Assert.False(f.loginSuccessed)
        Assert.True(f.Visible)
        f.Close()
    End Sub
End Class
