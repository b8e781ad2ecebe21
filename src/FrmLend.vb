''' <summary>
''' Lists loan records from the lend table in the list view: open loans (status 0) by default, or
''' settled ones as history, with a status-bar count and total. Toolbar buttons and menu items open
''' FrmLendDetails as a modal dialog in "in", "out" or "payback" mode and hide this form meanwhile.
''' After the dialog closes, the open list is reloaded if the shared HasChange flag is True.
''' Settling and deleting act on the selected item, matched to DTmain by list index. GetDatas must
''' run before ShowText, because ShowText only reads whatever DTmain currently holds.
''' </summary>
Public Class FrmLend
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' ShowText adds one list item per DTmain row, in row order, so a list item's Index is also the
    ''' index of its row in DTmain.
    ''' </summary>
    Private Mdb As New DB_Access
    Private DTmain As New DataTable

    ''' <summary>
    ''' Being Shared, this flag can be set by other classes without a reference to this form; this
    ''' class only reads it, after each dialog returns.
    ''' </summary>
    Public Shared HasChange As Boolean

    Private Sub FrmLend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetDatas(0)
        Call ShowText()
    End Sub

    '显示数据
    Friend Sub GetDatas(ByVal _type As Short)
        ' RunSelect's result replaces DTmain. A _type of 0 loads open loans, and any other value
        ' loads every record whose status is not 0.
        DTmain.Clear()
        If _type = 0 Then
            DTmain = Mdb.RunSelect("select * from lend where status=0", "dttmp")
        Else
            DTmain = Mdb.RunSelect("select * from lend where status<>0", "dttmp")
        End If
    End Sub

    Friend Sub ShowText()
        Dim DRow As DataRow
        Dim ltm As ListViewItem
        ' Totals the full moneys of each listed row, not the amount still owed. For example, rows
        ' of 100 and 50 show a total of 150 even if 50 has been repaid.
        Dim Currency As Decimal              '币值
        lvw1.Items.Clear()
        Try
            If DTmain.Rows.Count > 0 Then
                For Each DRow In DTmain.Rows
                    ltm = New ListViewItem
                    ltm.Text = DRow("dates")
                    ltm.SubItems.Add(DRow("signname"))
                    ltm.SubItems.Add(DRow("passby"))
                    ltm.SubItems.Add(DRow("moneys"))
                    ltm.SubItems.Add(DRow("paydate"))
                    ltm.SubItems.Add(DRow("paiedmoneys"))
                    ltm.SubItems.Add(DRow("memos"))
                    lvw1.Items.Add(ltm)
                    '计算币值
                    Currency += DRow("moneys")
                Next
                sta1.Panels(0).Text = "共有借帐记录笔数： " & DTmain.Rows.Count & "    总金额： " & Currency & " 元"
            Else
                sta1.Panels(0).Text = "没有任何借帐记录！"
            End If
        Catch ex As Exception
            ' A failing column conversion stops the loop, so items added before the failing row
            ' stay in the list and the status text is not updated.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub tb1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tb1.ButtonClick
        ' Dispatch is on the button's caption text, so renaming a button silently disables its
        ' action.
        Select Case e.Button.Text
            Case "借进"
                Call LendIns()
            Case "借出"
                Call LendOuts()
            Case "历史"
                ' History mode lasts until the next reload. Refresh, or any dialog that reports a
                ' change, switches back to open loans.
                Call GetDatas(1)
                Call ShowText()
            Case "刷新"
                Call GetDatas(0)
                Call ShowText()
            Case "退出"
                Me.Close()
        End Select
    End Sub

    Friend Sub LendIns()
        ' Nothing is passed as the row because a new record is being created.
        Dim frmobj As New FrmLendDetails("in", Nothing)
        Me.Hide()
        ' ShowDialog blocks until the dialog closes, so HasChange is checked only after the dialog
        ' has finished.
        frmobj.ShowDialog()
        Me.Show()
        If HasChange = True Then
            Call GetDatas(0)
            Call ShowText()
        End If
    End Sub

    Friend Sub LendOuts()
        Dim frmobj As New FrmLendDetails("out", Nothing)
        Me.Hide()
        frmobj.ShowDialog()
        Me.Show()
        If HasChange = True Then
            Call GetDatas(0)
            Call ShowText()
        End If
    End Sub

    Friend Sub PayBack()
        If lvw1.SelectedItems.Count > 0 Then
            ' The selected DataRow is passed so the dialog can record a repayment against that
            ' loan.
            Dim frmobj As New FrmLendDetails("payback", DTmain.Rows(lvw1.SelectedItems(0).Index))
            Me.Hide()
            frmobj.ShowDialog()
            Me.Show()
            If HasChange = True Then
                Call GetDatas(0)
                Call ShowText()
            End If
        End If
    End Sub

    Private Sub MenuClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuClean.Click
        If lvw1.SelectedItems.Count > 0 Then
            Dim DRow As DataRow = DTmain.Rows(lvw1.SelectedItems(0).Index)
            ' A loan can be marked settled (status=1) only when what is still owed, its moneys
            ' less what has been repaid, is exactly 0.
            If DRow("moneys") - DRow("paiedmoneys") = 0 Then
                ' Afterwards the open list is reloaded, so the settled loan drops out of view.
                Mdb.RunInsertOrDelete("update lend set status=1 where autoid=" & DTmain.Rows(lvw1.SelectedItems(0).Index)("autoid"))
                Call GetDatas(0)
                Call ShowText()
            Else
                MsgBox("该笔借款记录还没有平帐，不能标记为已还清!", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    Private Sub MenuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDel.Click
        If lvw1.SelectedItems.Count > 0 Then
            If MsgBox("您真的要删除当前选中的记录吗？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Dim conn As New OleDb.OleDbConnection(Mdb.ConnString)
                conn.Open()
                Dim comm As New OleDb.OleDbCommand
                comm.Connection = conn
                ' Every command below runs on this one transaction, so the cash adjustment and the
                ' delete either both persist or neither does.
                Dim tran As OleDb.OleDbTransaction = conn.BeginTransaction
                comm.Transaction = tran
                Dim DRow As DataRow = DTmain.Rows(lvw1.SelectedItems(0).Index)  '获取选中行
                Try
                    ' Deleting an open loan (status 0) first undoes its effect on the cash
                    ' balance, which is what is still owed. Money borrowed in is subtracted back
                    ' out and money lent out is added back, in the same transaction as the
                    ' delete. If either step fails, both are rolled back.
                    If DRow("status") = 0 Then
                        ' Answering No deletes nothing, but the empty transaction still commits
                        ' and the list still reloads.
                        If MsgBox("该笔借款还未还清，您真的要删除吗？" & vbCrLf & vbCrLf & "注意：如果继续，系统将修改现金金额!", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                            ' Example: 1000 borrowed in with 400 repaid lowers the cashcharge
                            ' moneys by 600. A signname that is neither value only deletes the
                            ' row.
                            If DRow("signname") = "借进" Then
                                '减回借进
                                comm.CommandText = "update cashcharge set moneys=moneys-?"
                                comm.Parameters.Clear()
                                ' OleDb binds "?" placeholders by position, so the order of the
                                ' parameters matters, not their names.
                                comm.Parameters.AddWithValue("moneys", DRow("moneys") - DRow("paiedmoneys"))
                                comm.ExecuteNonQuery()
                            ElseIf DRow("signname") = "借出" Then
                                '加回借出
                                comm.CommandText = "update cashcharge set moneys=moneys+?"
                                comm.Parameters.Clear()
                                comm.Parameters.AddWithValue("moneys", DRow("moneys") - DRow("paiedmoneys"))
                                comm.ExecuteNonQuery()
                            End If
                            comm.CommandText = "delete from lend where autoid=?"
                            comm.Parameters.Clear()
                            comm.Parameters.AddWithValue("autoid", DRow("autoid"))
                            comm.ExecuteNonQuery()
                        End If
                    Else
                        ' A record whose status is not 0 is deleted without a second prompt and
                        ' without changing the cash balance.
                        comm.CommandText = "delete from lend where autoid=?"
                        comm.Parameters.Clear()
                        comm.Parameters.AddWithValue("autoid", DRow("autoid"))
                        comm.ExecuteNonQuery()
                    End If
                    tran.Commit()
                    ' This flag on MainForm is set only after a successful commit.
                    MainForm.ISchange = True
                Catch ex As Exception
                    tran.Rollback()
                    MsgBox(ex.Message)
                Finally
                    conn.Close()
                End Try
                '重新获取当前数据
                Call GetDatas(0)
                Call ShowText()
            End If
        End If
    End Sub

    Private Sub LendIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LendIn.Click
        Call LendIns()
    End Sub

    Private Sub LendOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LendOut.Click
        Call LendOuts()
    End Sub

    ''' <summary>
    ''' PayBack is reachable only from this menu item, because the toolbar has no case for it.
    ''' </summary>
    Private Sub PayLend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PayLend.Click
        Call PayBack()
    End Sub
End Class
