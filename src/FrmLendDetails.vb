' Adds a borrowing-in or lending-out record, or records a repayment against an existing record,
' and adjusts the cash balance to match. The constructor stores the mode and, for repayment, the
' original row. Load fills and locks the fields for that mode. cmdok_Click validates the input,
' runs the mode's statements against the lend and cashcharge tables in one transaction, and on
' commit sets change flags on FrmLend and MainForm.
Imports System.Data.OleDb
Public Class FrmLendDetails
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies the connection string that cmdok_Click opens.
    ''' </summary>
    Dim mdb As New DB_Access
    ''' <summary>
    ''' Expected to be "in", "out" or "payback"; any other value leaves the controls at their
    ''' defaults, and OK then runs no statement but still commits and sets the change flags.
    ''' </summary>
    Private Opentype As String '开启的是借进还是借出
    ''' <summary>
    ''' Read only in payback mode: its columns fill the locked fields, and its autoid selects the
    ''' lend row that is updated.
    ''' </summary>
    Private DR As DataRow '还款的时候记录原始信息
    Public Sub New(ByVal _opentype As String, ByVal _dr As DataRow)
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        Opentype = _opentype
        DR = _dr
    End Sub

    Private Sub FrmLendDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Payback mode replaces this with the operator stored on the original record.
        txtname.Text = Start.CuserName '把登陆的用户名填入操作员中
        '把今天的日期填入日期中
        dtdate.Value = Today()
        ' Both new-record modes reset this to today below, and payback replaces it from DR, so the
        ' one-month default remains only for other mode values.
        dtpaydate.Value = Today().AddMonths(1)
        Select Case Opentype
            Case "in"
                Me.Text = "添加借进记录"
                Me.cmbsign.Text = "借进"
                dtpaydate.Value = Today
                ' The repaid amount is still bound on save as Val of this text, so an untouched
                ' empty box gives 0.
                txtpaiedmoney.Enabled = False
                '如果是借进的话，设置标记下拉框失效
                cmbsign.Enabled = False
            Case "out"
                Me.Text = "添加借出记录"
                cmbsign.Text = "借出"
                dtpaydate.Value = Today
                txtpaiedmoney.Enabled = False
                '如果是借出的话，设置标记下拉框失效
                cmbsign.Enabled = False
            Case "payback"
                ' With no original row there is nothing to repay, so the form closes before any DR
                ' column is read.
                If Me.DR Is Nothing Then Me.Close() : Exit Sub
                Me.Text = "还款"
                dtdate.Enabled = False
                ' The original record's fields are copied in and locked, so a repayment can change
                ' only the memo and the amount repaid.
                dtdate.Text = DR.Item("dates")
                txtname.Enabled = False
                txtname.Text = DR.Item("operator")
                cmbsign.Enabled = False
                cmbsign.Text = DR.Item("signname")
                txtoutman.Enabled = False
                txtoutman.Text = DR.Item("passby")
                txtmoney.Enabled = False
                txtmoney.Text = DR.Item("moneys")
                dtpaydate.Enabled = False
                dtpaydate.Text = DR.Item("paydate")
                txtmemo.Text = DR.Item("memos")
                txtpaiedmoney.Focus()
                txtpaiedmoney.SelectAll()
        End Select
    End Sub

    ''' <summary>
    ''' One handler serves three boxes: whichever box gains focus has its whole text selected.
    ''' </summary>
    Private Sub txtoutman_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtoutman.GotFocus, txtmoney.GotFocus, txtmemo.GotFocus
        CType(sender, TextBox).SelectAll()
    End Sub

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If txtoutman.Text.Trim.Length = 0 Then
            MsgBox("经手人不能为空！", MsgBoxStyle.Exclamation)
            txtoutman.Focus()
            Exit Sub
        End If
        ' Val reads only a leading number, so empty text or "abc" gives 0 and is rejected here,
        ' while a negative amount passes.
        If Val(txtmoney.Text) = 0 Then
            MsgBox("金额项不能为零！", MsgBoxStyle.Exclamation)
            txtmoney.Focus()
            Exit Sub
        End If
        If txtmemo.Text.Trim.Length = 0 Then
            ' An empty memo becomes today's date with a two-digit year and unpadded month and day.
            txtmemo.Text = Format(Today, "yy.M.d")
        End If

        Dim cn As New OleDbConnection(Me.mdb.ConnString)
        cn.Open()
        Dim cm As New OleDbCommand
        cm.Connection = cn
        ' One transaction covers both the lend write and the cashcharge update, so they commit or
        ' roll back together.
        Dim sqlTrans As OleDbTransaction = cn.BeginTransaction
        cm.Transaction = sqlTrans

        cm.Parameters.Add("@dates", dtdate.Text)
        cm.Parameters.Add("@operator", txtname.Text)
        cm.Parameters.Add("@signname", cmbsign.Text)
        cm.Parameters.Add("@passby", txtoutman.Text)
        cm.Parameters.Add("@moneys", Val(txtmoney.Text))
        cm.Parameters.Add("@paydate", dtpaydate.Text)
        cm.Parameters.Add("@paiedmoneys", OleDbType.Integer)
        cm.Parameters.Add("@status", OleDbType.Integer)
        cm.Parameters.Add("@memos", txtmemo.Text)

        cm.Parameters.Item("@dates").Value = dtdate.Text
        cm.Parameters.Item("@operator").Value = txtname.Text
        cm.Parameters.Item("@signname").Value = cmbsign.Text
        cm.Parameters.Item("@passby").Value = txtoutman.Text
        cm.Parameters.Item("@moneys").Value = Val(txtmoney.Text)
        cm.Parameters.Item("@paydate").Value = dtpaydate.Text
        cm.Parameters.Item("@paiedmoneys").Value = Val(txtpaiedmoney.Text)
        ' New records are always saved with status 0.
        cm.Parameters.Item("@status").Value = 0
        cm.Parameters.Item("@memos").Value = txtmemo.Text.Trim()
        Try
            Select Case Opentype
                Case "in"
                    cm.CommandText = "insert into lend (dates,operator,signname,passby,moneys,paydate,paiedmoneys,status,memos) values(@dates,@operator,@signname,@passby,@moneys,@paydate,@paiedmoney,@status,@memos)"
                    cm.ExecuteNonQuery()
                    ' Borrowing in raises the cash balance by the amount; with no WHERE clause, an
                    ' amount of 500 adds 500 to moneys in every cashcharge row.
                    cm.CommandText = "update cashcharge set moneys=moneys+" & Val(txtmoney.Text)
                    cm.ExecuteNonQuery()
                Case "out"
                    cm.CommandText = "insert into lend (dates,operator,signname,passby,moneys,paydate,paiedmoneys,status,memos) values(@dates,@operator,@signname,@passby,@moneys,@paydate,@paiedmoney,@status,@memos)"
                    cm.ExecuteNonQuery()
                    ' Lending out lowers the cash balance by the lent amount.
                    cm.CommandText = "update cashcharge set moneys=moneys-" & Val(txtmoney.Text)
                    cm.ExecuteNonQuery()
                Case "payback"
                    '还款为什么不插入一条记录，
                    '而修改原记录的相应项呢？插入一条是可以实现，
                    '并且更方便的实现，但是那样的话，
                    '查到的是还了几次的款，还不清楚还了多少次，
                    '还差多少，因为还有可能是借进的还款，
                    '借出的还款，一般还全部还清，如果要把它分到两条记录中，
                    '结了一个算是平了，结个借进的，那么借出的那一次，
                    '那剩下的钱就不是它的了，结果就是不平，还清不了
                    '我们要记录的是：共借多少，还了多少，
                    '都是针对原始记录的，所以不能插入一个新的，而是要修改原记录
                    If cmbsign.Text = "借进" Then
                        ' Repayment is added to what the original record has repaid instead of
                        ' adding a new record, so that record shows both what was borrowed and
                        ' what has been repaid; what is still owed is the difference.
                        cm.CommandText = "update lend set paiedmoneys=paiedmoneys+?,memos=? where autoid=" & DR("autoid")
                        ' Only the repaid and memo placeholders are left in this statement, so the
                        ' earlier parameters are cleared and the two bound here fill them.
                        cm.Parameters.Clear()
                        cm.Parameters.Add("@paiedmoneys", Val(txtpaiedmoney.Text))
                        cm.Parameters.Add("@memos", txtmemo.Text)
                        cm.ExecuteNonQuery()
                        ' Repaying money that was borrowed in takes the repaid amount out of the
                        ' cash balance.
                        cm.CommandText = "update cashcharge set moneys=moneys-" & Val(txtpaiedmoney.Text)
                        cm.ExecuteNonQuery()
                    ElseIf cmbsign.Text = "借出" Then
                        ' Same record update as the branch above, but repayment of money lent out
                        ' puts the repaid amount back into the cash balance.
                        cm.CommandText = "update lend set paiedmoneys=paiedmoneys+?,memos=? where autoid=" & DR("autoid")
                        cm.Parameters.Clear()
                        cm.Parameters.Add("@paiedmoneys", Val(txtpaiedmoney.Text))
                        cm.Parameters.Add("@memos", txtmemo.Text)
                        cm.ExecuteNonQuery()
                        cm.CommandText = "update cashcharge set moneys=moneys+" & Val(txtpaiedmoney.Text)
                        cm.ExecuteNonQuery()
                    End If
            End Select
            sqlTrans.Commit()
            ' The flags are set only after a successful commit, so the other forms see a change
            ' only when data was actually saved.
            FrmLend.HasChange = True
            MainForm.ISchange = True
        Catch err As Exception
            ' Any failure in either statement undoes both, and the error text is shown.
            sqlTrans.Rollback()
            MsgBox(err.Message)
        Finally
            cn.Close()
        End Try

        ' The form closes whether the save succeeded or was rolled back.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancel closes without writing anything.
    ''' </summary>
    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        Me.Close()
    End Sub
End Class
