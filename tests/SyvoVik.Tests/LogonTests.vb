Public Class LogonTests
    Public Sub New()
        Fresh.Begin()
    End Sub

    <Fact> Public Sub EmptyNameIsRefused()
        Dim logon As Logon = Logon.Instance
        logon.Show()
        Assert.NotNull(logon.BackgroundImage)
        Dim texts = MsgBoxes.Answer(Sub() logon.cmdok.PerformClick())
        Assert.Equal({"请先输入用户帐号！"}, texts)
        Assert.False(Start.IsLogon)
    End Sub
End Class
