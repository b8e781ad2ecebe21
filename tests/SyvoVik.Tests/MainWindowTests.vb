''' <summary>
''' Checks what the main window shows after logging on as demo: the status bar, the money totals,
''' the month's income and spending against the plan, the refresh driven by MainForm.ISchange, and
''' the syslog entries written on logon and exit. xUnit builds a new instance for every test, so
''' each test starts from the fresh database the constructor makes.
''' </summary>
Public Class MainWindowTests
    Public Sub New()
        Fresh.Begin()
    End Sub

    <Fact> Public Sub ShowsUserDateTotalsAndLogsTheLogon()
        Fresh.Db.RunInsertOrDelete("update cashcharge set moneys=100")
        Fresh.Db.RunInsertOrDelete("insert into bankinfo values('B','001','ann',1500,'',''),('C','002','ann',500,'','')")
        Fresh.Db.RunInsertOrDelete("insert into fundinfo values('F1','fund',1.25,800,'2026-01-01','')")
        Fresh.Db.RunInsertOrDelete("insert into lend (signname,moneys,paiedmoneys,status) values('借进',5000,2000,0),('借出',1000,400,0)")
        Dim main As MainForm = Fresh.MainWindow()
        Assert.Equal("demo", main.stamain.Panels(0).Text)
        Assert.Equal(Format(Today, "yyyy-MM-dd"), main.stamain.Panels(1).Text)
        ' Bank is 1500+500=2000 and fund is 800 shares × 1.25 = 1000; the total is
        ' 100+2000+1000−(5000−2000)+(1000−400)=700.
        Assert.Equal({"100", "2000", "1000", "700"}, {main.cash.Text, main.bank.Text, main.fund.Text, main.total.Text})
        Assert.EndsWith("未注册", main.Text)
        Dim log As DataTable = Fresh.Db.RunSelect("select * from syslog", "t")
        Assert.Equal("登录家庭财务小管家", log.Rows(0)("texts"))
        Assert.Equal("demo", log.Rows(0)("users"))
    End Sub

    <Fact> Public Sub MonthShowsPlanOfTheMonthElseTheDefaultPlan()
        Dim month As String = Format(Today, "yyyy-MM")
        Fresh.Db.RunInsertOrDelete("insert into inout_item values('I01','工资','','收入',''),('I02','奖金','','收入','')")
        Fresh.Db.RunInsertOrDelete("insert into planmain values('IP01','默认',0,'','in',1),('IP02','本月',0,'','in',0)")
        Fresh.Db.RunInsertOrDelete("insert into plandetails values('IP01','I01','工资',3000,''),('IP02','I01','工资',5000,''),('IP02','I02','奖金',1000,'')")
        Fresh.Db.RunInsertOrDelete("insert into inoutcharge values(" & Format(Today, "yyyyMM") & ",4200,'工资','收入')")
        Dim main As MainForm = Fresh.MainWindow()
        main.inmonth.SelectedItem = month
        ' With no plan_month row, the default plan IP01 applies: 3000 planned against 4200
        ' received, which is 1200 more.
        Assert.Equal({"工资:", "3000", "4200"}, {main.inname1.Text, main.inplan1.Text, main.inreal1.Text})
        Assert.Equal("该月总收入：4200 元, 多收入：1200 元", main.instatus.Text)
        Fresh.Db.RunInsertOrDelete("insert into plan_month values('" & month & "','IP02','本月','收入预算')")
        ' Clearing the choice first makes selecting the same month again count as a change.
        main.inmonth.SelectedIndex = -1
        main.inmonth.SelectedItem = month
        ' Now IP02 applies: 5000 and 1000 planned against 4200 and 0 received, so 6000−4200=1800
        ' short.
        Assert.Equal({"5000", "1000", "0"}, {main.inplan1.Text, main.inplan2.Text, main.inreal2.Text})
        Assert.Equal("该月总收入：4200元， 少收入：1800 元", main.instatus.Text)
    End Sub

    <Fact> Public Sub MonthWithoutPlanOffersTheAssignment()
        Fresh.Db.RunInsertOrDelete("insert into inout_item values('O01','餐饮','','支出','')")
        Fresh.Db.RunInsertOrDelete("insert into inoutcharge values(" & Format(Today, "yyyyMM") & ",299.6,'餐饮','支出')")
        Dim main As MainForm = Fresh.MainWindow()
        ' Choosing a month with no spending plan offers to assign one; answering No shows 0
        ' planned, so all 299.6 spent counts as over.
        Dim texts = MsgBoxes.Answer(Sub() main.outmonth.SelectedIndex = 0, MsgBoxResult.No)
        Assert.Equal({"您还没有为该月指定支出计划，马上指定请按 [是]，其它请按 [否]!"}, texts)
        Assert.Equal({"餐饮:", "0", "299.6"}, {main.outname1.Text, main.outplan1.Text, main.outreal1.Text})
        Assert.Equal("该月总支出：299.6 元, 多支出：299.6 元", main.outstatus.Text)
    End Sub

    <Fact> Public Sub ChangeFromAnotherWindowRefreshesTotals()
        Dim main As MainForm = Fresh.MainWindow()
        Fresh.Db.RunInsertOrDelete("update cashcharge set moneys=250")
        Ui.Pump(1500)
        ' A database change alone is not shown; the timer reloads the totals only once
        ' MainForm.ISchange is set.
        Assert.Equal("0", main.cash.Text)
        MainForm.ISchange = True
        Ui.Pump(1500)
        Assert.Equal("250", main.cash.Text)
    End Sub

    <Fact> Public Sub ClosingAsksAndLogs()
        Dim main As MainForm = Fresh.MainWindow()
        ' Answering No cancels the close; answering Yes closes the window and writes one exit
        ' entry to syslog.
        Assert.Equal({"您真的要退出吗？"}, MsgBoxes.Answer(Sub() main.Close(), MsgBoxResult.No))
        Assert.False(main.IsDisposed)
        MsgBoxes.Answer(Sub() main.Close(), MsgBoxResult.Yes)
        Assert.True(main.IsDisposed)
        Assert.Equal(1, Fresh.Db.RunSelect("select * from syslog where texts='退出家庭财务小管家'", "t").Rows.Count)
    End Sub

    <Fact> Public Sub CloseSystemClosesWithoutAsking()
        Dim main As MainForm = Fresh.MainWindow()
        Assert.Empty(MsgBoxes.Answer(Sub() main.MenuClose.PerformClick()))
        Assert.True(main.IsDisposed)
    End Sub
End Class
