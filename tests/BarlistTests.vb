''' <summary>
''' Seeds two barlist rows, one with a NULL key, logs in, and checks that GetAll returns both as
''' sorted barno:key pairs.
''' </summary>
Public Class BarlistTests
    <Fact>
    Public Sub GetAllReturnsEveryBarlistRow()
        Sql("DELETE FROM cs2002.barlist; INSERT INTO cs2002.barlist (bar_barno, bar_key) VALUES ('001', 'k1'), ('002', NULL)")
        Login()
        Dim list = BarlistRepository.GetAll()
        Assert.Equal({"001:k1", "002:"}, list.Select(Function(b) b.Barno & ":" & b.Key).OrderBy(Function(x) x))
    End Sub
End Class
