''' <summary>
''' A Windows form that edits one budget plan: a header (name, memo) plus item lines for the plan
''' number Pno, kept in memory until saved. The load handler fills the item combo from income or
''' expense items, then GetDatas loads the saved lines into Dtmain and Inlist, and ShowText redraws
''' the list and total from Dtmain. Adding and deleting change only Dtmain and Inlist, each followed
''' by ShowText. cmdsave then writes the header and every Dtmain row to the database in one
''' transaction.
''' </summary>
Public Class FrmInOutPlan_Details
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    ''' <summary>
    ''' PlanType "in" selects income items and any other value selects expense items; OpenType
    ''' "modify" also loads the saved header, while "add" starts with a blank name and memo.
    ''' </summary>
    Public Sub New(ByVal _plantype As String, ByVal _pno As String, ByVal _opentype As String)
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        PlanType = _plantype
        Pno = _pno
        OpenType = _opentype
    End Sub
    Dim mdb As New DB_Access
    ''' <summary>
    ''' Holds the plan's item lines in the same row order as lvw1, so a list index is also a row
    ''' index here.
    ''' </summary>
    Dim Dtmain As New DataTable
    Dim PlanType As String
    Dim OpenType As String
    Dim Pno As String
    Dim Totalmoney As Decimal
    ''' <summary>
    ''' Item codes already in Dtmain, used by cmdadd to refuse the same item twice.
    ''' </summary>
    Dim Inlist As New ArrayList

#End Region

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function

    Private Sub FrmInOutPlan_Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetDatas()
        Try
            Dim dttmp As DataTable
            If PlanType = "in" Then
                dttmp = mdb.RunSelect("select * from inout_item where belongtype='收入' order by bh", "dttmp")
                Me.Text = "收入预算" & "   " & Pno
            Else
                dttmp = mdb.RunSelect("select * from inout_item where belongtype='支出' order by bh", "dttmp")
                Me.Text = "支出预算" & "   " & Pno
            End If
            ' With no item table the combo stays empty and the add/modify setup below is skipped.
            If dttmp Is Nothing Then Exit Sub
            Dim dr As DataRow
            For Each dr In dttmp.Rows
                cmbitem.Items.Add(dr("bh") & " " & dr("names"))
            Next

            '新增
            If OpenType = "add" Then
                txtbh.Text = Pno
                txtbh.Enabled = False
                txtname.Focus()
            ElseIf OpenType = "modify" Then
                txtbh.Text = Pno
                txtbh.Enabled = False
                ' Rows(0) throws when no header exists for Pno; the Catch below shows that message
                ' instead.
                Dim Dtmain_Modify As DataTable = mdb.RunSelect("select * from planmain where bh='" & SqlText(Pno) & "'", "dttmp")
                txtname.Text = Dtmain_Modify.Rows(0).Item("mc")
                txtmemo.Text = Dtmain_Modify.Rows(0).Item("memo")
                ShowText()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Friend Sub GetDatas()
        Dtmain.Clear()
        Inlist.Clear()
        ' Dtmain is replaced by the query result, and Inlist is rebuilt from its itembh values so
        ' the two stay in step.
        Dtmain = mdb.RunSelect("select * from plandetails where bh='" & SqlText(Pno) & "' order by itembh", "dttmp")
        If Dtmain.Rows.Count > 0 Then
            Dim tmpdr As DataRow
            For Each tmpdr In Dtmain.Rows
                Inlist.Add(tmpdr("itembh"))
            Next
        End If
    End Sub

    Friend Sub ShowText()
        lvw1.Items.Clear()
        Totalmoney = 0
        Try
            If Dtmain.Rows.Count > 0 Then
                Dim dr As DataRow
                Dim lvm As ListViewItem
                For Each dr In Dtmain.Rows
                    lvm = New ListViewItem
                    lvm.Text = dr("itembh")
                    lvm.SubItems.Add(dr("names"))
                    lvm.SubItems.Add(dr("planmoney"))
                    lvm.SubItems.Add(dr("memo"))
                    lvw1.Items.Add(lvm)
                    ' Sums planmoney over all rows, e.g. 100 and 250.5 give 350.5, which lbltotal
                    ' shows and save later reads back.
                    Totalmoney = Totalmoney + dr("planmoney")
                Next
                sta1.Panels(0).Text = "该预算方案共有项目数： " & Dtmain.Rows.Count & "  未指定项目预算全部默认为0"
            Else
                sta1.Panels(0).Text = "该预算方案没有任何项目！"
            End If
            lbltotal.Text = Totalmoney
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub MenuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDel.Click
        If lvw1.SelectedItems.Count = 0 Then
        Else
            ' Works because ShowText adds list items in Dtmain row order.
            Dtmain.Rows(lvw1.SelectedItems(0).Index).Delete()
            Inlist.Remove(lvw1.SelectedItems(0).Text.Trim())
            ' Removes the deleted row for good; otherwise it would stay in Rows, ShowText would
            ' read a deleted row and throw, and list and row indexes would drift apart.
            Dtmain.AcceptChanges()
            ShowText()
        End If

    End Sub

    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        If txtvalue.Text.Trim().Length = 0 Then
            MsgBox("项目预算金额项不能为空！", MsgBoxStyle.Exclamation)
            txtvalue.Focus()
        Else
            Try
                If Inlist.Count <> 0 Then
                    ' Combo entries are "code name" with a three-character code, so the first
                    ' three characters are the item code.
                    If Inlist.Contains(cmbitem.SelectedItem().substring(0, 3)) Then
                        MsgBox("该项目已经在下面列表中了！", MsgBoxStyle.Information)
                        Exit Sub
                    End If
                End If
                Dim dr As DataRow = Dtmain.NewRow()
                dr("bh") = txtbh.Text.Trim()
                dr("itembh") = cmbitem.SelectedItem().substring(0, 3)
                ' From index 4 skips the code and the single space, e.g. "101 Wages" gives itembh
                ' "101" and names "Wages".
                dr("names") = cmbitem.SelectedItem().substring(4)
                ' Val reads the leading number and gives 0 for text with none, so "12abc" is
                ' stored as 12.
                dr("planmoney") = Val(txtvalue.Text)
                dr("memo") = txtmemo2.Text.Trim()
                ' Changes only the in-memory table; nothing reaches the database until cmdsave.
                Dtmain.Rows.Add(dr)
                Inlist.Add(cmbitem.SelectedItem().substring(0, 3))
                ShowText()
                cmdsave.Enabled = True
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        If txtname.Text.Trim().Length = 0 Then
            MsgBox("预算名称项不能为空！", MsgBoxStyle.Exclamation)
            txtname.Focus()
        Else
            If Dtmain Is Nothing OrElse Dtmain.Rows.Count = 0 Then
                MsgBox("预算内容为空，无法保存！", MsgBoxStyle.Exclamation)
            Else
                Dim cn As New OleDb.OleDbConnection(mdb.ConnString)
                cn.Open()
                Dim cm As New OleDb.OleDbCommand
                cm.Connection = cn
                Dim tran As OleDb.OleDbTransaction = cn.BeginTransaction
                cm.Transaction = tran
                Try
                    ' Save replaces the header and all details for Pno, so the same path serves
                    ' add and modify. It runs in one transaction, so a failed write leaves the
                    ' saved plan as it was.
                    cm.CommandText = "delete from  planmain where bh='" & SqlText(Pno) & "'"
                    cm.ExecuteNonQuery()
                    cm.CommandText = "delete from  plandetails where bh='" & SqlText(Pno) & "'"
                    cm.ExecuteNonQuery()
                    ' Values go in by column position, so their order must match planmain's
                    ' columns; the total is Val of the label ShowText filled.
                    cm.CommandText = "insert into planmain values('" & SqlText(Pno) & "','" & SqlText(txtname.Text.Trim) & "'," & Val(lbltotal.Text) & ",'" & SqlText(txtmemo.Text.Trim) & "','" & SqlText(PlanType) & "',0)"
                    cm.ExecuteNonQuery()
                    Dim dr As DataRow
                    For Each dr In Dtmain.Rows
                        ' planmoney is written as a bare number with no quotes, while text fields
                        ' pass through SqlText.
                        cm.CommandText = "insert into plandetails values('" & SqlText(Pno) & "','" & SqlText(dr("itembh")) & "','" & SqlText(dr("names")) & "'," & dr("planmoney") & ",'" & SqlText(dr("memo")) & "')"
                        cm.ExecuteNonQuery()
                    Next
                    tran.Commit()
                    MsgBox("保存成功！", MsgBoxStyle.Information)
                Catch ex As Exception
                    ' Undoes the deletes above as well, so a failed insert leaves the earlier
                    ' saved plan in place.
                    tran.Rollback()
                    MsgBox(ex.Message)
                Finally
                    cn.Close()
                End Try
            End If
        End If
    End Sub

    Private Sub txtname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtname.TextChanged
        cmdsave.Enabled = True
    End Sub

    Private Sub txtmemo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        txtmemo.TextChanged
        cmdsave.Enabled = True
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub cmbitem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbitem.SelectedIndexChanged
        txtvalue.Text = ""
        txtvalue.Focus()
    End Sub


    Private Sub txtvalue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtvalue.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtmemo2.Focus()
        End If
    End Sub

    Private Sub txtmemo2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtmemo2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the line memo adds the line as the button would; the handler does not use
            ' its sender or event arguments.
            cmdadd_Click(Nothing, Nothing)
        End If
    End Sub
End Class
