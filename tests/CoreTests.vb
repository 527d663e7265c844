Public Class CoreTests
    <Fact>
    Public Sub LoginWithRightPasswordFillsTheSession()
        Assert.True(Login())
        Assert.Equal("admin", Ps_ID)
        Assert.Equal("Administrator", Ps_Name)
        Assert.Equal("Administrator", Ps_Group)
        Assert.Equal(1, Ps_ap11)
    End Sub

    <Fact>
    Public Sub LoginWithWrongPasswordIsRefused()
        Assert.False(Login("admin", "wrong"))
        Assert.Equal("", Ps_ID)
        Assert.Contains(Messages, Function(m) m.Contains("Wrong user or password"))
    End Sub
End Class
