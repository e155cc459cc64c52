Imports cspModCommon

Public Class StartTests
    <Fact>
    Public Sub RightLoginLoadsTheSettingsAndOpensEveryPage()
        Dim f = Login()
        Assert.True(f.loginSuccessed)
        ' A successful login loads the database name and the saup row for branch 1.
        Assert.Equal("cs2002", WSREC.DBDir)
        Assert.Equal("엘라의원", WKSREC(1).SangHo)

        Dim main = OpenMain("tpDanga")
        ' Page captions are compared in tab order.
        Assert.Equal({"단가변환", "약수가추가", "인적사항", "최종내원일변환", "일괄자격확인", "로그조회", "개인정보동의", "채혈정리", "약수가임시수정", "검사변환"},
                     main.tabMain.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
        main.Close()
    End Sub

    <Theory>
    <InlineData("", "ella1234", "아이디를 입력하세요.")>
    <InlineData("ella", "wrong", "로그인에 실패하였습니다.")>
    Public Sub RefusedLoginSaysSoAndStays(id As String, pwd As String, message As String)
        ' Login fills messages ByRef with every message box text the click produced.
        Dim messages As List(Of String) = Nothing
        Dim f = Login(id, pwd, messages)
        ' Exactly one box must appear; StartsWith allows text after the expected message.
        Assert.StartsWith(message, Assert.Single(messages))
        Assert.False(f.loginSuccessed)
        ' A refused login leaves the login form open for another try.
        Assert.True(f.Visible)
        f.Close()
    End Sub
End Class
