' Records a single income or expense entry and shows the last 30 days of entries of the same kind,
' with a context menu to delete one of them. The constructor's open type ("in" or "out") is read
' by the load, query, save and delete code to pick the log type, the category list and the
' direction of each balance change. Saving writes the log row, moves the cash or bank balance and
' adds to a per-month, per-item total. Deleting undoes those same three effects. DT30days must
' stay in the same row order as the list view so a selected item can be mapped back to its record.
Partial Public Class FrmInOutLog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load, GetDatas, cmdok_Click and MenuDEL_Click each branch only on the exact strings "in" and
    ''' "out", so callers must pass one of those.
    ''' </summary>
    Public Sub New(ByVal _opentype As String)
        MyBase.New()

        'Windows 窗体设计器所必需的
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化

        Opentype = _opentype  '标记此界面打开的方式是“收入”还是“支出”
    End Sub

#Region "全局变量的定义"
    ''' <summary>
    ''' Database helper used for every query and update on this form.
    ''' </summary>
    Private mdb As New DB_Access
    Private Opentype As String  '此窗口打开的方式
    ''' <summary>
    ''' Holds the rows that the list view shows, in the same order, so a list index can be used as a
    ''' row index.
    ''' </summary>
    Private DT30days As New DataTable
#End Region

#Region "取得收入支出项目，并生成combobox选择项，将操作员名和登记日期赋初值"
    Private Sub FrmInOutLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        ' The open type sets both the window title and which category of items fills cmbitem.
        If Opentype = "in" Then
            Me.Text = "收入登记"
            dt = mdb.RunSelect("select * from inout_item where belongtype='收入' order by bh", "dttmp")
        ElseIf Opentype = "out" Then
            Me.Text = "支出登记"
            dt = mdb.RunSelect("select * from inout_item where belongtype='支出' order by bh", "dttmp")
        End If
        Dim dr As DataRow
        If dt.Rows.Count > 0 Then
            For Each dr In dt.Rows
                cmbitem.Items.Add(dr("names"))
            Next
            ' Selecting the first item raises cmbitem_SelectedIndexChanged, which puts the cursor
            ' in the amount box.
            cmbitem.SelectedIndex = 0
        End If
        Dim dt1 As DataTable = mdb.RunSelect("select * from bankinfo", "dttmp")
        Dim dr1 As DataRow
        ' With no bank accounts the bank option stays disabled, so only cash payments can be
        ' entered.
        If dt1.Rows.Count > 0 Then
            For Each dr1 In dt1.Rows
                cmbbank.Items.Add(dr1("account"))
            Next
            Me.Rbank.Enabled = True
            Me.cmbbank.Enabled = True
        Else
            Me.Rbank.Enabled = False
            Me.cmbbank.Enabled = False
        End If
        txtname.Text = Start.CuserName
        ' The date must be set before GetDatas, because the 30-day window is counted back from
        ' dtdate, not from the system clock.
        dtdate.Value = Today

        '得到近30日存于DATATABLE中，界面加载时并显示在列表中。
        Call GetDatas()
        Call ShowText()
    End Sub
#End Region

#Region "获取近30日的收支记录"
    ''' <summary>
    ''' Rebuilds DT30days from inout_log for the current log type, from 30 days before the chosen
    ''' date onward, newest first.
    ''' </summary>
    Friend Sub GetDatas()
        ' If the open type matches neither branch, the table is left empty and ShowText reports no
        ' records.
        DT30days.Clear()
        If Opentype = "in" Then
            DT30days = mdb.RunSelect("select * from inout_log where logtype='收入' and dates>='" + Format(dtdate.Value.AddDays(-30), "yyyy-MM-dd") + "' order by dates desc", "dttmp")
        ElseIf Opentype = "out" Then
            DT30days = mdb.RunSelect("select * from inout_log where logtype='支出' and dates>='" + Format(dtdate.Value.AddDays(-30), "yyyy-MM-dd") + "' order by dates desc", "dttmp")
        End If
    End Sub
#End Region

#Region "显示近30日的收支记录"
    ''' <summary>
    ''' Refills the list view from DT30days, one item per row in table order, and puts the row count
    ''' in the status bar. Any error while filling is shown in a message box and the list is left as
    ''' far as it got.
    ''' </summary>
    Friend Sub ShowText()
        Try
            lvw1.Items.Clear()
            If DT30days.Rows.Count > 0 Then '有近30天的记录时显示出来
                Dim dr As DataRow
                For Each dr In DT30days.Rows
                    Dim lvwitem As New ListViewItem
                    lvwitem.Text = dr("dates")
                    lvwitem.SubItems.Add(dr("operator"))
                    lvwitem.SubItems.Add(dr("itemname"))
                    lvwitem.SubItems.Add(dr("moneys"))
                    lvwitem.SubItems.Add(dr("paytype"))
                    lvwitem.SubItems.Add(dr("memos"))
                    lvw1.Items.Add(lvwitem)
                Next dr
                sta1.Panels(0).Text = "近30日共有收支记录项： " & DT30days.Rows.Count
            Else
                sta1.Panels(0).Text = "近30日没有任何收支记录！"
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region "文本改变事件"
    Private Sub txtmoney_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtmoney.LostFocus
        ' Val keeps only the leading number, so "12abc" becomes "12" and an empty box becomes "0".
        txtmoney.Text = Val(txtmoney.Text)
    End Sub
