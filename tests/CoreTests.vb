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

Public Class MainMenuTests
    <Fact>
    Public Sub AdminSeesEveryToolAndAToolOpensItsFormAsAChildWindow()
        Assert.True(Login())
        Dim allVisible As Boolean, child As Form = Nothing, closed As Boolean
        Run(Sub()
                Dim main As New FrmMain With {.lfrmlogin = False}
                main.Show()
                main.PVFMenu()
                main.PVTMenu()
                allVisible = Enumerable.Range(0, main.TBarM.Tools.Count).All(Function(i) main.TBarM.Tools(i).SharedProps.Visible)
                ClickToolbarTool(main.TBarM, "MSPL")
                child = main.MdiChildren.FirstOrDefault
                ClickToolbarTool(main.TBarM, "MSHP2")
                closed = main.IsDisposed
            End Sub)
        Assert.True(allVisible)
        Assert.IsType(Of FrmCust)(child)
        Assert.True(closed)
    End Sub
End Class
