' The main window's event handlers for a home-finance program. On load, the handlers bind the
' seven-row income and expense display controls into indexable arrays. They also fill both month
' pickers, read the autostart registry value and check a local registration file. Most menu items
' open one reusable instance of a child form, owned by this window. Only a zero CuserRight may
' open the administrative ones. Other windows set the shared ISchange flag, and the Tim1 timer
' reacts to it by reloading both month plans and the totals.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each of the six arrays is filled with its seven controls in order, so that later code
        ' can address a row by index 0 to 6 instead of by control name. The arrays are filled
        ' before the clearing and totals calls below run.
        Inname(0) = inname1
        Inname(1) = inname2
        Inname(2) = inname3
        Inname(3) = inname4
        Inname(4) = inname5
        Inname(5) = inname6
        Inname(6) = inname7
        Inplan(0) = inplan1
        Inplan(1) = inplan2
        Inplan(2) = inplan3
        Inplan(3) = inplan4
        Inplan(4) = inplan5
        Inplan(5) = inplan6
        Inplan(6) = inplan7
        Inreal(0) = inreal1
        Inreal(1) = inreal2
        Inreal(2) = inreal3
        Inreal(3) = inreal4
        Inreal(4) = inreal5
        Inreal(5) = inreal6
        Inreal(6) = inreal7
        Outname(0) = outname1
        Outname(1) = outname2
        Outname(2) = outname3
        Outname(3) = outname4
        Outname(4) = outname5
        Outname(5) = outname6
        Outname(6) = outname7
        Outplan(0) = outplan1
        Outplan(1) = outplan2
        Outplan(2) = outplan3
        Outplan(3) = outplan4
        Outplan(4) = outplan5
        Outplan(5) = outplan6
        Outplan(6) = outplan7
        Outreal(0) = outreal1
        Outreal(1) = outreal2
        Outreal(2) = outreal3
        Outreal(3) = outreal4
        Outreal(4) = outreal5
        Outreal(5) = outreal6
        Outreal(6) = outreal7
        CleanInShow()   '清空收入实际、收入计划
        CleanOutShow()  '清空支出实际、支出计划
        CleanTotal() '清空总计
        Dim i As Int16
        ' This adds six entries to each picker: the current month first, then the five before it.
        ' AddMonths handles the year boundary, so a December falls correctly before a January. The
        ' "yyyy-MM" text is the same string the selection handlers compare against
        ' plan_month.months. No item is selected here, so SelectedIndex stays -1 until the user
        ' picks a month.
        For i = 0 To 5
            inmonth.Items.Add(Format(Today.AddMonths(-i), "yyyy-MM"))   '生成收入月份下拉列表
            outmonth.Items.Add(Format(Today.AddMonths(-i), "yyyy-MM"))   '生成支出月份下拉列表
        Next
        GetAndShowTotal()   '计算剩余金额，并显示在主窗体上
        Dim regedit As New Registry_Operator()
        Dim autostart As String
        ' Autostart counts as on whenever the Run value exists with any non-empty text.
        ' MenuAutoStart_Click writes or deletes this same value.
        autostart = regedit.Read(Registry_Operator.KeyType.LocalMachine, RunPath, "家庭财务小管家")
        If autostart <> "" Then
            MenuAutoStart.Checked = True
        Else
            MenuAutoStart.Checked = False
        End If
        ' Panel 0 shows the user and panel 1 the date. Panel 2 is left to Tim1_Tick, which writes
        ' the clock on every tick.
        stamain.Panels(0).Text = CuserName
        stamain.Panels(1).Text = Format(Today, "yyyy-MM-dd")
        SysLog("登录家庭财务小管家")
        Tim1.Enabled = True
        Dim Rg As MyRegiste
        Dim dv As DataSet
        Dim BL As Boolean
        ' TimRegiste ends up disabled only when S.xy exists, both its "no" and "ma" fields are
        ' non-empty, and the value MyRegiste computes from "no" equals the stored "ma". In every
        ' other case the timer is enabled, and its first tick opens the registration dialog.
        If System.IO.File.Exists(Application.StartupPath + "\S.xy") Then
            dv = New DataSet
            dv.ReadXml(Application.StartupPath + "\S.xy")
            With dv.Tables(0).Rows(0)
                BL = (.Item("no") <> "") And (.Item("ma") <> "")
            End With
            If BL Then
                Rg = New MyRegiste(dv.Tables(0).Rows(0).Item("no"))
                If Rg.GetMa <> dv.Tables(0).Rows(0).Item("ma") Then
                    TimRegiste.Enabled = True
                Else
                    TimRegiste.Enabled = False
                End If
            Else
                TimRegiste.Enabled = True
            End If
        Else
            TimRegiste.Enabled = True
        End If
        ' The title suffix follows the timer state decided above, so it always agrees with whether
        ' the registration prompt will appear.
        If TimRegiste.Enabled Then
            Me.Text = Me.Text + "   未注册"
        Else
            Me.Text = Me.Text + "   已注册"
        End If
    End Sub

    Private Sub MenuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuClose.Click
        ' Setting CanClose first makes MainForm_Closing skip both the confirmation and the exit
        ' log entry on this path.
        CanClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing from anywhere other than MenuClose asks for confirmation. Answering No cancels the
    ''' close. Answering Yes records the exit in the system log and lets the window close.
    ''' </summary>
    Private Sub MainForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If CanClose = False Then
            If MsgBox("您真的要退出吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
                e.Cancel = True
            Else
                SysLog("退出家庭财务小管家")
            End If
        End If
    End Sub

    Private Sub MenuAutoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAutoStart.Click
        ' The check state is flipped before it is read. The registry then matches the new state:
        ' the executable path is written under the LocalMachine Run key, or the value is deleted.
        MenuAutoStart.Checked = Not MenuAutoStart.Checked
        Dim regedit As New Registry_Operator()
        If MenuAutoStart.Checked Then
            regedit.Write(Registry_Operator.KeyType.LocalMachine, RunPath, "家庭财务小管家", Application.ExecutablePath)
        Else
            regedit.DeleteValue(Registry_Operator.KeyType.LocalMachine, RunPath, "家庭财务小管家")
        End If
    End Sub

    Private Sub Menuuser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuuser.Click
        ' Administrative menus return silently for any CuserRight other than 0, without showing a
        ' message.
        If CuserRight <> 0 Then
            Exit Sub
        End If
        ' A single instance is kept in a field. A closed form is disposed, so it is rebuilt on the
        ' next click, while an open one is just shown again. AddOwnedForm keeps the child above
        ' this window and minimizes it along with it.
        If _user Is Nothing OrElse _user.IsDisposed Then
            _user = New FrmUsers
        End If
        AddOwnedForm(_user)
        _user.Show()
    End Sub

    Private Sub MenuInOutItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInOutItem.Click
        If CuserRight <> 0 Then
            Exit Sub
        End If
        If _inoutitem Is Nothing OrElse _inoutitem.IsDisposed Then
            _inoutitem = New FrmInOutItems()
        End If
        AddOwnedForm(_inoutitem)
        _inoutitem.Show()
    End Sub

    Private Sub MenuSysLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuSysLog.Click
        If CuserRight <> 0 Then
            Exit Sub
        End If
        If _syslog Is Nothing OrElse _syslog.IsDisposed Then
            _syslog = New FrmSyslog
        End If
        AddOwnedForm(_syslog)
        _syslog.Show()
    End Sub

    Private Sub MenuBankInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBankInfo.Click
        If CuserRight <> 0 Then
            Exit Sub
        End If
        If _bankinfo Is Nothing OrElse _bankinfo.IsDisposed Then
            _bankinfo = New FrmBankInfo
        End If
        AddOwnedForm(_bankinfo)
        _bankinfo.Show()
    End Sub

    Private Sub Tim1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tim1.Tick
        ' The clock panel updates on every tick, whether or not a refresh is pending.
        stamain.Panels(2).Text = Format(Now, "HH:mm:ss")
        If ISchange = True Then
            ' The timer stays off while the refresh runs. The selection handlers can show modal
            ' message boxes, and their message loop would otherwise deliver more ticks into this
            ' code. Both handlers ignore sender and e, so passing Nothing is enough.
            Tim1.Enabled = False
            inmonth_SelectedIndexChanged(Nothing, Nothing)  '需要重新获取收入计划
            outmonth_SelectedIndexChanged(Nothing, Nothing) '需要重新汇总支出计划
            GetAndShowTotal()
            Tim1.Enabled = True
            ' The refresh repeats on consecutive ticks until Itime passes 2. Itime starts at 1 and
            ' is reset to 1, so each change refreshes twice (2, 3).
            Itime = Itime + 1
            If Itime > 2 Then
                ISchange = False
                Itime = 1
            End If
        End If
    End Sub

    Private Sub MenuInPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInPlan.Click
        If CuserRight <> 0 Then
            Exit Sub
        End If
        If _inplan Is Nothing OrElse _inplan.IsDisposed Then
            ' The same plan form class serves both income and expense plans. The "in" or "out"
            ' argument chooses which, and each kind keeps its own cached instance.
            _inplan = New FrmInOutPlan("in")
        End If
        AddOwnedForm(_inplan)
        _inplan.Show()
    End Sub

    Private Sub MenuOutPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOutPlan.Click
        If CuserRight <> 0 Then
            Exit Sub
        End If
        If _outplan Is Nothing OrElse _outplan.IsDisposed Then
            _outplan = New FrmInOutPlan("out")
        End If
        AddOwnedForm(_outplan)
        _outplan.Show()
    End Sub

    Private Sub MenuAddIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAddIn.Click
        ' Entry, fund, statistics and analysis windows have no CuserRight check, so any logged-in
        ' user can open them.
        If _inlog Is Nothing OrElse _inlog.IsDisposed Then
            _inlog = New FrmInOutLog("in")
        End If
        AddOwnedForm(_inlog)
        _inlog.Show()
    End Sub

    Private Sub MenuAddOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuAddOut.Click
        If _outlog Is Nothing OrElse _outlog.IsDisposed Then
            _outlog = New FrmInOutLog("out")
        End If
        AddOwnedForm(_outlog)
        _outlog.Show()
    End Sub

    Private Sub MenuFund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFund.Click
        If _fundinfo Is Nothing OrElse _fundinfo.IsDisposed Then
            _fundinfo = New FrmFundInfo
        End If
        AddOwnedForm(_fundinfo)
        _fundinfo.Show()
    End Sub

    Private Sub MenuFundIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFundIn.Click
        If _fundin Is Nothing OrElse _fundin.IsDisposed Then
            _fundin = New FrmFundInOut("in")
        End If
        AddOwnedForm(_fundin)
        _fundin.Show()
    End Sub

    Private Sub MenuFundOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuFundOut.Click
        If _fundout Is Nothing OrElse _fundout.IsDisposed Then
            _fundout = New FrmFundInOut("out")
        End If
        AddOwnedForm(_fundout)
        _fundout.Show()
    End Sub

    Private Sub MenuInAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInAN.Click
        If _Incount Is Nothing OrElse _Incount.IsDisposed Then
            _Incount = New FrmInOutCount("in")
        End If
        AddOwnedForm(_Incount)
        _Incount.Show()
    End Sub

    Private Sub MenuOutAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOutAN.Click
        If _outcount Is Nothing OrElse _outcount.IsDisposed Then
            _outcount = New FrmInOutCount("out")
        End If
        AddOwnedForm(_outcount)
        _outcount.Show()
    End Sub

    Private Sub MenuInOutAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuInOutAN.Click
        If _inany Is Nothing OrElse _inany.IsDisposed Then
            _inany = New FrmInOut_Any("in")
        End If
        AddOwnedForm(_inany)
        _inany.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        If _outany Is Nothing OrElse _outany.IsDisposed Then
            _outany = New FrmInOut_Any("out")
        End If
        AddOwnedForm(_outany)
        _outany.Show()
    End Sub

    Private Sub MenuPubPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPubPlan.Click
        If _planpub Is Nothing OrElse _planpub.IsDisposed Then
            _planpub = New FrmPubPlan
        End If
        AddOwnedForm(_planpub)
        _planpub.Show()
    End Sub

    Private Sub inmonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inmonth.SelectedIndexChanged
        Try
            Dim dt1, dt2 As DataTable
            ' Plans are looked up in order of precedence. A plan assigned to the selected month
            ' comes from plan_month.number. If there is none, the default income plan comes from
            ' planmain.bh. If neither exists, the user is asked. An empty plan id is passed to
            ' Getin when the user declines.
            If inmonth.SelectedIndex <> -1 Then
                ' The month text goes straight into the SQL string. It only ever comes from the
                ' picker items built in MainForm_Load.
                dt1 = mdb.RunSelect("select * From plan_month where months='" & inmonth.SelectedItem & "' and types='收入预算'", "dttmp")
                If dt1.Rows.Count > 0 Then
                    Getin(inmonth.SelectedItem, dt1.Rows(0).Item("number"))
                Else
                    dt2 = mdb.RunSelect("select * From planmain where defaultplan=1 and plantype='in'", "dttmp")
                    If dt2.Rows.Count > 0 Then
                        Getin(inmonth.SelectedItem, dt2.Rows(0).Item("bh"))
                    Else
                        If MsgBox("您还没有为该月指定收入计划，马上指定请按 [是],其它请按 [否]！", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            Dim F As New FrmPubPlan("收入预算", inmonth.SelectedItem)
                            F.ShowDialog()
                            ' After assigning a plan through the modal FrmPubPlan, the handler
                            ' exits without calling ShowIn, so the display keeps its previous
                            ' contents.
                            Exit Sub
                        Else
                            Getin(inmonth.SelectedItem, "")
                        End If
                    End If
                End If
                ShowIn()
            End If
        Catch ex As Exception
            ' Any query or display error is shown as a message box and not rethrown, so a failed
            ' refresh from Tim1_Tick still lets the timer be re-enabled.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub outmonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles outmonth.SelectedIndexChanged
        Try
            Dim dt, dt2 As DataTable
            ' This mirrors the income handler, using the expense plan type, planmain rows with
            ' plantype 'out', GetOut and ShowOut.
            If outmonth.SelectedIndex <> -1 Then
                dt = mdb.RunSelect("select * from plan_month where months='" & outmonth.SelectedItem & "' and types='支出预算'", "dttmp")
                If dt.Rows.Count > 0 Then
                    GetOut(outmonth.SelectedItem, dt.Rows(0).Item("number"))
                Else
                    dt2 = mdb.RunSelect("select * From planmain where defaultplan=1 and plantype='out'", "dttmp")
                    If dt2.Rows.Count > 0 Then
                        GetOut(outmonth.SelectedItem, dt2.Rows(0).Item("bh"))
                    Else
                        If MsgBox("您还没有为该月指定支出计划，马上指定请按 [是]，其它请按 [否]!", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            Dim F As New FrmPubPlan("支出预算", outmonth.SelectedItem)
                            F.ShowDialog()
                            Exit Sub
                        Else
                            GetOut(outmonth.SelectedItem, "")
                        End If
                    End If
                End If
                ShowOut()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuReset.Click
        If CuserRight <> 0 Then
            Exit Sub
        End If
        ' Only the user and item tables are left untouched. cashcharge rows are kept with moneys
        ' set to 0, and every other listed table is emptied. Each statement runs on its own, in
        ' the order shown.
        If MsgBox("警告：该操作将删除系统内除 [用户资料] 及 [收支项目] 外的所有数据，是否继续？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            mdb.RunInsertOrDelete("delete *  from bankinfo")
            mdb.RunInsertOrDelete("delete * from bankinout_log")
            mdb.RunInsertOrDelete("delete * from fundinfo")
            mdb.RunInsertOrDelete("delete * From fundlog")
            mdb.RunInsertOrDelete("update cashcharge set moneys=0")
            mdb.RunInsertOrDelete("delete * From inout_log")
            mdb.RunInsertOrDelete("delete * from inoutcharge")
            mdb.RunInsertOrDelete("delete * From plan_month")
            mdb.RunInsertOrDelete("delete * From plandetails")
            mdb.RunInsertOrDelete("delete * From planmain")
            mdb.RunInsertOrDelete("delete * From syslog")
            mdb.RunInsertOrDelete("delete * from BankChange")
            mdb.RunInsertOrDelete("delete * from lend")
            ' Raising ISchange lets Tim1_Tick reload both month plans and the totals after the
            ' wipe.
            ISchange = True
        End If
    End Sub

    Private Sub Menuback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuback.Click
        ' The mailto scheme hands the address to the system's default mail client.
        System.Diagnostics.Process.Start("mailto:feedback@homeledger.example")
    End Sub

    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
        Dim A As New FrmAbout
        A.ShowDialog()
    End Sub

    Private Sub Mregiste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mregiste.Click
        ' The dialog is disposed as soon as it closes, so a new instance is created on each click.
        Dim A As New FrmRegiste
        A.ShowDialog()
        A.Dispose()
    End Sub

    Private Sub P1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P1.Click
        ' The fixed web address opens explicitly in IEXPLORE.EXE rather than in the default
        ' browser.
        System.Diagnostics.Process.Start("IEXPLORE.EXE", "http://www.pceggs.cn/1000000/")
    End Sub

    Private Sub Menuexplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuexplan.Click
        Dim str As String
        ' The help page is looked up next to the executable and opened with whatever program is
        ' associated with .htm files.
        str = Application.StartupPath + "\Help.htm"
        If System.IO.File.Exists(str) = True Then
            System.Diagnostics.Process.Start(str)
        Else
            MsgBox("幫助文件不存在！", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub Menuupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuupdate.Click
        System.Diagnostics.Process.Start("IEXPLORE.EXE", "http://www.homeledger.example")
    End Sub

    Private Sub MenuExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuExcel.Click
        Dim fexcel As New FrmExcelInPort
        fexcel.ShowDialog()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Dim A As New FrmRe_Backup
        A.ShowDialog()
    End Sub

    Private Sub MenuLend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuLend.Click
        If _lendm Is Nothing OrElse _lendm.IsDisposed Then
            _lendm = New FrmLend
        End If
        AddOwnedForm(_lendm)
        _lendm.Show()
    End Sub

    Private Sub MenuBankIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBankIn.Click
        If _bankin Is Nothing OrElse _bankin.IsDisposed Then
            _bankin = New FrmBankInOut("in")
        End If
        AddOwnedForm(_bankin)
        _bankin.Show()
    End Sub

    Private Sub MenuBankOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuBankOut.Click
        If _bankout Is Nothing OrElse _bankout.IsDisposed Then
            _bankout = New FrmBankInOut("out")
        End If
        AddOwnedForm(_bankout)
        _bankout.Show()
    End Sub

    Private Sub MenuChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuChange.Click
        If _bankchange Is Nothing OrElse _bankchange.IsDisposed Then
            _bankchange = New FrmBankChange
        End If
        AddOwnedForm(_bankchange)
        _bankchange.Show()
    End Sub

    Private Sub MenuMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuMove.Click
        ' The migration form is created and shown only after the user confirms the warning that
        ' current data will be replaced. The clearing itself is not done in this handler.
        If MsgBox("警告：数据迁移将把旧系统中的所有资料移入当前系统中！" + vbCrLf + vbCrLf + "如果当前系统已保存任何资料，都将被清除！是否继续？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            If _dbmove Is Nothing OrElse _dbmove.IsDisposed Then
                _dbmove = New FrmDBMove
            End If
            AddOwnedForm(_dbmove)
            _dbmove.Show()
        End If
    End Sub

    Private Sub inname3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inname3.Click

    End Sub

    Private Sub NoteBook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoteBook.Click
        ' The notebook window follows the same single-instance pattern, kept in the Stext field.
        If Stext Is Nothing OrElse Stext.IsDisposed Then
            Stext = New Frm_NoteBook
        End If
        AddOwnedForm(Stext)
        Stext.Show()
    End Sub

    Private Sub Mpceggs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mpceggs.Click
        System.Diagnostics.Process.Start("IEXPLORE.EXE", "http://www.pceggs.cn/1000000/")
    End Sub

    Private Sub TimRegiste_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimRegiste.Tick
        ' Disabling the timer before showing the dialog makes the prompt appear once per run.
        ' Nothing in this class re-enables TimRegiste after MainForm_Load.
        TimRegiste.Enabled = False
        Dim A As New FrmRegiste
        A.ShowDialog()
        A.Dispose()
    End Sub

    Private Sub lnkGet_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkGet.LinkClicked
        ' This link opens the fixed web address in IEXPLORE.EXE, like the other site links in this
        ' class.
        System.Diagnostics.Process.Start("IEXPLORE.EXE", "http://wpa.qq.com/msgrd?V=1&Uin=10000")
    End Sub
End Class