#End Region

#Region "取消按钮被点击"
    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub
#End Region

#Region "确定按钮被点击"
    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        ' Val is applied again here because the box may not have lost focus yet; a non-numeric
        ' amount gives 0 and is rejected.
        If Val(txtmoney.Text) = 0 Then
            MsgBox("请输入收支项目的金额！", MsgBoxStyle.Exclamation)
            txtmoney.Focus()
            txtmoney.SelectAll()
            Exit Sub
        End If
        If Me.Rbank.Checked = True Then
            If cmbbank.SelectedItem Is Nothing Then
                MsgBox("请选择银行帐号！", MsgBoxStyle.Exclamation)
                cmbbank.Focus()
                Exit Sub
            End If
        End If
        ' Month key for the per-item totals: four year digits followed by two month digits, used
        ' unquoted as a number in the months column.
        Dim mstr As String = Format(Me.dtdate.Value, "yyyyMM")
        Dim paytype As String
        ' This paytype text is stored in the log and tested later by MenuDEL_Click to decide which
        ' balance to reverse.
        If Me.Rcash.Checked = True Then '现金
            paytype = "现金"
        Else
            paytype = "银行卡"
        End If
        If Opentype = "in" Then
            ' The operator name is passed as the extra argument for the ? placeholder. For bank
            ' payments memos holds the bank account, which deletion later uses to find the balance
            ' to reverse.
            mdb.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" + Me.dtdate.Text + "',?,'" & SqlText(cmbitem.SelectedItem) & "'," & Val(txtmoney.Text) & ",'" & paytype & "','收入','" & SqlText(txtmemo.Text) & "')", txtname.Text)
            If Me.Rcash.Checked = True Then
                ' Income adds to the cash balance; the per-month total is then increased, or its
                ' row created if this month and item have none yet.
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txtmoney.Text))
                Dim dt As DataTable = mdb.RunSelect("select * from inoutcharge where months=" & mstr & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='收入'", "dttmp")
                If dt.Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & mstr & " and types='收入' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    ' Column order of the insert is months, moneys, items, types.
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & mstr & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','收入')")
                End If
            Else
                mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
                Dim dt As DataTable = mdb.RunSelect("select * from inoutcharge where months=" & mstr & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='收入'", "dttmp")
                If dt.Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & mstr & " and types='收入' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & mstr & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','收入')")
                End If
            End If
        ElseIf Opentype = "out" Then
            mdb.RunInsertOrDelete("insert into inout_log (dates,operator,itemname,moneys,paytype,logtype,memos) values('" + Me.dtdate.Text + "',?,'" & SqlText(cmbitem.SelectedItem) & "'," & Val(txtmoney.Text) & ",'" & paytype & "','支出','" & SqlText(txtmemo.Text) & "')", txtname.Text)
            If Me.Rcash.Checked = True Then
                ' Expenses subtract from the cash or bank balance, but the per-month expense total
                ' still grows, since it counts expense amounts, not the balance.
                mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txtmoney.Text))
                Dim dt As DataTable = mdb.RunSelect("select * from inoutcharge where months=" & mstr & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='支出'", "dttmp")
                If dt.Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & mstr & " and types='支出' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & mstr & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','支出')")
                End If
            Else
                mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
                Dim dt As DataTable = mdb.RunSelect("select * from inoutcharge where months=" & mstr & " and items='" & SqlText(cmbitem.SelectedItem) & "' and types='支出'", "dttmp")
                If dt.Rows.Count > 0 Then
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys+" & Val(txtmoney.Text) & " where months=" & mstr & " and types='支出' and items='" & SqlText(cmbitem.SelectedItem) & "'")
                Else
                    mdb.RunInsertOrDelete("insert into inoutcharge values(" & mstr & "," & Val(txtmoney.Text) & ",'" & SqlText(cmbitem.SelectedItem) & "','支出')")
                End If
            End If
        End If
        ' Tells the main form that data changed, before this dialog closes.
        MainForm.ISchange = True
        Me.Close()
    End Sub
