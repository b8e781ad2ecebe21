''' <summary>
''' Exercises the spreadsheet import, statistics, analysis chart, registration, about box, outside
''' links and help from the main window. The constructor resets the database, seeds one income and
''' two expense categories, and opens the main window. Import takes a workbook from the data folder
''' beside the test assembly and presses the form's start button. It answers the file dialog that
''' opens with that path, then returns the messages raised, with the given answers supplied to any
''' questions. Features that launch outside programs are checked either by the exception that
''' starting them throws, or by a small browser script placed on the path that logs its arguments.
''' </summary>
Public Class ReportTests
    Private ReadOnly main As MainForm

    Public Sub New()
        Fresh.Begin()
        Fresh.Db.RunInsertOrDelete("insert into inout_item values('I01','工资','','收入',''),('O01','餐饮','','支出',''),('O02','交通','','支出','')")
        main = Fresh.MainWindow()
    End Sub

    Private Shared Function Import(ByVal f As FrmExcelInPort, ByVal name As String, ByVal ParamArray answers() As MsgBoxResult) As List(Of String)
        Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name)
        ' Mono's file dialog falls back to the Desktop folder when the folder it last used is gone.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        ' MsgBoxes.Answer wraps both the start click and the file choice, so every message raised
        ' during the import, including the final question, is collected and answered.
        Return MsgBoxes.Answer(Sub() Within(Of Form).Run(Sub() f.cmdstart.PerformClick(), Sub(d) Ui.ChooseFile(f.OFD, file)), answers)
    End Function

    <Fact> Public Sub ExcelImportStopsAtAnUnknownCategoryThenSkipsDuplicates()
        ' Removing the expense category makes the workbook's expense row unknown.
        Fresh.Db.RunInsertOrDelete("delete from inout_item where names='餐饮'")
        Within(Of FrmExcelInPort).Run(Sub() main.MenuExcel.PerformClick(),
            Sub(f)
                Assert.Equal({"[ 餐饮 ] 在系统收支项目列表中不存在，请修改后再试！"}, Import(f, "import.xls"))
                ' The unknown category stops the whole import, so not one log row is written.
                Assert.Equal(0, Fresh.Rows("select * from inout_log").Count)
                Fresh.Db.RunInsertOrDelete("insert into inout_item values('O01','餐饮','','支出','')")
                ' With the category back, the trial run passes and asks whether to import for
                ' real; answering Yes writes the rows.
                Assert.Equal({"模拟导入成功，是否真实导入？"}, Import(f, "import.xls", MsgBoxResult.Yes))
                ' A second import of the same file writes nothing new: the status counts all 3
                ' rows as processed and all 3 as duplicates, and the log still holds 3.
                Import(f, "import.xls", MsgBoxResult.Yes)
                Assert.Equal("全部导入完成！  共成功处理 3 条记录,其中重复记录： 3 条!", f.sta1.Panels(0).Text)
            End Sub)
        Dim log As DataRowCollection = Fresh.Rows("select * from inout_log order by dates")
        ' The earliest row is the income row, stored with the default operator, cash as the
        ' payment type and its memo.
        Assert.Equal({"2026-12-01", "demo", "工资", "5000", "现金", "收入", "十二月"}, {log(0)("dates"), log(0)("operator"), log(0)("itemname"), CStr(log(0)("moneys")), log(0)("paytype"), log(0)("logtype"), log(0)("memos")})
        Assert.Equal(3, log.Count)
        ' The import also adds to the monthly totals, one row per category: 5000 for income and
        ' 50.5 for the expense.
        Assert.Equal({"工资 5000", "餐饮 50.5"}, Fresh.Rows("select * from inoutcharge where months=202612 order by types desc").Cast(Of DataRow).Select(Function(r) r("items") & " " & r("moneys")))
        ' A row without a date stops the trial run before anything is written; an item written
        ' with spaces after it still adds to its monthly total.
        Within(Of FrmExcelInPort).Run(Sub() main.MenuExcel.PerformClick(),
            Sub(f)
                ' The empty brackets are the date cell's empty content, quoted in the message.
                Assert.Equal({"[  ] 不是正确的日期，请修改后再试！"}, Import(f, "baddate.xls"))
                Assert.Equal(3, Fresh.Rows("select * from inout_log").Count)
                Import(f, "spaces.xls", MsgBoxResult.Yes)
            End Sub)
        ' 5100 is the earlier 5000 plus the 100 that spaces.xls adds, matched to the same monthly
        ' row despite the trailing spaces.
        Assert.Equal(5100D, Fresh.Rows("select * from inoutcharge where items='工资'")(0)("moneys"))
    End Sub

    <Fact> Public Sub ExcelTemplateIsOpenedOrSaidToBeMissing()
        Dim demo As String = IO.Path.Combine(Application.StartupPath, "ExcelDemo.xls")
        IO.File.Delete(demo)
        Within(Of FrmExcelInPort).Run(Sub() main.MenuExcel.PerformClick(),
            Sub(f)
                ' Without the template file, the open button reports it missing.
                Assert.Equal({"Excel范本文件不存在！"}, MsgBoxes.Answer(Sub() f.cmdopen.PerformClick()))
                IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ExcelDemo.xls"), demo)
                ' With the file present, the button tries to start it as a process, and the test
                ' expects that start to fail with Win32Exception here.
                Assert.Throws(Of ComponentModel.Win32Exception)(Sub() f.cmdopen.PerformClick())
            End Sub)
    End Sub

    <Fact> Public Sub StatisticsListAMonthOrARangeWithTheSubtotal()
        Dim month As String = Format(Today, "yyyy-MM")
        ' In the current month there are expenses of 12.3 and 7 and an income of 900; an older
        ' expense of 100 lies outside the month.
        Fresh.Db.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" & month & "-01','demo','餐饮',12.3,'现金','支出',''),('" & month & "-02','demo','交通',7,'现金','支出',''),('1999-01-01','demo','餐饮',100,'现金','支出',''),('" & month & "-01','demo','工资',900,'现金','收入','')")
        main.MenuOutAN.PerformClick()
        Dim f As FrmInOutCount = Fresh.Opened(Of FrmInOutCount)(main)
        ' Running without a month chosen is refused.
        Assert.Equal({"请先选择要统计的月份！"}, MsgBoxes.Answer(Sub() f.Button1.PerformClick()))
        f.cmbmonth.SelectedIndex = 0
        f.Button1.PerformClick()
        ' Only the current month's expenses count: 12.3 + 7 = 19.3, with the income and the old
        ' row left out.
        Assert.Equal("共有记录数： 2 条   小计金额： 19.3 元", f.sta1.Panels(0).Text)
        ' Selecting the first item node narrows the count and subtotal to that item, 12.3.
        f.tvw1.SelectedNode = f.tvw1.Nodes(0).Nodes(0)
        Assert.Equal("共有记录数： 1 条   小计金额： 12.3 元", f.sta1.Panels(0).Text)
        f.Rany.Checked = True
        f.dtfrom.Value = CDate("1999-01-01")
        f.Button1.PerformClick()
        ' A range from the earlier start date takes in the old row too: 19.3 + 100 = 119.3 over 3
        ' records.
        Assert.Equal("共有记录数： 3 条   小计金额： 119.3 元", f.sta1.Panels(0).Text)
    End Sub

    <Fact> Public Sub AnalysisChartsDailyAndMonthlySums()
        Dim first As Date = Today.AddDays(-2)
        ' Two days ago there are two expenses of 0.5 each; today there is one of 56.5.
        Fresh.Db.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" & Format(first, "yyyy-MM-dd") & "','demo','餐饮',0.5,'现金','支出',''),('" & Format(first, "yyyy-MM-dd") & "','demo','交通',0.5,'现金','支出',''),('" & Format(Today, "yyyy-MM-dd") & "','demo','餐饮',56.5,'现金','支出','')")
        ' Monthly totals for this year, with the month written as the year followed by two digits:
        ' February has 100.25 and 76.25, and May has 9.9.
        Fresh.Db.RunInsertOrDelete("insert into inoutcharge values(" & Today.Year & "02,100.25,'餐饮','支出'),(" & Today.Year & "02,76.25,'交通','支出'),(" & Today.Year & "05,9.9,'餐饮','支出')")
        main.MenuItem8.PerformClick()
        Dim f As FrmInOut_Any = Fresh.Opened(Of FrmInOut_Any)(main)
        f.dtfrom.Value = first
        f.cmbstart.PerformClick()
        Dim data(,) As Object = f.Mschart.ChartData
        ' ChartData holds the label in column 0 and the amount in column 1, one row per day: two
        ' days ago 0.5 + 0.5 = 1, yesterday 0, today 56.5.
        Assert.Equal({Format(first, "M/d"), 1D, 0D, 56.5D}, {data(0, 0), data(0, 1), data(1, 1), data(2, 1)})
        f.cmbitem.SelectedItem = "餐饮"
        data = f.Mschart.ChartData
        ' Filtering by the first expense category removes the other category's 0.5 from the first
        ' day.
        Assert.Equal({0.5D, 56.5D}, {data(0, 1), data(2, 1)})
        f.dtfrom.Value = Today.AddDays(-60)
        ' A 60-day span is refused as too long and replaced by the default span, which the next
        ' check pins at 51 rows.
        Assert.Equal({"您选择的日期跨度太大，系统将自动设定为默认值！"}, MsgBoxes.Answer(Sub() f.cmbstart.PerformClick()))
        Assert.Equal(51, CType(f.Mschart.ChartData, Object(,)).GetLength(0))
        f.Rmonth.Checked = True
        f.cmbstart.PerformClick()
        data = f.Mschart.ChartData
        ' By month, the row index is the month minus one: February has 100.25 + 76.25 = 176.5,
        ' March has 0 and May has 9.9.
        Assert.Equal({"2 月份", 176.5D, 0D, 9.9D}, {data(1, 0), data(1, 1), data(2, 1), data(4, 1)})
        f.cmbstyle.SelectedIndex = 1
        ' Style index 1 switches the chart to a 2-D line.
        Assert.Equal(MSChart20Lib.VtChChartType.VtChChartType2dLine, f.Mschart.chartType)
    End Sub

    <Fact> Public Sub RegistrationRefusesAWrongOrEmptyCode()
        Dim dialog As FrmRegiste = Nothing
        ' The registration dialog is opened by raising a tick of the main window's registration
        ' timer.
        Within(Of FrmRegiste).Run(Sub() Ui.Raise(main.TimRegiste, "OnTick", EventArgs.Empty),
            Sub(f)
                dialog = f
                f.txtno.Text = "12345"
                ' With an empty code and then a wrong one, registration is refused with the same
                ' message.
                Assert.Equal({"注册失败，请注册蛋蛋号后联系作者获取注册码！"}, MsgBoxes.Answer(Sub() f.cmdregiste.PerformClick()))
                f.txtma.Text = "WRONG"
                Assert.Equal({"注册失败，请注册蛋蛋号后联系作者获取注册码！"}, MsgBoxes.Answer(Sub() f.cmdregiste.PerformClick()))
            End Sub)
        ' Mono's finalizer thread ends the program when it is left to dispose the closed dialog after
        ' the dialog's fonts, which happens or not with the order it takes them in.
        Assert.True(dialog.IsDisposed)
        dialog = Nothing
        ' Forcing a collection and waiting for finalizers makes any finalizer for the dialog run
        ' now, inside this test, rather than at some later point.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Ui.Pump(200)
        ' After the failed registration, the timer is off, no registration file has been written
        ' and the title still says unregistered.
        Assert.False(main.TimRegiste.Enabled)
        Assert.False(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "S.xy")))
        Assert.EndsWith("未注册", main.Text)
        ' Reopening from the menu shows an empty code box, so the wrong code was not kept.
        Within(Of FrmRegiste).Run(Sub() main.Mregiste.PerformClick(), Sub(f) Assert.Equal("", f.txtma.Text))
    End Sub

    <Fact> Public Sub AboutShowsTheMainWindowsTitle()
        ' The about box repeats the main window's title.
        Within(Of FrmAbout).Run(Sub() main.MenuItem18.PerformClick(), Sub(f) Assert.Equal(main.Text, f.lbltitle.Text))
    End Sub

    <Fact> Public Sub LinksOpenTheirPageThroughTheBrowser()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "browser")
        Dim log As String = IO.Path.Combine(dir, "log")
        IO.Directory.CreateDirectory(dir)
        IO.File.Delete(log)
        ' The script, named like the browser, appends its arguments to the log, one line per
        ' launch.
        IO.File.WriteAllText(IO.Path.Combine(dir, "IEXPLORE.EXE"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & log & "'" & vbLf)
        ' The script must be executable for the process start to run it.
        Diagnostics.Process.Start("chmod", "+x """ & IO.Path.Combine(dir, "IEXPLORE.EXE") & """").WaitForExit()
        ' Putting its folder first on PATH makes the browser name resolve to this script.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        main.Menuupdate.PerformClick()
        main.Mpceggs.PerformClick()
        Ui.Raise(main.P1, "OnClick", EventArgs.Empty)
        Ui.Raise(main.lnkGet, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(main.lnkGet.Links(0)))
        Within(Of FrmRegiste).Run(Sub() main.Mregiste.PerformClick(), Sub(f) Ui.Raise(f.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel2.Links(0))))
        ' The pause gives the launched scripts time to write to the log.
        Ui.Pump(1500)
        ' Launch order is not fixed, so the lines are sorted ordinally before comparing; five
        ' clicks give five lines, two of them for the same page.
        Assert.Equal({"http://wpa.qq.com/msgrd?V=1&Uin=10000", "http://www.homeledger.example", "http://www.pceggs.cn/0000000/", "http://www.pceggs.cn/1000000/", "http://www.pceggs.cn/1000000/"}, IO.File.ReadAllLines(log).OrderBy(Function(l) l, StringComparer.Ordinal))
    End Sub

    <Fact> Public Sub HelpOpensHelpHtmOrSaysItIsMissing()
        Dim help As String = IO.Path.Combine(Application.StartupPath, "Help.htm")
        IO.File.Delete(help)
        ' Without Help.htm, the menu reports the help file missing.
        Assert.Equal({"幫助文件不存在！"}, MsgBoxes.Answer(Sub() main.Menuexplan.PerformClick()))
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Help.htm"), help)
        ' With the file present, opening it is expected to fail with Win32Exception, as with the
        ' spreadsheet template.
        Assert.Throws(Of ComponentModel.Win32Exception)(Sub() main.Menuexplan.PerformClick())
    End Sub
End Class
