''' <summary>
''' Drives the administration features from the main window: users, categories, bank accounts,
''' securities, the system log, the autostart registry value, data reset, migration from an older
''' database file, backup and restore, and the rights check on admin menus. Each test starts from a
''' reset database and a main window logged in as the default user "demo", who can open every admin
''' form. Tests add any other rows they need with SQL and read results back through Fresh.Rows.
''' Labels on the main window are checked only after a pause long enough for the window to refresh
''' them.
''' </summary>
Public Class SystemTests
    Private ReadOnly main As MainForm

    Public Sub New()
        Fresh.Begin()
        main = Fresh.MainWindow()
    End Sub

    <Fact> Public Sub UsersAddModifyAndDelete()
        main.Menuuser.PerformClick()
        Dim f As FrmUsers = Fresh.Opened(Of FrmUsers)(main)
        f.cmdadd.PerformClick()
        f.txtusername.Text = "demo"
        ' A new user may not reuse the existing default name.
        Assert.Equal({"该用户名已存在，请重新输入！"}, MsgBoxes.Answer(Sub() f.cmdsave.PerformClick()))
        f.txtusername.Text = "ann"
        f.txtpassword.Text = "a"
        f.txtconform.Text = "b"
        ' The two password boxes must match.
        Assert.Equal({"两次输入的密码不一致，请重新输入！"}, MsgBoxes.Answer(Sub() f.cmdsave.PerformClick()))
        f.txtpassword.Text = "pw"
        f.txtconform.Text = "pw"
        f.cmdsave.PerformClick()
        ' The list now shows the default user and the new one.
        Assert.Equal(2, f.lvw1.Items.Count)
        Ui.Pick(f.lvw1, 1)
        f.cmdmodify.PerformClick()
        ' Modify acts on the picked second row, and checking R1 stores rights 0 along with the new
        ' password.
        f.R1.Checked = True
        f.txtpassword.Text = "new"
        f.txtconform.Text = "new"
        f.cmdsave.PerformClick()
        Dim ann As DataRow = Fresh.Rows("select * from users where username='ann'")(0)
        Assert.Equal({"new", "0"}, {ann("password"), CStr(ann("rights"))})
        Ui.Pick(f.lvw1, 1)
        ' Deleting asks for confirmation by name, and Yes removes the user.
        Assert.Equal({"您真的要删除用户 ann 吗?"}, MsgBoxes.Answer(Sub() f.cmddel.PerformClick(), MsgBoxResult.Yes))
        Ui.Pick(f.lvw1, 0)
        ' The last user cannot be deleted, because nobody could log in otherwise.
        Assert.Equal({"系统至少必须保留一个用户，否则将无法登录！"}, MsgBoxes.Answer(Sub() f.cmddel.PerformClick()))
        Assert.Equal(1, Fresh.Rows("select * from users").Count)
    End Sub

    <Fact> Public Sub CategoriesGetTheNextCode()
        main.MenuInOutItem.PerformClick()
        Dim f As FrmInOutItems = Fresh.Opened(Of FrmInOutItems)(main)
        f.MenuAdd.PerformClick()
        ' The first income category gets I01: the prefix comes from the type and the number counts
        ' up.
        Assert.Equal("I01", f.txtdai.Text)
        ' A blank name is refused.
        Assert.Equal({"项目名称不能为空！"}, MsgBoxes.Answer(Sub() f.cmdsave.PerformClick()))
        f.txtname.Text = "工资"
        f.cmdsave.PerformClick()
        f.MenuAdd.PerformClick()
        ' The next income code is I02.
        Assert.Equal("I02", f.txtdai.Text)
        f.txtdai.Text = ""
        ' Clearing the proposed code makes the save refuse for an empty code.
        Assert.Equal({"项目代号不能为空！"}, MsgBoxes.Answer(Sub() f.cmdsave.PerformClick()))
        f.cmbtype.SelectedIndex = 1
        f.MenuAdd.PerformClick()
        ' Switching the type to expense restarts the numbering under the O prefix.
        Assert.Equal("O01", f.txtdai.Text)
        f.txtname.Text = "餐饮"
        f.cmdsave.PerformClick()
        Ui.Pick(f.lvw1, 0)
        f.MenuModify.PerformClick()
        f.txtname.Text = "伙食"
        f.cmdsave.PerformClick()
        ' Modify renames the category in place under the same code.
        Assert.Equal("伙食", Fresh.Rows("select * from inout_item where bh='O01'")(0)("names"))
        Ui.Pick(f.lvw1, 0)
        MsgBoxes.Answer(Sub() f.MenuDelete.PerformClick(), MsgBoxResult.Yes)
        ' Deleting the expense category leaves only the income one.
        Assert.Equal(1, Fresh.Rows("select * from inout_item").Count)
    End Sub

    <Fact> Public Sub BankAccountsAddModifyAndDelete()
        main.MenuBankInfo.PerformClick()
        Dim f As FrmBankInfo = Fresh.Opened(Of FrmBankInfo)(main)
        f.menuadd.PerformClick()
        f.txtbankname.Text = "工行"
        ' An account number is required.
        Assert.Equal({"帐号不能为空，请重新输入！"}, MsgBoxes.Answer(Sub() f.cmdsave.PerformClick()))
        f.txtaccount.Text = "001"
        f.txtname.Text = "ann"
        f.txtcharge.Text = "1500"
        f.cmdsave.PerformClick()
        f.menuadd.PerformClick()
        f.txtbankname.Text = "农行"
        f.txtaccount.Text = "001"
        f.txtname.Text = "bob"
        ' A second account with the same number is refused even though the bank name differs.
        Assert.Equal({"该帐户已经存在，请重新输入！"}, MsgBoxes.Answer(Sub() f.cmdsave.PerformClick()))
        Ui.Pick(f.lvw1, 0)
        f.menumodify.PerformClick()
        f.txtcharge.Text = "1800"
        f.txtmemo.Text = "工资卡"
        f.cmdsave.PerformClick()
        Dim row As DataRow = Fresh.Rows("select * from bankinfo")(0)
        ' Modify rewrites the balance and memo while keeping the bank name.
        Assert.Equal({"工行", "1800", "工资卡"}, {row("bankname"), CStr(row("charge")), row("memo")})
        Ui.Pump(3500)
        ' The main window's bank label picks up the new balance after it refreshes.
        Assert.Equal("1800", main.bank.Text)
        Ui.Pick(f.lvw1, 0)
        MsgBoxes.Answer(Sub() f.menudel.PerformClick(), MsgBoxResult.Yes)
        Assert.Equal(0, Fresh.Rows("select * from bankinfo").Count)
    End Sub

    <Fact> Public Sub SecuritiesShareCountIsSetOnce()
        main.MenuFund.PerformClick()
        Dim f As FrmFundInfo = Fresh.Opened(Of FrmFundInfo)(main)
        f.txtdm.Text = "F1"
        ' A code alone is not enough; a name is required.
        Assert.Equal({"名称不能为空，请重新输入！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        f.txtname.Text = "基金"
        f.txtdwjz.Text = "1.25"
        f.cmdok.PerformClick()
        f.txtdm.Text = "F1"
        f.txtname.Text = "again"
        ' A second entry with an existing code is refused.
        Assert.Equal({"该代码已存在，请重新输入！"}, MsgBoxes.Answer(Sub() f.cmdok.PerformClick()))
        ' Right-clicking a row whose share count is not yet set keeps the share menu item visible,
        ' and choosing it opens the share panel with the input focused.
        Ui.ClickRow(f.lvw1, 0, MouseButtons.Right, f.MenuFen)
        Assert.True(f.MenuFen.Visible)
        Assert.True(f.pan1.Visible)
        Assert.True(f.txtfen.Focused)
        ' Enter with an empty share box is refused.
        Assert.Equal({"请输入对应项的份额！"}, MsgBoxes.Answer(Sub() Ui.Raise(f.txtfen, "OnKeyDown", New KeyEventArgs(Keys.Enter))))
        Ui.ClickRow(f.lvw1, 0, MouseButtons.Left)
        ' A left click on the list hides the panel.
        Assert.False(f.pan1.Visible)
        Ui.ClickRow(f.lvw1, 0, MouseButtons.Right, f.MenuFen)
        f.txtfen.Text = "800"
        ' Escape hides the panel and drops the typed 800 without saving it.
        Ui.Raise(f.txtfen, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.False(f.pan1.Visible)
        Ui.ClickRow(f.lvw1, 0, MouseButtons.Right, f.MenuFen)
        ' Enter with 800 asks for confirmation, and Yes stores the count.
        Assert.Equal({"您真的要将选中项的份额修改为: 800 吗？"}, MsgBoxes.Answer(Sub() Ui.Raise(f.txtfen, "OnKeyDown", New KeyEventArgs(Keys.Enter)), MsgBoxResult.Yes))
        Ui.Pick(f.lvw1, 0)
        Ui.Raise(f.cm1, "OnPopup", EventArgs.Empty)
        ' Once a share count is stored, the popup hides the share item, so the count can be set
        ' only once.
        Assert.False(f.MenuFen.Visible)
        f.MenuModify.PerformClick()
        f.txtdwjz.Text = "1.5"
        f.cmdok.PerformClick()
        Dim row As DataRow = Fresh.Rows("select * from fundinfo")(0)
        ' Changing the unit value to 1.5 leaves the stored share count of 800 untouched.
        Assert.Equal({"1.5", "800"}, {CStr(row("dwjz")), CStr(row("fe"))})
        Ui.Pick(f.lvw1, 0)
        MsgBoxes.Answer(Sub() f.MenuDEL.PerformClick(), MsgBoxResult.Yes)
        Assert.Equal(0, Fresh.Rows("select * from fundinfo").Count)
    End Sub

    <Fact> Public Sub SyslogKeepsThirtyDaysAndFiltersByDayAndUser()
        Dim old As String = Format(Today.AddDays(-31), "yyyy-MM-dd")
        Dim day As String = Format(Today.AddDays(-2), "yyyy-MM-dd")
        ' Seeds one entry from 31 days ago and two from two days ago, each of the two by a
        ' different user.
        Fresh.Db.RunInsertOrDelete("insert into syslog values('" & old & "','10:00:00','demo','old'),('" & day & "','10:00:00','demo','a'),('" & day & "','11:00:00','ann','b')")
        main.MenuSysLog.PerformClick()
        Dim f As FrmSyslog = Fresh.Opened(Of FrmSyslog)(main)
        ' Opening the log deletes entries older than the thirty days it keeps.
        Assert.Equal(0, Fresh.Rows("select * from syslog where texts='old'").Count)
        ' The top row is the login entry written when the main window opened.
        Assert.Equal("登录家庭财务小管家", f.lvw1.Items(0).SubItems(2).Text)
        f.dtdate.Value = CDate(day)
        ' Choosing a day lists only that day's two entries.
        Assert.Equal(2, f.lvw1.Items.Count)
        ' The other user is added to the combo by hand; selecting that user then leaves only their
        ' entry.
        f.cmbuser.Items.Add("ann")
        f.cmbuser.SelectedItem = "ann"
        Assert.Equal("b", f.lvw1.Items.Cast(Of ListViewItem).Single().SubItems(2).Text)
    End Sub

    <Fact> Public Sub AutoStartTogglesTheRunValue()
        Dim reg As New Registry_Operator
        ' The starting state is recorded so the test can restore it at the end.
        Dim before As Boolean = main.MenuAutoStart.Checked
        main.MenuAutoStart.PerformClick()
        ' Each click flips whether the value exists under the run key: it is present after one
        ' click and absent after the second.
        Assert.Equal(Not before, reg.Read(Registry_Operator.KeyType.LocalMachine, "software\\microsoft\\windows\\currentversion\\run", "家庭财务小管家") <> "")
        main.MenuAutoStart.PerformClick()
        Assert.Equal(before, reg.Read(Registry_Operator.KeyType.LocalMachine, "software\\microsoft\\windows\\currentversion\\run", "家庭财务小管家") <> "")
        ' A value kept as a number is read as its digits and can be switched off.
        Dim run As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("software\\microsoft\\windows\\currentversion\\run")
        run.SetValue("家庭财务小管家", 1)
        Try
            Assert.Equal("1", reg.Read(Registry_Operator.KeyType.LocalMachine, "software\\microsoft\\windows\\currentversion\\run", "家庭财务小管家"))
            ' With the menu shown as checked, a click removes the value, so Read then returns
            ' Nothing.
            main.MenuAutoStart.Checked = True
            main.MenuAutoStart.PerformClick()
            Assert.Null(reg.Read(Registry_Operator.KeyType.LocalMachine, "software\\microsoft\\windows\\currentversion\\run", "家庭财务小管家"))
        Finally
            ' The value is removed even when an assert fails, and DeleteValue with False does not
            ' throw if it is already gone.
            run.DeleteValue("家庭财务小管家", False)
        End Try
        ' Restores the original autostart state.
        If before Then main.MenuAutoStart.PerformClick()
    End Sub

    <Fact> Public Sub ResetKeepsUsersAndCategories()
        ' Before the reset there is cash of 300, one category, one account and one loan row.
        Fresh.Db.RunInsertOrDelete("update cashcharge set moneys=300")
        Fresh.Db.RunInsertOrDelete("insert into inout_item values('I01','工资','','收入','')")
        Fresh.Db.RunInsertOrDelete("insert into bankinfo values('B','001','ann',1500,'','')")
        Fresh.Db.RunInsertOrDelete("insert into lend (signname,moneys) values('借进',100)")
        MsgBoxes.Answer(Sub() main.MenuReset.PerformClick(), MsgBoxResult.Yes)
        ' Accounts, loans and the system log are all emptied.
        Assert.Equal(0, Fresh.Rows("select * from bankinfo").Count + Fresh.Rows("select * from lend").Count + Fresh.Rows("select * from syslog").Count)
        ' One user and one category remain: 1 + 1 - 1 = 1.
        Assert.Equal(1, Fresh.Rows("select * from users").Count + Fresh.Rows("select * from inout_item").Count - 1)
        ' Cash is set back to 0, and after the refresh both the bank and total labels show 0.
        Assert.Equal(0D, Fresh.Rows("select * from cashcharge")(0)("moneys"))
        Ui.Pump(1500)
        Assert.Equal({"0", "0"}, {main.bank.Text, main.total.Text})
    End Sub

    <Fact> Public Sub MigrationCopiesEveryTable()
        Dim old As String = IO.Path.Combine(IO.Path.GetTempPath(), "old account.mdb")
        IO.File.Delete(old)
        ' The old database is built from the schema script plus one row in each table, with the
        ' existing cash row updated to 50.
        Fresh.Script(old, IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "account.sql")) &
            "update cashcharge set moneys=50; insert into users values('ann','x',NULL);" &
            "insert into InOut_Item values('I01','工资','','收入','');" &
            "insert into InOut_Log (dates,itemname,moneys,logtype,memos) values('2026-01-02','工资',10,'收入','m');" &
            "insert into Syslog values('2026-01-02','10:00:00','ann','t');" &
            "insert into BankInfo values('B','001','ann',1500,'m','ann');" &
            "insert into PlanMain values('IP01','p',10,'m','in',1);" &
            "insert into PlanDetails values('IP01','I01','工资',10,'m');" &
            "insert into InOutCharge values(202601,10,'工资','收入');" &
            "insert into Lend (dates,inman,outman,moneys,paydate,status,memos) values('2026-01-02','a','b',20,'2026-02-02',0,'m');" &
            "insert into Bankinout_log (dates,account,types,moneys,memos) values('2026-01-02','001','存款',5,'m');" &
            "insert into FundInfo values('F1','f',1.5,10,'2026-01-02','');" &
            "insert into FundLog values('F1','f',1.5,10,15,'2026-01-02','ann','买入','现金','');" &
            "insert into Plan_Month values('2026-01','IP01','p','收入预算');" &
            "insert into BankChange (dates,outaccount,inaccount,moneys,memos) values('2026-01-02','001','002',1,'m');")
        ' The menu asks for confirmation before opening the migration form.
        MsgBoxes.Answer(Sub() main.MenuMove.PerformClick(), MsgBoxResult.Yes)
        Dim f As FrmDBMove = Fresh.Opened(Of FrmDBMove)(main)
        f.txtpath.Text = old & ".none"
        ' A path to a file that does not exist is refused.
        Assert.Equal({"旧数据库文件路径不正确，请重新输入！"}, MsgBoxes.Answer(Sub() f.cmdstart.PerformClick()))
        f.txtpath.Text = old
        Assert.Equal({"迁移操作无法回退，您确定要开始迁移吗？"}, MsgBoxes.Answer(Sub() f.cmdstart.PerformClick(), MsgBoxResult.Yes))
        ' The progress list includes the success line for the bank-transfer step.
        Assert.Contains("迁移银行转帐记录成功！", f.lst1.Items.Cast(Of String))
        For Each table As String In {"users", "InOut_Item", "InOut_Log", "Syslog", "BankInfo", "PlanMain", "PlanDetails", "InOutCharge", "Lend", "CashCharge", "Bankinout_log", "FundInfo", "FundLog", "Plan_Month", "BankChange"}
            ' Every table ends up with one row, except users, where the new database's default
            ' user sits beside the migrated one.
            Assert.True(Fresh.Rows("select * from " & table).Count = If(table = "users", 2, 1), table)
        Next
        ' Cash is taken over as 50 and appears on the main window after the refresh.
        Assert.Equal(50D, Fresh.Rows("select * from cashcharge")(0)("moneys"))
        Ui.Pump(1500)
        Assert.Equal("50", main.cash.Text)
    End Sub

    <Fact> Public Sub BackupOnceAMinuteAndRestore()
        ' Backups are listed by minute, so near the end of a minute the test waits for the next
        ' one to keep the backup and the list check within the same minute.
        If Now.Second > 55 Then Ui.Pump(6000)
        Dim folder As String = IO.Path.Combine(Application.StartupPath, "Backup")
        ' Removing the backup folder leaves no earlier backup to trip the one-minute limit.
        If IO.Directory.Exists(folder) Then IO.Directory.Delete(folder, True)
        Within(Of FrmRe_Backup).Run(Sub() main.MenuItem7.PerformClick(),
            Sub(f)
                Assert.Equal({"您确定要备份吗？", "备份完成！"}, MsgBoxes.Answer(Sub() f.cmdbackup.PerformClick(), MsgBoxResult.Yes))
                ' A second backup within the same minute is refused.
                Assert.Equal({"备份最低间隔时间为一分钟，请稍后再试！"}, MsgBoxes.Answer(Sub() f.cmdbackup.PerformClick()))
                ' Cash is changed after the backup so that the restore can be seen undoing the
                ' change.
                Fresh.Db.RunInsertOrDelete("update cashcharge set moneys=99")
                f.TC1.SelectedIndex = 1
                ' The backup appears in the list under the current date and minute, formatted
                ' yyyyMMdd HHmm.
                Assert.Equal(Format(Now, "yyyyMMdd HHmm"), f.lvw1.Items(0).Text)
                Ui.Pick(f.lvw1, 0)
                Assert.Equal({"您真的要将数据文件还原到当前选择的状态吗？", "还原成功！"}, MsgBoxes.Answer(Sub() f.MenuRestore.PerformClick(), MsgBoxResult.Yes))
            End Sub)
        ' Restoring brings cash back to the 0 it held at backup time.
        Assert.Equal(0D, Fresh.Rows("select * from cashcharge")(0)("moneys"))
    End Sub

    <Fact> Public Sub AdminMenusDoNothingForOthers()
        ' A user with rights 1, whom these tests expect to be kept out of the admin features.
        Fresh.Db.RunInsertOrDelete("insert into users values('bob','',1)")
        main.Dispose()
        Dim other As MainForm = Fresh.MainWindow("bob")
        For Each menu As MenuItem In {other.Menuuser, other.MenuInOutItem, other.MenuBankInfo, other.MenuSysLog, other.MenuInPlan, other.MenuOutPlan}
            ' Each admin menu is clicked, and none of them opens anything.
            menu.PerformClick()
        Next
        ' Reset raises no prompt at all for this user, and no form ends up owned by the window.
        Assert.Empty(MsgBoxes.Answer(Sub() other.MenuReset.PerformClick()))
        Assert.Empty(other.OwnedForms)
    End Sub
End Class