#End Region

#Region "收支项目列表改变时，让输入金额文本中得到光标"
    Private Sub cmbitem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbitem.SelectedIndexChanged
        txtmoney.Focus()
        txtmoney.SelectAll()
    End Sub
#End Region

#Region "银行帐号下拉列表状态改变"
    Private Sub cmbbank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbank.SelectedIndexChanged
        Me.Rbank.Checked = True
        ' Picking an account also switches to bank payment and copies the account into the memo.
        Me.txtmemo.Text = cmbbank.SelectedItem
    End Sub
#End Region

#Region "删除所选中的收支记录"
    Private Sub MenuDEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count > 0 Then
            Dim dr As DataRow
            ' The list view is filled in DT30days row order, so the selected item's index is also
            ' its row index; sorting the list would pick the wrong row.
            dr = DT30days.Rows(lvw1.SelectedItems(0).Index)
            ' li is the number of deleted rows; when nothing was deleted, balances are left
            ' untouched.
            Dim li As Integer = mdb.RunInsertOrDelete("delete from inout_log where autoid=" & dr("autoid"))
            If li = 0 Then Exit Sub
            If Opentype = "in" Then
                ' Each branch undoes what cmdok_Click did: income is taken back out of the
                ' balance, an expense is added back, and the month total is reduced in both cases.
                If dr("paytype") = "现金" Then
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & dr("moneys"))
                    ' The month key is rebuilt from the stored date in the same yyyyMM form used
                    ' when saving, so it matches the same inoutcharge row.
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='收入' and items='" & SqlText(dr("itemname")) & "'")
                Else
                    ' The bank account is read from memos, because a bank entry stores its account
                    ' there.
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & dr("moneys") & " where account='" & SqlText(dr("memos")) & "'")
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='收入' and items='" & SqlText(dr("itemname")) & "'")
                End If
            ElseIf Opentype = "out" Then
                If dr("paytype") = "现金" Then
                    mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & dr("moneys"))
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='支出' and items='" & SqlText(dr("itemname")) & "'")
                Else
                    mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & dr("moneys") & " where account='" & SqlText(dr("memos")) & "'")
                    mdb.RunInsertOrDelete("update inoutcharge set moneys=moneys-" & dr("moneys") & " where months=" & Format(CDate(dr("dates")), "yyyyMM") & " and types='支出' and items='" & SqlText(dr("itemname")) & "'")
                End If
            End If

            MainForm.ISchange = True
            ' The list is reloaded after a delete so that list indexes line up with DT30days rows
            ' again.
            Call GetDatas()
            Call ShowText()
        End If
    End Sub
#End Region

    Private Sub Rbank_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rbank.CheckedChanged
        ' In bank mode the memo is locked and holds the account, which keeps the account text in
        ' memos for the delete path.
        If Rbank.Checked = True Then
            txtmemo.Enabled = False
            txtmemo.Text = cmbbank.SelectedItem
        End If
    End Sub

    Private Sub Rcash_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rcash.CheckedChanged
        ' Switching back to cash frees the memo for ordinary notes and drops any account text left
        ' there.
        If Rcash.Checked = True Then
            txtmemo.Enabled = True
            txtmemo.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Prepares a value for use inside a quoted SQL literal: Nothing or DBNull give an empty
    ''' string, and each single quote is doubled, so a'b becomes a''b.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function
End Class
