''' <summary>
''' Drives the budget-plan, plan-assignment, notebook and income/expense entry forms through their
''' controls, then checks the prompts they raise and the rows they leave in the database. The
''' constructor gives each test a fresh database seeded with two income categories, one expense
''' category and one bank account, and opens the main window that each test launches its forms from.
''' Press stands in for a toolbar click: it finds the one button with the given caption and raises
''' the toolbar's click event with it, because toolbar buttons have no click method of their own.
''' Modal dialogs are checked inside Within(...).Run, whose second argument receives the open
''' dialog.
''' </summary>
Public Class PlanAndEntryTests
    Private ReadOnly main As MainForm

    Public Sub New()
        Fresh.Begin()
        ' The category combos list these in this order, so index 0 picks I01 and index 1 picks
        ' I02, as the modify check further down confirms with its first line I01.
        Fresh.Db.RunInsertOrDelete("insert into inout_item values('I01','工资','','收入',''),('I02','奖金','','收入',''),('O01','餐饮','','支出','')")
        ' The account starts at 1000, so a 200 bank income shows as 1200 and its reversal as 1000
        ' again.
        Fresh.Db.RunInsertOrDelete("insert into bankinfo values('工行','001','ann',1000,'','')")
        main = Fresh.MainWindow()
    End Sub

    ''' <summary>
    ''' Single throws if no button, or more than one, carries the caption, so the test fails rather
    ''' than clicking the wrong button.
    ''' </summary>
    Private Shared Sub Press(ByVal bar As ToolBar, ByVal text As String)
        Ui.Raise(bar, "OnButtonClick", New ToolBarButtonClickEventArgs(bar.Buttons.Cast(Of ToolBarButton).Single(Function(b) b.Text = text)))
    End Sub

    <Fact> Public Sub IncomePlanIsMadeSavedAndMadeDefault()
        main.MenuInPlan.PerformClick()
        Dim f As FrmInOutPlan = Fresh.Opened(Of FrmInOutPlan)(main)
        Within(Of FrmInOutPlan_Details).Run(Sub() Press(f.tb1, "新方案"),
            Sub(d)
                ' With no plans stored yet, the new dialog proposes IP01.
                Assert.Equal("IP01", d.txtbh.Text)
                d.txtname.Text = " "
                ' A name of one space is refused like an empty one, so the name is checked after
                ' trimming.
                Assert.Equal({"预算名称项不能为空！"}, MsgBoxes.Answer(Sub() d.cmdsave.PerformClick()))
                d.txtname.Text = "日常"
                ' With a name but no lines, the save is still refused.
                Assert.Equal({"预算内容为空，无法保存！"}, MsgBoxes.Answer(Sub() d.cmdsave.PerformClick()))
                d.cmbitem.SelectedIndex = 0
                Assert.Equal({"项目预算金额项不能为空！"}, MsgBoxes.Answer(Sub() d.cmdadd.PerformClick()))
                d.txtvalue.Text = "3000"
                d.cmdadd.PerformClick()
                d.txtvalue.Text = "10"
                ' Adding the same category a second time is refused, and the first 3000 line
                ' stays.
                Assert.Equal({"该项目已经在下面列表中了！"}, MsgBoxes.Answer(Sub() d.cmdadd.PerformClick()))
                d.cmbitem.SelectedIndex = 1
                d.txtvalue.Text = "500"
                d.cmdadd.PerformClick()
                ' The total is the sum of the listed lines: 3000 + 500.
                Assert.Equal("3500", d.lbltotal.Text)
                Ui.Pick(d.lvw1, 1)
                ' Removing the 500 line before saving leaves 3000, which the database checks below
                ' confirm for the plan total and its single detail row.
                d.MenuDel.PerformClick()
                Assert.Equal({"保存成功！"}, MsgBoxes.Answer(Sub() d.cmdsave.PerformClick()))
            End Sub)
        Assert.Equal("3000", CStr(Fresh.Rows("select * from planmain where bh='IP01'")(0)("totalmoney")))
        Assert.Equal(1, Fresh.Rows("select * from plandetails where bh='IP01'").Count)
        Within(Of FrmInOutPlan_Details).Run(Sub() Press(f.tb1, "新方案"),
            Sub(d)
                ' The next plan takes the next number, IP02.
                Assert.Equal("IP02", d.txtbh.Text)
                d.txtname.Text = "奖金"
                d.cmbitem.SelectedIndex = 1
                d.txtvalue.Text = "800"
                d.cmdadd.PerformClick()
                MsgBoxes.Answer(Sub() d.cmdsave.PerformClick())
            End Sub)
        ' The row picked here holds the first plan, because the modify dialog opens with its name
        ' and its I01 line.
        Ui.Pick(f.lvw1, 1)
        Within(Of FrmInOutPlan_Details).Run(Sub() Press(f.tb1, "修改"), Sub(d) Assert.Equal({"日常", "I01"}, {d.txtname.Text, d.lvw1.Items(0).Text}))
        ' Marking row 1 and then row 0 as default leaves only IP02 flagged, so choosing a new
        ' default clears the old one.
        For Each i As Integer In {1, 0}
            Ui.Pick(f.lvw1, i)
            f.MenuDefault.PerformClick()
        Next
        Assert.Equal("IP02", Fresh.Rows("select * from planmain where defaultplan=1").Cast(Of DataRow).Single()("bh"))
        Assert.EndsWith("当前默认预算方案是： IP02", f.sta1.Panels(0).Text)
        ' The main window's income plan figures come from the default plan IP02, which budgets 800
        ' for I02 and nothing for I01.
        main.inmonth.SelectedIndex = 0
        Assert.Equal({"0", "800"}, {main.inplan1.Text, main.inplan2.Text})
        ' The exit button closes and disposes the plan window.
        Press(f.tb1, "退出")
        Assert.True(f.IsDisposed)
    End Sub

    <Fact> Public Sub PlanKeepsCentsAndSurvivesAFailedSave()
        ' Seeding IP01 makes the new plan IP02 and leaves an existing plan to edit later.
        Fresh.Db.RunInsertOrDelete("insert into planmain values('IP01','一',1,'','in',0)")
        Fresh.Db.RunInsertOrDelete("insert into plandetails values('IP01','I01','工资',1,'')")
        ' A memo column of ten characters, as Jet's text columns have a size.
        Fresh.Db.RunInsertOrDelete("create trigger memo10 before insert on plandetails when length(new.memo)>10 begin select raise(abort,'memo too long'); end")
        main.MenuInPlan.PerformClick()
        Dim f As FrmInOutPlan = Fresh.Opened(Of FrmInOutPlan)(main)
        Within(Of FrmInOutPlan_Details).Run(Sub() Press(f.tb1, "新方案"),
            Sub(d)
                d.txtname.Text = "大"
                d.cmbitem.SelectedIndex = 0
                d.txtvalue.Text = "1234567.89"
                d.cmdadd.PerformClick()
                d.cmbitem.SelectedIndex = 1
                d.txtvalue.Text = "0.01"
                d.cmdadd.PerformClick()
                ' 1234567.89 + 0.01 gives exactly 1234567.90, shown with two decimals, so no cent
                ' is lost in the sum.
                Assert.Equal("1234567.90", d.lbltotal.Text)
                MsgBoxes.Answer(Sub() d.cmdsave.PerformClick())
            End Sub)
        ' The stored total is compared as a Decimal, 1234567.9, so the database keeps the cents
        ' too.
        Assert.Equal(1234567.9D, Fresh.Rows("select * from planmain where bh='IP02'")(0)("totalmoney"))
        Ui.Pick(f.lvw1, 1)
        Within(Of FrmInOutPlan_Details).Run(Sub() Press(f.tb1, "修改"),
            Sub(d)
                d.cmbitem.SelectedIndex = 1
                d.txtvalue.Text = "5"
                ' "eleven char" has eleven characters, one more than the trigger allows.
                d.txtmemo2.Text = "eleven char"
                d.cmdadd.PerformClick()
                ' The database's own error text reaches the user as the message.
                Assert.Equal({"Abort due to constraint violation" & vbCrLf & "memo too long"}, MsgBoxes.Answer(Sub() d.cmdsave.PerformClick()))
            End Sub)
        ' After the failed save, IP01 still has its old name and one detail row, so nothing from
        ' the edit was written.
        Assert.Equal("一", Fresh.Rows("select * from planmain where bh='IP01'")(0)("mc"))
        Assert.Equal(1, Fresh.Rows("select * from plandetails where bh='IP01'").Count)
    End Sub

    <Fact> Public Sub AssignmentReplacesTheMonthsPlan()
        ' Two expense plans with totals of 100 and 200.
        Fresh.Db.RunInsertOrDelete("insert into planmain values('OP01','一',100,'','out',0),('OP02','二',200,'','out',0)")
        Fresh.Db.RunInsertOrDelete("insert into plandetails values('OP01','O01','餐饮',100,''),('OP02','O01','餐饮',200,'')")
        main.MenuPubPlan.PerformClick()
        Dim f As FrmPubPlan = Fresh.Opened(Of FrmPubPlan)(main)
        f.cmbtype.SelectedItem = "支出预算"
        ' Pressing OK with no plan chosen is refused.
        Assert.Equal({"请先选择预算名称！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        ' Both plans are assigned in turn to the month the form starts on, which is the current
        ' month.
        For Each plan As Integer In {0, 1}
            f.cmbname.SelectedIndex = plan
            f.cmdok.PerformClick()
        Next
        Dim rows As DataRowCollection = Fresh.Rows("select * from plan_month")
        ' Only one row is left, for OP02, so a later assignment replaces the month's earlier one
        ' instead of adding a second row.
        Assert.Equal({Format(Today, "yyyy-MM"), "OP02", "二", "支出预算"}, rows.Cast(Of DataRow).Single().ItemArray)
        Assert.Equal(1, f.lvw1.Items.Count)
        main.outmonth.SelectedIndex = 0
        ' The main window's expense plan for the month shows OP02's 200.
        Assert.Equal("200", main.outplan1.Text)
    End Sub

    <Fact> Public Sub AssignmentNeedsAMonth()
        Fresh.Db.RunInsertOrDelete("insert into planmain values('IP01','一',100,'','in',0)")
        ' Here no month ends up selected, so OK is refused for lack of a month even though a plan
        ' is chosen.
        Dim f As New FrmPubPlan("收入预算", "1999-01")
        f.Show()
        f.cmbname.SelectedIndex = 0
        Assert.Equal({"请先选择要指定预算的月份！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
    End Sub

    <Fact> Public Sub NotebookTextComesBack()
        main.NoteBook.PerformClick()
        Dim f As Frm_NoteBook = Fresh.Opened(Of Frm_NoteBook)(main)
        f.txt.Text = "买菜"
        f.Close()
        main.NoteBook.PerformClick()
        ' Text typed in the notebook is kept when the window closes and is shown again when it
        ' reopens.
        Assert.Equal("买菜", Fresh.Opened(Of Frm_NoteBook)(main).txt.Text)
    End Sub

    <Fact> Public Sub IncomeByCashAndBankIsRecordedAndReversed()
        main.MenuAddIn.PerformClick()
        Dim f As FrmInOutLog = Fresh.Opened(Of FrmInOutLog)(main)
        ' An entry with no amount is refused.
        Assert.Equal({"请输入收支项目的金额！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txtmoney.Text = "300"
        f.cmdok.PerformClick()
        main.MenuAddIn.PerformClick()
        f = Fresh.Opened(Of FrmInOutLog)(main)
        f.Rbank.Checked = True
        f.txtmoney.Text = "200"
        ' Paying by bank needs an account to be chosen.
        Assert.Equal({"请选择银行帐号！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.cmbbank.SelectedIndex = 0
        f.cmdok.PerformClick()
        ' Cash holds the 300, and the account holds 1000 + 200 = 1200.
        Assert.Equal(300D, Fresh.Rows("select * from cashcharge")(0)("moneys"))
        Assert.Equal(1200D, Fresh.Rows("select * from bankinfo")(0)("charge"))
        Dim total As DataRow = Fresh.Rows("select * from inoutcharge").Cast(Of DataRow).Single()
        ' Both incomes fall into one category-month row, keyed by the month as a yyyyMM number:
        ' 300 + 200 = 500.
        Assert.Equal({CLng(Format(Today, "yyyyMM")), 500D}, {total("months"), total("moneys")})
        Ui.Pump(1500)
        ' Once the main window has refreshed, its total is cash 300 plus bank 1200.
        Assert.Equal("1500", main.total.Text)
        ' Picking the month raises a question, answered No, before the month's actual income shows
        ' 500.
        MsgBoxes.Answer(Sub() main.inmonth.SelectedIndex = 0, MsgBoxResult.No)
        Assert.Equal("500", main.inreal1.Text)
        main.MenuAddIn.PerformClick()
        f = Fresh.Opened(Of FrmInOutLog)(main)
        Assert.Equal(2, f.lvw1.Items.Count)
        ' The loop runs twice and deletes the top entry each time; the checks after it show that
        ' each deletion reverses its cash, bank and monthly amounts, with the monthly row kept at
        ' 0.
        For Each i As Integer In {1, 0}
            Ui.Pick(f.lvw1, 0)
            f.MenuDEL.PerformClick()
        Next
        Assert.Equal(0D, Fresh.Rows("select * from cashcharge")(0)("moneys"))
        Assert.Equal(1000D, Fresh.Rows("select * from bankinfo")(0)("charge"))
        Assert.Equal(0D, Fresh.Rows("select * from inoutcharge")(0)("moneys"))
    End Sub

    <Fact> Public Sub EntryKeepsAnOperatorNameWithAQuote()
        ' The doubled quote in the SQL stores a user name that contains an apostrophe.
        Fresh.Db.RunInsertOrDelete("insert into users values('O''Brien','',0)")
        ' The default main window is disposed, so only the window for this user remains.
        main.Dispose()
        Dim other As MainForm = Fresh.MainWindow("O'Brien")
        other.MenuAddIn.PerformClick()
        Dim f As FrmInOutLog = Fresh.Opened(Of FrmInOutLog)(other)
        f.txtmoney.Text = "12"
        ' The entry saves without any message, and the log keeps the name with its apostrophe.
        Assert.Empty(MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        Assert.Equal("O'Brien", Fresh.Rows("select * from inout_log").Cast(Of DataRow).Single()("operator"))
    End Sub

    <Fact> Public Sub ExpenseLowersCash()
        main.MenuAddOut.PerformClick()
        Dim f As FrmInOutLog = Fresh.Opened(Of FrmInOutLog)(main)
        f.txtmoney.Text = "45"
        f.cmdok.PerformClick()
        ' From a zero cash balance, an expense of 45 leaves -45, and the monthly row is typed as
        ' an expense.
        Assert.Equal(-45D, Fresh.Rows("select * from cashcharge")(0)("moneys"))
        Assert.Equal("支出", Fresh.Rows("select * from inoutcharge")(0)("types"))
    End Sub
End Class
