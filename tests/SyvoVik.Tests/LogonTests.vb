''' <summary>
''' Checks the logon window against a fresh database for four cases: an empty name, a right password
''' for a user added to the users table, repeated failures, and cancelling. Each result is read from
''' the message box texts, Start.IsLogon and whether the window was disposed.
''' </summary>
Public Class LogonTests
    Private ReadOnly logon As Logon

    Public Sub New()
        Fresh.Begin()
        logon = Logon.Instance
        logon.Show()
    End Sub

    <Fact> Public Sub EmptyNameIsRefused()
        Assert.NotNull(logon.BackgroundImage)
        Dim texts = MsgBoxes.Answer(Sub() logon.cmdok.PerformClick())
        Assert.Equal({"请先输入用户帐号！"}, texts)
        Assert.False(Start.IsLogon)
    End Sub

    <Fact> Public Sub RightPasswordLogsOn()
        Fresh.Db.RunInsertOrDelete("insert into users values('ann','pw',1)")
        logon.txtusername.Text = "ann"
        logon.txtpassword.Text = "pw"
        Assert.Empty(MsgBoxes.Answer(Sub() logon.cmdok.PerformClick()))
        Assert.True(Start.IsLogon)
        Assert.Equal("ann", Start.CuserName)
        Assert.Equal(1S, Start.CuserRight)
        Assert.True(logon.IsDisposed)
    End Sub

    <Fact> Public Sub ThirdFailureCloses()
        logon.txtusername.Text = "demo"
        logon.txtpassword.Text = "wrong"
        Assert.Equal({"密码错误，请重新输入！"}, MsgBoxes.Answer(Sub() logon.cmdok.PerformClick()))
        Assert.Equal({"密码错误，请重新输入！"}, MsgBoxes.Answer(Sub() logon.cmdok.PerformClick()))
        Assert.False(logon.IsDisposed)
        logon.txtusername.Text = "nobody"
        ' The third failure in a row adds the exit message and disposes the window; here it is an
        ' unknown user after two wrong passwords, so both kinds of failure count together.
        Assert.Equal({"查无此用户，请重新输入！", "非法用户，程序将自动退出！"}, MsgBoxes.Answer(Sub() logon.cmdok.PerformClick()))
        Assert.True(logon.IsDisposed)
        Assert.False(Start.IsLogon)
    End Sub

    <Fact> Public Sub CancelCloses()
        logon.cmdcancel.PerformClick()
        Assert.True(logon.IsDisposed)
        Assert.False(Start.IsLogon)
    End Sub
End Class
