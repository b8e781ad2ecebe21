' Records bank deposits or withdrawals, with the mode fixed by the string passed to the
' constructor. On load it fills the account list and shows the last thirty days of log entries of
' that one type. Confirming checks the balance the money leaves, writes a log row, then moves the
' amount between the account's charge and the cash balance. Deleting a listed entry reverses those
' balance moves. Both paths set MainForm.ISchange so other forms know data changed.
Partial Public Class FrmBankInOut
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch tests only for "in", so any other value, not just "out", makes the form work as
    ''' a withdrawal form.
    ''' </summary>
    Public Sub New(ByVal _opentype As String)
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
        Opentype = _opentype
    End Sub

    Dim mdb As New DB_Access
    Dim Opentype As String  '为 in 表示存款; 为 out 表示取款
    ''' <summary>
    ''' GetDatas must run before ShowText, because ShowText only renders whatever DT30day holds.
    ''' </summary>
    Private Sub FrmBankInOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        dt = mdb.RunSelect("select * from bankinfo", "dttmp")
        If dt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dt.Rows
                cmbbank.Items.Add(dr("account"))
            Next
        End If
        txtname.Text = Start.CuserName
        dtdate.Value = Today()
        If Opentype = "in" Then
            Text = "存款登记"
        Else
            Text = "取款登记"
        End If
        GetDatas()
        ShowText()
    End Sub

    Friend Sub GetDatas()  '获取最近三十天的 存取款 信息
        DT30day.Clear()
        If Opentype = "in" Then
            ' The cutoff is compared as "yyyy-MM-dd" text and uses ">", so entries dated exactly
            ' thirty days ago are left out.
            DT30day = mdb.RunSelect("select * from bankinout_log where dates>'" & Format(Today.AddDays(-30), "yyyy-MM-dd") & "' and types='存款'", "dttmp")
        Else
            DT30day = mdb.RunSelect("select * from bankinout_log where dates>'" & Format(Today.AddDays(-30), "yyyy-MM-dd") & "' and types='取款'", "dttmp")
        End If
    End Sub

    ''' <summary>
    ''' Rows keep the same order as the items ShowText adds to lvw1, and MenuDEL relies on that to
    ''' map a selected item back to its row.
    ''' </summary>
    Dim DT30day As New DataTable
    Friend Sub ShowText()
        lvw1.Items.Clear()
        Dim dr As DataRow, lvw As ListViewItem
        If DT30day.Rows.Count > 0 Then
            For Each dr In DT30day.Rows
                lvw = New ListViewItem
                lvw.Text = dr("dates")
                lvw.SubItems.Add(dr("operator"))
                lvw.SubItems.Add(dr("types"))
                lvw.SubItems.Add(dr("account"))
                lvw.SubItems.Add(dr("moneys"))
                lvw.SubItems.Add(dr("memos"))
                lvw1.Items.Add(lvw)
            Next
            ' Shows the row count after the label, e.g. three deposit rows give the deposit
            ' wording followed by 3.
            sta1.Panels(0).Text = "共有" & IIf(Opentype = "in", "存", "取") & "款记录： " & DT30day.Rows.Count
        Else
            sta1.Panels(0).Text = "没有任何" & IIf(Opentype = "in", "存", "取") & "款记录！"
        End If
    End Sub

    ''' <summary>
    ''' Moves the user straight to the amount once an account is chosen, with the old amount
    ''' selected so typing replaces it.
    ''' </summary>
    Private Sub cmbbank_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbbank.SelectedIndexChanged
        txtmoney.Focus()
        txtmoney.SelectAll()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If cmbbank.SelectedItem Is Nothing Then
            MsgBox("请先选择一个银行帐户！", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Val returns 0 for empty or non-numeric text, so both are rejected here, as is a
        ' negative amount, which would move the money the other way past the balance checks.
        If Val(txtmoney.Text) <= 0 Then
            MsgBox("请输入要操作的金额！", MsgBoxStyle.Exclamation)
            txtmoney.Focus()
            txtmoney.SelectAll()
            Exit Sub
        End If
        If Opentype = "in" Then
            ' Only the first cashcharge row is read. A deposit takes cash into the bank, so cash
            ' of 500 rejects an amount of 600.
            If mdb.RunSelect("select * from cashcharge", "dttmp").Rows(0)("moneys") < Val(txtmoney.Text) Then
                MsgBox("您的现金余额小于存款金额，该操作无法完成！", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            ' The log row is written first; if no row was inserted, the method exits and neither
            ' balance is touched.
            If mdb.RunInsertOrDelete("insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text.Trim) & "'" & _
                           ",'" & SqlText(cmbbank.SelectedItem) & "','存款'," & Val(txtmoney.Text) & _
                           ",'" & Replace(txtmemo.Text.Trim, "'", "''") & "')") = 0 Then Exit Sub
            ' The results of the two balance updates are not checked, and the form closes either
            ' way.
            mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
            mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & Val(txtmoney.Text))
        Else
            ' Rows(0) requires a bankinfo row for the chosen account. Its charge must cover the
            ' withdrawal.
            If mdb.RunSelect("select * from bankinfo where account='" & SqlText(cmbbank.SelectedItem) & "'", "dttmp").Rows(0)("charge") < Val(txtmoney.Text) Then
                MsgBox("该帐户的余额小于取款金额，该操作无法完成！", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
            If mdb.RunInsertOrDelete("insert into bankinout_log (dates,operator,account,types,moneys,memos) values('" & SqlText(dtdate.Text) & "','" & SqlText(txtname.Text.Trim) & "','" & SqlText(cmbbank.SelectedItem) & "','取款'," & Val(txtmoney.Text) & _
            ",'" & Replace(txtmemo.Text.Trim, "'", "''") & "')") = 0 Then Exit Sub

            mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & Val(txtmoney.Text) & " where account='" & SqlText(cmbbank.SelectedItem) & "'")
            mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & Val(txtmoney.Text))
        End If
        ' Set only after all three statements have run; a rejected or cancelled entry leaves it
        ' unchanged.
        MainForm.ISchange = True
        Me.Close()
    End Sub

    Private Sub MenuDEL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDEL.Click
        If lvw1.SelectedItems.Count = 0 Then Exit Sub
        Dim dr As DataRow
        ' Only the first selected item is used, even if several are selected.
        dr = DT30day.Rows(lvw1.SelectedItems(0).Index)
        ' Deleting a deposit of 200 lowers the account's charge by 200 and adds 200 back to cash.
        ' Deleting a withdrawal does the reverse. Rows of any other type are not deleted.
        If dr("types") = "存款" Then
            If mdb.RunInsertOrDelete("delete from bankinout_log where autoid=" & dr("autoid")) = 0 Then Exit Sub
            mdb.RunInsertOrDelete("update bankinfo set charge=charge-" & dr("moneys") & " where account='" & SqlText(dr("account")) & "'")
            mdb.RunInsertOrDelete("update cashcharge set moneys=moneys+" & dr("moneys"))
        ElseIf dr("types") = "取款" Then
            If mdb.RunInsertOrDelete("delete from bankinout_log where autoid=" & dr("autoid")) = 0 Then Exit Sub
            mdb.RunInsertOrDelete("update bankinfo set charge=charge+" & dr("moneys") & " where account='" & SqlText(dr("account")) & "'")
            mdb.RunInsertOrDelete("update cashcharge set moneys=moneys-" & dr("moneys"))
        End If
        ' Reloads from the database so DT30day and the list indexes line up again before the next
        ' delete.
        GetDatas()
        ShowText()
        MainForm.ISchange = True
    End Sub

    ''' <summary>
    ''' The form shares the list's menu, whose Del shortcut deletes the selected entry. Del typed
    ''' anywhere but in the list is left to that control, so it edits text and deletes no entry.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Delete AndAlso Not lvw1.Focused Then Return False
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. a'b becomes
    ''' a''b. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function
End Class
